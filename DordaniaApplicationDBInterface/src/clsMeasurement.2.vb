' Wraps one measurement row and adds many extra values stored outside that row as key/value
' entries tied to MeasurementID, along with derived body-composition and calorie figures. The
' typed properties route through GetDataDefault and SetDataDefault into clsObjectData at group 0,
' or into clsObjectText, so each read or write is its own database round trip. The derived figures
' combine the row's weight, fat, height and frame with the owning user and with lookup tables read
' through DBConnectStat, and they reload these on every call. MeasurementID must be set, by
' loading or by Insert, before any extra value is read or written, because every key hangs off it.
Imports System.Data.OleDb
Imports Dordania.Application.DB.Direct
Imports Dordania.[Global].Types
Public Class clsMeasurement
	Inherits clsMeasurementDB

#Region " Public properties "

#Region " enum properties     "
#End Region

#Region " misk properties     "
#End Region

#Region " math properties     "
#End Region

#Region " other properties    "
#End Region

#End Region

#Region " Public methods      "
	''' <summary>
	''' The user connection goes to the base class and backs both the measurement row and its
	''' key/value entries. The second connection is kept in DBConnectStat, used for the lookup
	''' tables and passed to each clsUser that GetUser builds.
	''' </summary>
	Public Sub New(ByRef tmpDBConnectUser As clsDBConnect, ByVal tmpDBConnectStat As clsDBConnect)
		MyBase.New(tmpDBConnectUser)
		Me.DBConnectStat = tmpDBConnectStat
	End Sub
	''' <summary>
	''' Group 0 is the group that every named property below reads and writes.
	''' </summary>
	Public Function GetDataDefault(ByVal Key As String) As String
		Return Me.GetData(0, Key)
	End Function
	''' <summary>
	''' A missing or non-numeric value yields 0 instead of throwing. CInt rounds half to even, so a
	''' stored "2.5" reads back as 2 and "3.5" as 4.
	''' </summary>
	Public Function GetDataDefaultINT(ByVal Key As String) As Integer
		Dim Val As String = Me.GetDataDefault(Key)
		If IsNumeric(Val) Then
			Return CInt(Val)
		Else
			Return 0
		End If
	End Function
	''' <summary>
	''' tmpresult starts at 0, so a missing or non-numeric entry reads as 0.0 and a caller cannot
	''' tell a stored zero from an absent key.
	''' </summary>
	Public Function GetDataDefaultDBL(ByVal Key As String) As Double
		Dim Val As String = Me.GetDataDefault(Key)
		Dim tmpresult As Double
		If IsNumeric(Val) Then
			tmpresult = CDbl(Val)
		Else
		End If
		Return tmpresult
	End Function
	''' <summary>
	''' The lookup key is the Measurement object type, MeasurementID, Group and Key.
	''' </summary>
	Public Function GetData(ByVal Group As Integer, ByVal Key As String) As String
		Return clsObjectData.GetData(Me.DBConnect, enmObjectDataType.Measurement, Me.MeasurementID, Group, Key)
	End Function
	Public Function GetTextDefault(ByVal Key As String) As String
		Return Me.GetText(0, Key)
	End Function
	''' <summary>
	''' Text entries live in a separate store from data entries, so a key written with SetText is
	''' not seen by GetData, and the reverse is also true.
	''' </summary>
	Public Function GetText(ByVal Group As Integer, ByVal Key As String) As String
		Return clsObjectText.GetText(Me.DBConnect, enmObjectDataType.Measurement, Me.MeasurementID, Group, Key)
	End Function
	''' <summary>
	''' clsObjectData.SetData updates an existing entry or inserts a new one, so calling this
	''' repeatedly for a key overwrites it.
	''' </summary>
	Public Sub SetData(ByVal Group As Integer, ByVal Key As String, ByVal Data As String)
		clsObjectData.SetData(Me.DBConnect, enmObjectDataType.Measurement, Me.MeasurementID, Group, Key, Data)
	End Sub
	Public Sub SetTextDefault(ByVal Key As String, ByVal Text As String)
		Me.SetText(0, Key, Text)
	End Sub
	Public Sub SetText(ByVal Group As Integer, ByVal Key As String, ByVal Text As String)
		clsObjectText.SetText(Me.DBConnect, enmObjectDataType.Measurement, Me.MeasurementID, Group, Key, Text)
	End Sub
	Public Sub SetDataDefault(ByVal Key As String, ByVal Data As String)
		Me.SetData(0, Key, Data)
	End Sub
	''' <summary>
	''' Doubles are stored as their ToString text, which follows the current culture.
	''' GetDataDefaultDBL parses them back with CDbl, so a value round-trips when the reader and the
	''' writer share a culture.
	''' </summary>
	Public Sub SetDataDefault(ByVal Key As String, ByVal Data As Double)
		Me.SetDataDefault(Key, Data.ToString)
	End Sub
	Public Sub SetDataDefault(ByVal Key As String, ByVal Data As Integer)
		Me.SetDataDefault(Key, Data.ToString)
	End Sub
	''' <summary>
	''' Unlike GetDataDefaultINT and GetDataDefaultDBL, these conversions throw on a missing or
	''' non-numeric value.
	''' </summary>
	Public Function GetDataINT(ByVal Group As Integer, ByVal Key As String) As Integer
		Return CInt(Me.GetData(Group, Key))
	End Function
	Public Function GetDataDouble(ByVal Group As Integer, ByVal Key As String) As Double
		Return CDbl(Me.GetData(Group, Key))
	End Function

#Region " TNUA properties     "
	''' <summary>
	''' Each property here maps to one key in group 0, and an unset numeric key reads as 0.
	''' </summary>
	Public Property SystolicPressure() As Double
		Get
			Return Me.GetDataDefaultDBL("SystolicPressure")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("SystolicPressure", Value)
		End Set
	End Property
	Public Property Trig() As Double
		Get
			Return Me.GetDataDefaultDBL("Trig")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("Trig", Value)
		End Set
	End Property
	Public Property B12() As Double
		Get
			Return Me.GetDataDefaultDBL("B12")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("B12", Value)
		End Set
	End Property
	Public Property FolicAcid() As Double
		Get
			Return Me.GetDataDefaultDBL("FolicAcid")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("FolicAcid", Value)
		End Set
	End Property
	Public Property Ferritin() As Double
		Get
			Return Me.GetDataDefaultDBL("Ferritin")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("Ferritin", Value)
		End Set
	End Property
	Public Property VitaminD() As Double
		Get
			Return Me.GetDataDefaultDBL("VitaminD")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("VitaminD", Value)
		End Set
	End Property
	Public Property Co() As Double
		Get
			Return Me.GetDataDefaultDBL("Co")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("Co", Value)
		End Set
	End Property
	Public Property CoUnits() As Double
		Get
			Return Me.GetDataDefaultDBL("CoUnits")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("CoUnits", Value)
		End Set
	End Property

	Public Property ResponseTime() As Double
		Get
			Return Me.GetDataDefaultDBL("ResponseTime")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("ResponseTime", Value)
		End Set
	End Property
	Public Property AerobicVo2Max() As Double
		Get
			Return Me.GetDataDefaultDBL("AerobicVo2Max")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("AerobicVo2Max", Value)
		End Set
	End Property
	Public Property AerobicTargetPulse() As Double
		Get
			Return Me.GetDataDefaultDBL("AerobicTargetPulse")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("AerobicTargetPulse", Value)
		End Set
	End Property
	''' <summary>
	''' A string property, so it returns the stored text as it is, with no numeric conversion.
	''' </summary>
	Public Property AerobicRank() As String
		Get
			Return Me.GetDataDefault("AerobicRank")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("AerobicRank", Value)
		End Set
	End Property

#End Region


	Public Property History() As Double
		Get
			Return Me.GetDataDefaultDBL("History")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("History", Value)
		End Set
	End Property
	Public Property Smoker() As Double
		Get
			Return Me.GetDataDefaultDBL("Smoker")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("Smoker", Value)
		End Set
	End Property
	Public Property Glucose() As Double
		Get
			Return Me.GetDataDefaultDBL("Glucose")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("Glucose", Value)
		End Set
	End Property
	Public Property Payed() As Double
		Get
			Return Me.GetDataDefaultDBL("Payed")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("Payed", Value)
		End Set
	End Property
	Public Property CholesterolTotal() As Double
		Get
			Return Me.GetDataDefaultDBL("CholesterolTotal")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("CholesterolTotal", Value)
		End Set
	End Property
	Public Property CholesterolHDL() As Double
		Get
			Return Me.GetDataDefaultDBL("CholesterolHDL")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("CholesterolHDL", Value)
		End Set
	End Property
	Public Property CholesterolLDL() As Double
		Get
			Return Me.GetDataDefaultDBL("CholesterolLDL")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("CholesterolLDL", Value)
		End Set
	End Property
	Public Property HbA1c() As Double
		Get
			Return Me.GetDataDefaultDBL("HbA1c")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("HbA1c", Value)
		End Set
	End Property
	Public Property HbA1cUnits() As Double
		Get
			Return Me.GetDataDefaultDBL("HbA1cUnits")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("HbA1cUnits", Value)
		End Set
	End Property
	Public Property Oxigen() As Double
		Get
			Return Me.GetDataDefaultDBL("Oxigen")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("Oxigen", Value)
		End Set
	End Property
	Public Property GlucoseUnits() As Double
		Get
			Return Me.GetDataDefaultDBL("GlucoseUnits")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("GlucoseUnits", Value)
		End Set
	End Property
	Public Property ManuBMR() As Double
		Get
			Return Me.GetDataDefaultDBL("ManuBMR")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("ManuBMR", Value)
		End Set
	End Property
	Public Property ManuFat() As Double
		Get
			Return Me.GetDataDefaultDBL("ManuFat")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("ManuFat", Value)
		End Set
	End Property
	Public Property ManuFoodCal() As Double
		Get
			Return Me.GetDataDefaultDBL("ManuFoodCal")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("ManuFoodCal", Value)
		End Set
	End Property
	Public Property ManuWeight() As Double
		Get
			Return Me.GetDataDefaultDBL("ManuWeight")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("ManuWeight", Value)
		End Set
	End Property
	Public Property ManuWater() As Double
		Get
			Return Me.GetDataDefaultDBL("ManuWater")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("ManuWater", Value)
		End Set
	End Property
	''' <summary>
	''' The date is stored as an OLE Automation date number. An unset key reads as 0, which
	''' FromOADate turns into the OLE Automation epoch, not Date.MinValue.
	''' </summary>
	Public Property NextVisit() As Date
		Get
			Return Date.FromOADate(Me.GetDataDefaultDBL("NextVisit"))
		End Get
		Set(ByVal Value As Date)
			Me.SetDataDefault("NextVisit", Value.ToOADate)
		End Set
	End Property
	Public Property EcgRate() As String
		Get
			Return Me.GetDataDefault("EcgRate")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("EcgRate", Value)
		End Set
	End Property
	Public Property EcgAxe() As String
		Get
			Return Me.GetDataDefault("EcgAxe")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("EcgAxe", Value)
		End Set
	End Property
	Public Property EcgShape() As String
		Get
			Return Me.GetDataDefault("EcgShape")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("EcgShape", Value)
		End Set
	End Property
	Public Property Drugs() As String
		Get
			Return Me.GetDataDefault("Drugs")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("Drugs", Value)
		End Set
	End Property
	Public Property FoodAdditive() As String
		Get
			Return Me.GetDataDefault("FoodAdditive")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("FoodAdditive", Value)
		End Set
	End Property
	Public Property MoreDetails() As String
		Get
			Return Me.GetDataDefault("MoreDetails")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("MoreDetails", Value)
		End Set
	End Property
	Public Property Recommendation() As String
		Get
			Return Me.GetDataDefault("Recommendation")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("Recommendation", Value)
		End Set
	End Property
	Public Property Summary() As String
		Get
			Return Me.GetDataDefault("Summary")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("Summary", Value)
		End Set
	End Property
	Public Property Comments() As String
		Get
			Return Me.GetDataDefault("Comments")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("Comments", Value)
		End Set
	End Property
	''' <summary>
	''' The date is stored as CStr text in the current culture and parsed back with CDate. An empty
	''' entry returns the time-only literal, which VB places on the minimum date.
	''' </summary>
	Public Property CreatedDate() As Date
		Get
			If Me.GetDataDefault("CreatedDate") = "" Then
				Return #12:00:00 AM#
			Else
				Return CDate(Me.GetDataDefault("CreatedDate"))
			End If
		End Get
		Set(ByVal Value As Date)
			Me.SetDataDefault("CreatedDate", CStr(Value))
		End Set
	End Property
	''' <summary>
	''' FoodMenu and Hidden use the text store, not the data store.
	''' </summary>
	Public Property FoodMenu() As String
		Get
			Return Me.GetTextDefault("FoodMenu")
		End Get
		Set(ByVal Value As String)
			Me.SetTextDefault("FoodMenu", Value)
		End Set
	End Property
	Public Property Hidden() As String
		Get
			Return Me.GetTextDefault("Hidden")
		End Get
		Set(ByVal Value As String)
			Me.SetTextDefault("Hidden", Value)
		End Set
	End Property
	Public Property ScopeForearm() As Double
		Get
			Return Me.GetDataDefaultDBL("ScopeForearm")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("ScopeForearm", Value)
		End Set
	End Property
	Public Property ScopeButtox() As Double
		Get
			Return Me.GetDataDefaultDBL("ScopeButtox")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("ScopeButtox", Value)
		End Set
	End Property
	Public Property DiastolicPressure() As Double
		Get
			Return Me.GetDataDefaultDBL("DiastolicPressure")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("DiastolicPressure", Value)
		End Set
	End Property
	Public Property Pulse() As Double
		Get
			Return Me.GetDataDefaultDBL("Pulse")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("Pulse", Value)
		End Set
	End Property
	''' <summary>
	''' SitUps and Pushups go through the Integer helpers, so a non-integer entry reads back as its
	''' CInt rounding.
	''' </summary>
	Public Property SitUps() As Integer
		Get
			Return Me.GetDataDefaultINT("SitUps")
		End Get
		Set(ByVal Value As Integer)
			Me.SetDataDefault("SitUps", Value)
		End Set
	End Property
	Public Property Pushups() As Integer
		Get
			Return Me.GetDataDefaultINT("Pushups")
		End Get
		Set(ByVal Value As Integer)
			Me.SetDataDefault("Pushups", Value)
		End Set
	End Property
	Public Property HandGrip() As Double
		Get
			Return Me.GetDataDefaultDBL("HandGrip")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("HandGrip", Value)
		End Set
	End Property
	Public Property LungCapacity() As Double
		Get
			Return Me.GetDataDefaultDBL("LungCapacity")
		End Get
		Set(ByVal Value As Double)
			Me.SetDataDefault("LungCapacity", Value)
		End Set
	End Property
	Public Property CustomData1() As String
		Get
			Return Me.GetDataDefault("CustomData1")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("CustomData1", Value)
		End Set
	End Property
	Public Property CustomData2() As String
		Get
			Return Me.GetDataDefault("CustomData2")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("CustomData2", Value)
		End Set
	End Property
	Public Property CustomData3() As String
		Get
			Return Me.GetDataDefault("CustomData3")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("CustomData3", Value)
		End Set
	End Property
	Public Property CustomData4() As String
		Get
			Return Me.GetDataDefault("CustomData4")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("CustomData4", Value)
		End Set
	End Property
	Public Property CustomData5() As String
		Get
			Return Me.GetDataDefault("CustomData5")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("CustomData5", Value)
		End Set
	End Property
	Public Property CustomData6() As String
		Get
			Return Me.GetDataDefault("CustomData6")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("CustomData6", Value)
		End Set
	End Property
	Public Property CustomData7() As String
		Get
			Return Me.GetDataDefault("CustomData7")
		End Get
		Set(ByVal Value As String)
			Me.SetDataDefault("CustomData7", Value)
		End Set
	End Property
	Public Property ElasticityRange() As Double
		Get
			Return GetDataDefaultDBL("ElasticityRange")
		End Get
		Set(ByVal Value As Double)
			SetDataDefault("ElasticityRange", Value)
		End Set
	End Property


	''' <summary>
	''' Example: Weight 80 and BodyFat 25 give 80 * 0.25 = 20.
	''' </summary>
	Public ReadOnly Property FatWeight() As Double
		Get
			Return Me.Weight * (Me.BodyFat / 100)
		End Get
	End Property
	''' <summary>
	''' The target weight comes from the idle-weight table for the user's gender and this
	''' measurement's height and frame.
	''' </summary>
	Public ReadOnly Property WE() As Double
		Get
			Return Me.GetIdleWeight.WE
		End Get
	End Property
	Public ReadOnly Property WI() As Double
		Get
			Return Me.Weight
		End Get
	End Property
	''' <summary>
	''' Divides by CIntake - ExLevel. ExLevel ranges from 0 to 0.09, so the divisor stays close to
	''' CIntake.
	''' </summary>
	Public ReadOnly Property N() As Double
		Get
			Return 1651.41 / (CIntake - ExLevel)
		End Get
	End Property
	''' <summary>
	''' Example: WE 70, WI 80 and K 400 give 1101.3 * -10 / 400 ≈ -27.53, so the sign follows WE -
	''' WI. A K of 0 gives infinity or NaN under Double division.
	''' </summary>
	Public ReadOnly Property T() As Double
		Get
			Return 1101.3 * (Me.WE - WI) / K
		End Get
	End Property
	''' <summary>
	''' A positive CaloriesLimit is used as it is, and zero or a negative value falls back to 20% of
	''' CIntake. CalcOptimalK differs by returning any non-zero limit, negative ones included.
	''' </summary>
	Public ReadOnly Property K() As Double
		Get
			If Me.CaloriesLimit > 0 Then Return Me.CaloriesLimit Else Return Me.CIntake * 0.2
		End Get
	End Property
	Public ReadOnly Property KCalc() As Double
		Get
			Return Me.CIntake * 0.2
		End Get
	End Property

	''' <summary>
	''' Looks up essential fat in the stat table for the user's gender and height, with the height
	''' rounded by CInt.
	''' </summary>
	Public ReadOnly Property FatEssential() As Double ' FE
		Get
			Dim tmpBodyFatEssential As New clsBodyFatEssential(Me.DBConnectStat)
			Dim tmpUser As clsUser = Me.GetUser
			tmpBodyFatEssential.LoadByGenderHeight(tmpUser.Gender, CInt(tmpUser.Height))
			Return tmpBodyFatEssential.BodyFat
		End Get
	End Property
	''' <summary>
	''' When BodyFat covers essential fat plus the age-based reserve, the full reserve is returned.
	''' Otherwise only the part above essential is returned, which is negative when BodyFat is below
	''' essential. Example: essential 3 and reserve 12 with BodyFat 20 return 12, and with BodyFat
	''' 10 return 7.
	''' </summary>
	Public ReadOnly Property FatReserve() As Double ' FR
		Get
			Dim tmpBodyFatReserve As New clsBodyFatReserve(Me.DBConnectStat)
			Dim tmpUser As clsUser = Me.GetUser
			tmpBodyFatReserve.LoadByGenderHeight(tmpUser.Gender, CInt(tmpUser.Height))
			If Me.BodyFat >= (Me.FatEssential + tmpBodyFatReserve.BodyFatByAge(tmpUser.Age)) Then
				Return tmpBodyFatReserve.BodyFatByAge(tmpUser.Age)
			Else
				Return Me.BodyFat - Me.FatEssential
			End If
		End Get
	End Property
	''' <summary>
	''' Example: essential 3 and reserve 12 with BodyFat 20 give 20 - 15 = 5. With BodyFat 10,
	''' FatReserve falls back to 7, and the result is 10 - (3 + 7) = 0.
	''' </summary>
	Public ReadOnly Property FatExcessive() As Double ' FE
		Get
			If Me.BodyFat >= (Me.FatEssential + Me.FatReserve) Then
				Return Me.BodyFat - (Me.FatEssential + Me.FatReserve)
			Else
				Return 0
			End If
		End Get
	End Property
	''' <summary>
	''' Any DailyActivity outside the four listed values falls through and returns 0, the Double
	''' default.
	''' </summary>
	Public ReadOnly Property E1() As Double
		Get
			Select Case Me.GetUser.DailyActivity
				Case enmDailyActivity.Calm
					Return 0
				Case enmDailyActivity.Unactive
					Return 0.3
				Case enmDailyActivity.Normal
					Return 0.5
				Case enmDailyActivity.VeryActive
					Return 0.8
			End Select
		End Get
	End Property
	''' <summary>
	''' Any Exercise value outside the four listed ones returns 0. VeryActive weighs far more here
	''' than it does in E1.
	''' </summary>
	Public ReadOnly Property E2() As Double
		Get
			Select Case Me.GetUser.Exercise
				Case enmExercise.Calm
					Return 0
				Case enmExercise.Unactive
					Return 0.2
				Case enmExercise.Normal
					Return 0.4
				Case enmExercise.VeryActive
					Return 2
			End Select
		End Get
	End Property
	''' <summary>
	''' Same shape as CIntake but built on CalcBMRNoFat, so ManuBMR is ignored.
	''' </summary>
	Public ReadOnly Property CInakeNoFATBMR() As Double ' C
		Get
			Return (CalcBMRNoFat() + Me.E1 + Me.E2) / 0.94
		End Get
	End Property
	''' <summary>
	''' Example: ManuBMR 0, Weight 80 and BodyFat 25 give FFM 60 and a BMR of 1820. With E1 0.5 and
	''' E2 0.4 the result is 1820.9 / 0.94 ≈ 1937.1.
	''' </summary>
	Public ReadOnly Property CIntake() As Double ' C
		Get
			Return (Me.CalcBMR + Me.E1 + Me.E2) / 0.94
		End Get
	End Property
	''' <summary>
	''' The user's group name is matched exactly against four fixed names, and any other name, empty
	''' included, returns 0.
	''' </summary>
	Public ReadOnly Property ExLevel() As Double
		Get
			Select Case Me.GetUser.GroupName
				Case "לא פעיל"
					Return 0.02
				Case "פעיל מעט"
					Return 0.05
				Case "פעיל"
					Return 0.08
				Case "אתלט"
					Return 0.09
			End Select
		End Get
	End Property
	''' <summary>
	''' Only the positive factors are multiplied in, so a zero or negative factor is skipped rather
	''' than zeroing the result. Example: duration 3, frequency 4 and intensity 0 give 12, and all
	''' zeros give 1.
	''' </summary>
	Public ReadOnly Property FIT() As Integer
		Get
			Dim tmpRes As Integer = 1
			If Me.ExerciseDuration > 0 Then
				tmpRes = tmpRes * Me.ExerciseDuration
			End If
			If Me.ExerciseFrequency > 0 Then
				tmpRes = tmpRes * Me.ExerciseFrequency
			End If
			If Me.ExerciseIntensity > 0 Then
				tmpRes = tmpRes * Me.ExerciseIntensity
			End If
			Return tmpRes
		End Get
	End Property

	''' <summary>
	''' The data and text entries are removed first, while MeasurementID still identifies them, and
	''' only then is the measurement row deleted.
	''' </summary>
	Public Sub DeleteAllMyInfo()
		Dim tmpObjectDataCOL As New clsObjectDataCOL(Me.DBConnect)
		Dim tmpObjectTextCOL As New clsObjectTextCOL(Me.DBConnect)
		tmpObjectDataCOL.LoadByObjectIDObjectType(Me.MeasurementID, enmObjectDataType.Measurement)
		tmpObjectDataCOL.DeleteAll()
		tmpObjectTextCOL.LoadByObjectIDObjectType(Me.MeasurementID, enmObjectDataType.Measurement)
		tmpObjectTextCOL.DeleteAll()
		Me.DeleteMe()
	End Sub

	''' <summary>
	''' The new ID is one past the current maximum and is set before MyBase.Insert writes the row.
	''' Key/value entries can then be attached under that ID.
	''' </summary>
	Public Overrides Sub Insert()
		Me.MeasurementID = Me.GetMaxMeasurementID() + 1
		MyBase.Insert()
	End Sub
#End Region

#Region " Private methods     "
	''' <summary>
	''' The current fat as a fraction: BodyFat 25 gives 0.25.
	''' </summary>
	Public ReadOnly Property FI() As Double
		Get
			Return Me.BodyFat / 100
		End Get
	End Property
	Default Public ReadOnly Property Ks(ByVal FuncName As String) As Double
		Get
			Select Case FuncName
				Case "WE-WI"
			End Select
		End Get
	End Property
	''' <summary>
	''' WE scaled by FE, minus the current weight scaled by the current fat fraction. Example: WE
	''' 70, FE 0.21, WI 80 and FI 0.25 give 14.7 - 20 = -5.3.
	''' </summary>
	Public ReadOnly Property DW() As Double
		Get
			Return Me.WE * Me.FE - Me.WI * Me.FI
		End Get
	End Property
	''' <summary>
	''' The midpoint of S1 and S2 as a fraction, which is distinct from FatEssential. Example: S1 18
	''' and S2 24 give 0.21.
	''' </summary>
	Public ReadOnly Property FE() As Double
		Get
			Dim tmpBodyFatRecommend As clsBodyFatRecommend = Me.GetUser.GetBodyFatRecommend
			Return (tmpBodyFatRecommend.S2 + tmpBodyFatRecommend.S1) / 2 / 100
		End Get
	End Property
	''' <summary>
	''' Example: Weight 80 and BodyFat 25 give 75 * 80 / 100 = 60.
	''' </summary>
	Public ReadOnly Property FFM() As Double
		Get
			Return (100 - Me.BodyFat) * Me.Weight / 100
		End Get
	End Property
#End Region

#Region " misk methods        "
	''' <summary>
	''' Top 1 with AddDate descending selects this user's newest measurement, and the method returns
	''' LoadBySQLQuery's result.
	''' </summary>
	Public Function LoadByUserIDLastAddDate(ByVal valUserID As Integer) As Boolean
		Dim prmCOL As New clsOLEDBParamCOL, strSQL As String
		strSQL = "Select Top 1 * From tblMeasurements Where UserID = @UserID Order By AddDate Desc"
		prmCOL.Add("@UserID", OleDbType.BigInt, valUserID, ParameterDirection.Input)
		Return Me.LoadBySQLQuery(strSQL, prmCOL)
	End Function
	''' <summary>
	''' Insert uses this value. The query result is fetched as a Double and then converted to Long.
	''' </summary>
	Public Function GetMaxMeasurementID() As Long
		Dim strSQL As String = "Select Max(MeasurementID) From tblMeasurements"
		Return CType(Me.DBConnect.GetValueByQueryDouble(strSQL), Long)
	End Function
	''' <summary>
	''' The water percentage applied to weight: 56.75 percent of 80 is 45.4.
	''' </summary>
	Public Function WaterVolume() As Double
		Return Me.Water * Me.Weight / 100
	End Function
	''' <summary>
	''' B is chosen by BodyFat band: 13 or below gives 0.04, above 13 up to 20 gives 0.06, and above
	''' 20 gives 0.08, with 13 itself taking the first branch. L is chosen by frame, and an unlisted
	''' frame leaves L at 0. Example: BodyFat 25 with a Medium frame gives 25 * 0.08 + 75 * 0.73 =
	''' 56.75.
	''' </summary>
	Public Function Water() As Double
		Dim B As Double, L As Double
		If Me.BodyFat <= 13 Then
			B = 4 / 100
		ElseIf (Me.BodyFat >= 13 And Me.BodyFat <= 20) Then
			B = 6 / 100
		ElseIf (Me.BodyFat > 20) Then
			B = 8 / 100
		End If
		Select Case Me.BodyFrame
			Case enmBodyFrame.Large
				L = 74 / 100
			Case enmBodyFrame.Medium
				L = 73 / 100
			Case enmBodyFrame.Small
				L = 72 / 100
		End Select
		Return (Me.BodyFat * B) + (Me.LeanPercent * L)
	End Function
	''' <summary>
	''' Ages below 19 still map to the 19-29 chart. A gender other than male or female, or a
	''' negative age, matches no branch and returns Nothing.
	''' </summary>
	Public Function GetPhysicalChartName() As String
		Dim tmpUser As clsUser = Me.GetUser
		If tmpUser.Gender = enmGender.Male Then
			Select Case tmpUser.Age
				Case 0 To 29
					Return "men 19-29"
				Case 30 To 39
					Return "men 30-39"
				Case 40 To 49
					Return "men 40-49"
				Case 50 To 59
					Return "men 50-59"
				Case Is >= 60
					Return "men 60+"
			End Select
		ElseIf tmpUser.Gender = enmGender.Female Then
			Select Case tmpUser.Age
				Case 0 To 29
					Return "women 19-29"
				Case 30 To 39
					Return "women 30-39"
				Case 40 To 49
					Return "women 40-49"
				Case 50 To 59
					Return "women 50-59"
				Case Is >= 60
					Return "women 60+"
			End Select
		End If
	End Function
	''' <summary>
	''' Keeps lean mass fixed and solves for the weight at which that mass makes up (100 - A)
	''' percent. Example: Weight 80, BodyFat 25 and A 21 give 80 * 0.75 / 0.79 ≈ 75.95. The working
	''' variables are Single, so precision is below Double.
	''' </summary>
	Public Function CalcOptimalWeight() As Double
		Dim L, A, K As Single
		L = Me.LeanPercent
		A = CalcOptimalFat()
		K = Me.Weight
		Return K * (L / 100) / (1 - (A / 100))
	End Function
	Public Function CalcOptimalK() As Double
		If Me.CaloriesLimit <> 0 Then
			Return Me.CaloriesLimit
		Else
			Return 0.2 * Me.CIntake
		End If
	End Function
	''' <summary>
	''' Uses the absolute difference, so the result is positive whether weight must rise or fall.
	''' Example: W 80, A 75.95 and K 400 give 1101.3 * 4.05 / 400 ≈ 11.15.
	''' </summary>
	Public Function CalcOptimalTime() As Double
		Dim K, W, A As Double
		W = Me.Weight
		A = Me.CalcOptimalWeight
		K = Me.CalcOptimalK
		Return (1101.3 * (Math.Abs(A - W))) / K
	End Function
	''' <summary>
	''' A non-zero ManuFat overrides the table-based value.
	''' </summary>
	Public Function CalcOptimalFat() As Double
		If Me.ManuFat <> 0 Then
			Return Me.ManuFat
		Else
			Return Me.CalcAutoOptimalFat
		End If
	End Function
	''' <summary>
	''' Athletes are capped at S2 and everyone else at S3. Anyone below S1 gets the midpoint of S1
	''' and S2, and anyone in range keeps their current BodyFat. Example with S1 18, S2 24 and S3
	''' 30: BodyFat 35 gives 24 for an athlete and 30 otherwise, and BodyFat 15 gives 21.
	''' </summary>
	Public Function CalcAutoOptimalFat() As Double
		Dim tmpBodyFatRecommend As clsBodyFatRecommend = Me.GetUser.GetBodyFatRecommend
		If Me.CalcAtlet = True Then
			If Me.BodyFat > tmpBodyFatRecommend.S2 Then
				Return tmpBodyFatRecommend.S2
			ElseIf Me.BodyFat < tmpBodyFatRecommend.S1 Then
				Return (tmpBodyFatRecommend.S1 + tmpBodyFatRecommend.S2) / 2
			Else
				Return Me.BodyFat
			End If
		Else
			If Me.BodyFat > tmpBodyFatRecommend.S3 Then
				Return tmpBodyFatRecommend.S3
			ElseIf Me.BodyFat < tmpBodyFatRecommend.S1 Then
				Return (tmpBodyFatRecommend.S1 + tmpBodyFatRecommend.S2) / 2
			Else
				Return Me.BodyFat
			End If
		End If
	End Function
	''' <summary>
	''' Duration must equal 4 exactly, while frequency and intensity only need to reach 4.
	''' </summary>
	Public Function CalcAtlet() As Boolean
		If Me.ExerciseFrequency >= 4 And Me.ExerciseIntensity >= 4 And Me.ExerciseDuration = 4 Then
			Return True
		End If
		Return False
	End Function
	''' <summary>
	''' A non-zero ManuBMR replaces the FFM-based estimate. Example: FFM 60 gives 500 + 1320 = 1820.
	''' </summary>
	Public Function CalcBMR() As Double
		If Me.ManuBMR <> 0 Then
			Return Me.ManuBMR
		Else
			Return Me.CalcBMRWithFat
		End If
	End Function
	Public Function CalcBMRWithFat() As Double
		Return 500 + (22 * FFM)
	End Function
	''' <summary>
	''' Only A comes from the user, and height and weight come from this measurement. The result is
	''' C * A * W^0.425 * H^0.725.
	''' </summary>
	Public Function CalcBMRNoFat() As Double
		Dim C, E, W, H, A As Double
		C = 0.172416
		H = Me.Height
		W = Me.Weight
		With Me.GetUser
			A = .Calc_BMR_E()
			E = H ^ 0.725
			W = W ^ 0.425
		End With
		Return (C * A * W * E)
	End Function
	''' <summary>
	''' Builds and loads a new clsUser on every call. Derived properties that reach it several
	''' times, such as FatReserve, query the database each time.
	''' </summary>
	Public Function GetUser() As clsUser
		Dim tmpUser As New clsUser(Me.DBConnect, Me.DBConnectStat)
		tmpUser.LoadByUserID(Me.UserID)
		Return tmpUser
	End Function
	''' <summary>
	''' The text row is chosen by this measurement's fat status and weight status and read through
	''' the stat connection.
	''' </summary>
	Public Function GetDynamicText() As clsDynamicText
		Dim tmpDynamicText As New clsDynamicText(Me.DBConnectStat)
		tmpDynamicText.LoadByBodyFatStatusWeightStatus(Me.GetDynamicTextBodyFat, Me.GetDynamicTextWeight)
		Return tmpDynamicText
	End Function
	''' <summary>
	''' Example: DW -5.3, WE 70 and WI 80 give -10.6 - 15 = -25.6.
	''' </summary>
	Public ReadOnly Property WS() As Double
		Get
			Return 2 * Me.DW + 1.5 * (Me.WE - Me.WI)
		End Get
	End Property
	''' <summary>
	''' The formula is chosen by its stored key, and an unknown key falls back to 0.2 * CIntake / (4
	''' * (WE - WI)). When WE equals WI the formula branches divide by zero, which Double arithmetic
	''' turns into infinity or NaN.
	''' </summary>
	Public Function KSCalc(ByVal ForumlaText As String) As Double
		Select Case ForumlaText
			Case "02CINWS/4(WE-WI)"
				Return 0.2 * Me.CIntake * Me.WS / (4 * (Me.WE - Me.WI))
			Case "KWS/4(WE-WI)"
				Return Me.K * Me.WS / (4 * (Me.WE - Me.WI))
			Case ""
			Case Else
				Return 0.2 * Me.CIntake * 1 / (4 * (Me.WE - Me.WI))
		End Select
	End Function
	''' <summary>
	''' Example: DW -5.3, WE 70 and WI 80 give -25 + 10.6 = -14.4.
	''' </summary>
	Public ReadOnly Property WD() As Double
		Get
			Return 2.5 * (Me.WE - Me.WI) - 2 * Me.DW
		End Get
	End Property
	Public Function KDCalc(ByVal ForumlaText As String) As Double
		Select Case ForumlaText
			Case "02CINWD/4(WE-WI)"
				Return 0.2 * Me.CIntake * Me.WD / (4 * (Me.WE - Me.WI))
			Case "KWD/4(WE-WI)"
				Return Me.K * Me.WD / (4 * (Me.WE - Me.WI))
			Case Else
				Return 0.2 * Me.CIntake * 1 / (4 * (Me.WE - Me.WI))
		End Select
	End Function
	''' <summary>
	''' Returns Object because no return type is declared. Operators apply left to right, so
	''' "1100/K(WE-W)" computes (1100 / K) * (WE - WI), which for K 400, WE 70 and WI 80 is -27.5.
	''' </summary>
	Public Function TCalc(ByVal ForumlaText As String)
		Select Case ForumlaText
			Case "1100/K(WE-W)"
				Return 1100 / Me.K * (Me.WE - Me.WI)
			Case "2200/KS(DW)"
				Return 2200 / Me.K * Me.DW
			Case "WE-WI"
				Return Me.WE - Me.WI
			Case Else
				Return 5500 / Me.CIntake * (Me.WE - Me.WI)
		End Select
	End Function
	''' <summary>
	''' Replaces Kd, then Ks, then T in the description, matching without regard to case. Each value
	''' is formatted with "#,#", so 1234.6 becomes "1,235".
	''' </summary>
	Public Function GetDynamicTextDescription() As String
		Dim tmpDynamicText As clsDynamicText = Me.GetDynamicText
		Dim tmpStr As String
		tmpStr = tmpDynamicText.Description
		tmpStr = Replace(tmpStr, "Kd", Format(KDCalc(tmpDynamicText.KDCalc), "#,#"), 1, -1, CompareMethod.Text)
		tmpStr = Replace(tmpStr, "Ks", Format(KSCalc(tmpDynamicText.KSCalc), "#,#"), 1, -1, CompareMethod.Text)
		tmpStr = Replace(tmpStr, "T", Format(T, "#,#"), 1, -1, CompareMethod.Text)
		Return tmpStr
	End Function
	''' <summary>
	''' W2 to W3 inclusive is Normal, below W2 is Low, and above W3 is High.
	''' </summary>
	Public Function GetDynamicTextWeight() As enmDynamicTextWeight
		Dim tmpIdleWeight As clsIdleWeight = Me.GetIdleWeight
		If Me.Weight >= tmpIdleWeight.W2 And Me.Weight <= tmpIdleWeight.W3 Then
			Return enmDynamicTextWeight.Normal
		ElseIf Me.Weight < tmpIdleWeight.W2 Then
			Return enmDynamicTextWeight.Low
		ElseIf Me.Weight > tmpIdleWeight.W3 Then
			Return enmDynamicTextWeight.High
		End If
	End Function
	''' <summary>
	''' The branches are ordered so that BodyFat exactly at S4 reads as High, not VeryHigh, and S1
	''' up to but not including S3 is Normal. Example with S1 18, S3 30 and S4 36: 15 is Low, 25
	''' Normal, 30 High and 40 VeryHigh.
	''' </summary>
	Public Function GetDynamicTextBodyFat() As enmDynamicTextBodyFat
		Dim tmpBodyFatRecommend As clsBodyFatRecommend = Me.GetUser.GetBodyFatRecommend
		If Me.BodyFat < tmpBodyFatRecommend.S1 Then
			Return enmDynamicTextBodyFat.Low
		ElseIf Me.BodyFat >= tmpBodyFatRecommend.S3 And Me.BodyFat <= tmpBodyFatRecommend.S4 Then
			Return enmDynamicTextBodyFat.High
		ElseIf Me.BodyFat >= tmpBodyFatRecommend.S4 Then
			Return enmDynamicTextBodyFat.VeryHigh
		ElseIf Me.BodyFat >= tmpBodyFatRecommend.S1 And Me.BodyFat < tmpBodyFatRecommend.S3 Then
			Return enmDynamicTextBodyFat.Normal
		End If
	End Function
	''' <summary>
	''' Height is rounded by CInt for the table lookup, and this measurement's frame is set so that
	''' WE reflects it.
	''' </summary>
	Public Function GetIdleWeight() As clsIdleWeight
		Dim tmpIdleWeight As New clsIdleWeight(Me.DBConnectStat)
		tmpIdleWeight.LoadByHeightGender(CInt(Me.Height), Me.GetUser.Gender)
		tmpIdleWeight.Frame = Me.BodyFrame
		Return tmpIdleWeight
	End Function
	Public ReadOnly Property LeanPercent() As Single
		Get
			Return 100 - Me.BodyFat
		End Get
	End Property
	''' <summary>
	''' Divides by 100: 175 gives 1.75.
	''' </summary>
	Public ReadOnly Property HeightM() As Single
		Get
			Return Me.Height / 100
		End Get
	End Property
	''' <summary>
	''' Example: Weight 80 and HeightM 1.75 give 80 / 1.75 / 1.75 ≈ 26.1.
	''' </summary>
	Public ReadOnly Property BMI() As Single
		Get
			Return Me.Weight / HeightM / HeightM
		End Get
	End Property
	Public ReadOnly Property LeanWeight() As Single
		Get
			Return Me.Weight * Me.LeanPercent / 100
		End Get
	End Property
#End Region

#Region " Self mutated methods"
	Public Shadows Property DailyActivity() As enmDailyActivity
		Get
			Return MyBase.DailyActivity
		End Get
		Set(ByVal Value As enmDailyActivity)
			MyBase.DailyActivity = Value
		End Set
	End Property
	Public Shadows Property MeasurementType() As enmMeasurementType
		Get
			Return MyBase.MeasurementType
		End Get
		Set(ByVal Value As enmMeasurementType)
			MyBase.MeasurementType = Value
		End Set
	End Property
	Public Shadows Property BodyFrame() As enmBodyFrame
		Get
			Return MyBase.BodyFrame
		End Get
		Set(ByVal Value As enmBodyFrame)
			MyBase.BodyFrame = Value
		End Set
	End Property
#End Region


End Class
