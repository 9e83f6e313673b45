' Wraps one stored measurement record, adding a key/value store for extra fields and
' body-composition calculations built on those fields and on lookup tables. Record columns come
' from the inherited base class. Named properties map to keys in group 0, in either the data store
' or the text store, both keyed by MeasurementID. Calculated properties combine these values with
' the owning user, loaded fresh through GetUser on each use, and with reference tables read
' through DBConnectStat. The companion collection creates its items as this class, so each loaded
' item has both connections.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct

''' <summary>
''' Two connections are kept: the inherited DBConnect serves the measurement row, its key/value rows
''' and the user, while DBConnectStat serves the reference tables for idle weight, body-fat limits
''' and dynamic text.
''' </summary>
Public Class clsMeasurement
   Inherits Dordania.Application.DB.Direct.clsMeasurementDB
   ''' <summary>
   ''' Handed to every reference-table object this class builds, so it must be set before any
   ''' calculated property is read.
   ''' </summary>
   Public DBConnectStat As clsDBConnect

#Region "Measurement DB"

   ''' <summary>
   ''' The user connection goes to the base constructor and becomes DBConnect. The stat connection
   ''' is only stored here.
   ''' </summary>
   Public Sub New(ByRef tmpDBConnectUser As clsDBConnect, tmpDBConnectStat As clsDBConnect)
      MyBase.New(tmpDBConnectUser)
      Me.DBConnectStat = tmpDBConnectStat
   End Sub

   ''' <summary>
   ''' Reads from group 0, the general group that every named property below uses.
   ''' </summary>
   Public Function GetDataDefault(Key As String) As String
      Return Me.GetData(0, Key)
   End Function


   ''' <summary>
   ''' A stored value that is not numeric, including a missing or empty one, reads as 0. For
   ''' example, "12" gives 12 and "abc" gives 0.
   ''' </summary>
   Public Function GetDataDefaultINT(Key As String) As Integer
      Dim tmpData As String = GetDataDefault(Key)
      If IsNumeric(tmpData) Then
         Return CInt(tmpData)
      Else
         Return 0
      End If
   End Function

   ''' <summary>
   ''' Leaves result at its default of 0 when the stored text is not numeric. Values written by the
   ''' Double overload of SetDataDefault use the current culture's ToString, so IsNumeric and CDbl
   ''' read them back under that same culture.
   ''' </summary>
   Public Function GetDataDefaultDBL(Key As String) As Double
      Dim result As Double
      Dim tmpData As String = GetDataDefault(Key)
      If IsNumeric(tmpData) Then
         result = CDbl(tmpData)
      End If
      Return result
   End Function

   ''' <summary>
   ''' MeasurementID goes through CInt, so an ID above the Integer range raises an overflow here and
   ''' in every other key/value accessor.
   ''' </summary>
   Public Function GetData(Group As Integer, Key As String) As String
      ' 0 - is Genral Group
      Return clsObjectData.GetData(Me.DBConnect, enmObjectDataType.Measurement, CInt(Me.MeasurementID), Group, Key)
   End Function

   ''' <summary>
   ''' Text entries live in a separate store from data entries, so a key written with SetTextDefault
   ''' is not found by GetDataDefault.
   ''' </summary>
   Public Function GetTextDefault(Key As String) As String
      Return Me.GetText(0, Key)
   End Function

   ''' <summary>
   ''' Same addressing as GetData (object type Measurement, MeasurementID, group, key), but against
   ''' the text store.
   ''' </summary>
   Public Function GetText(Group As Integer, Key As String) As String
      Return clsObjectText.GetText(Me.DBConnect, enmObjectDataType.Measurement, CInt(Me.MeasurementID), Group, Key)
   End Function

   ''' <summary>
   ''' Writes one key in the given group. Overload resolution of SetDataDefault funnels every typed
   ''' write through this method.
   ''' </summary>
   Public Sub SetData(Group As Integer, Key As String, Data As String)
      ' 0 - is Genral Group
      Call clsObjectData.SetData(Me.DBConnect, enmObjectDataType.Measurement, CInt(Me.MeasurementID), Group, Key, Data)
   End Sub


   ''' <summary>
   ''' Only the FoodMenu and Hidden properties use this path.
   ''' </summary>
   Public Sub SetTextDefault(Key As String, Text As String)
      Me.SetText(0, Key, Text)
   End Sub

   Public Sub SetText(Group As Integer, Key As String, Text As String)
      Call clsObjectText.SetText(Me.DBConnect, enmObjectDataType.Measurement, CInt(Me.MeasurementID), Group, Key, Text)
   End Sub

   ''' <summary>
   ''' The Double and Integer overloads below convert to text and end up here.
   ''' </summary>
   Public Sub SetDataDefault(Key As String, Data As String)
      Me.SetData(0, Key, Data)
   End Sub

   ''' <summary>
   ''' Stored with the culture-dependent ToString, so the decimal separator depends on the current
   ''' culture.
   ''' </summary>
   Public Sub SetDataDefault(Key As String, Data As Double)
      Me.SetDataDefault(Key, Data.ToString)
   End Sub

   Public Sub SetDataDefault(Key As String, Data As Integer)
      Me.SetDataDefault(Key, Data.ToString)
   End Sub

   ''' <summary>
   ''' Unlike GetDataDefaultINT, this does not check IsNumeric, so CInt throws on a missing or
   ''' non-numeric value.
   ''' </summary>
   Public Function GetDataINT(Group As Integer, Key As String) As Integer ' Load Integer by Group
      Dim Data As String = Me.GetData(Group, Key)
      Return CInt(Data)
   End Function
   ''' <summary>
   ''' CDbl throws on a non-numeric value, with no fallback to 0.
   ''' </summary>
   Public Function GetDataDouble(Group As Integer, Key As String) As Double ' Load Double by Group
      Dim Data As String = Me.GetData(Group, Key)
      Return CDbl(Data)
   End Function
#End Region

#Region "Properies"

   ''' <summary>
   ''' Each property here stores one key in group 0 of the data store, under the property's own
   ''' name. Numeric getters read an unset key as 0, and string getters return whatever the store
   ''' returns for that key.
   ''' </summary>
   Public Property SystolicPressure As Double
      Get
         Return Me.GetDataDefaultDBL("SystolicPressure")
      End Get
      Set(value As Double)
         Me.SetDataDefault("SystolicPressure", value)
      End Set
   End Property

   Public Property Trig As Double
      Get
         Return Me.GetDataDefaultDBL("Trig")
      End Get
      Set(value As Double)
         Me.SetDataDefault("Trig", value)
      End Set
   End Property

   Public Property B12 As Double
      Get
         Return Me.GetDataDefaultDBL("B12")
      End Get
      Set(value As Double)
         Me.SetDataDefault("B12", value)
      End Set
   End Property

   Public Property FolicAcid As Double
      Get
         Return Me.GetDataDefaultDBL("FolicAcid")
      End Get
      Set(value As Double)
         Me.SetDataDefault("FolicAcid", value)
      End Set
   End Property

   Public Property Ferritin As Double
      Get
         Return Me.GetDataDefaultDBL("Ferritin")
      End Get
      Set(value As Double)
         Me.SetDataDefault("Ferritin", value)
      End Set
   End Property

   Public Property VitaminD As Double
      Get
         Return Me.GetDataDefaultDBL("VitaminD")
      End Get
      Set(value As Double)
         Me.SetDataDefault("VitaminD", value)
      End Set
   End Property

   Public Property Co As Double
      Get
         Return Me.GetDataDefaultDBL("Co")
      End Get
      Set(value As Double)
         Me.SetDataDefault("Co", value)
      End Set
   End Property

   Public Property CoUnits As Double
      Get
         Return Me.GetDataDefaultDBL("CoUnits")
      End Get
      Set(value As Double)
         Me.SetDataDefault("CoUnits", value)
      End Set
   End Property

   Public Property ResponseTime As Double
      Get
         Return Me.GetDataDefaultDBL("ResponseTime")
      End Get
      Set(value As Double)
         Me.SetDataDefault("ResponseTime", value)
      End Set
   End Property

   Public Property AerobicVo2Max As Double
      Get
         Return Me.GetDataDefaultDBL("AerobicVo2Max")
      End Get
      Set(value As Double)
         Me.SetDataDefault("AerobicVo2Max", value)
      End Set
   End Property

   Public Property AerobicTargetPulse As Double
      Get
         Return Me.GetDataDefaultDBL("AerobicTargetPulse")
      End Get
      Set(value As Double)
         Me.SetDataDefault("AerobicTargetPulse", value)
      End Set
   End Property

   Public Property AerobicRank As String
      Get
         Return Me.GetDataDefault("AerobicRank")
      End Get
      Set(value As String)
         Me.SetDataDefault("AerobicRank", value)
      End Set
   End Property

   Public Property History As Double
      Get
         Return Me.GetDataDefaultDBL("History")
      End Get
      Set(value As Double)
         Me.SetDataDefault("History", value)
      End Set
   End Property

   Public Property Smoker As Double
      Get
         Return Me.GetDataDefaultDBL("Smoker")
      End Get
      Set(value As Double)
         Me.SetDataDefault("Smoker", value)
      End Set
   End Property

   Public Property Glucose As Double
      Get
         Return GetDataDefaultDBL("Glucose")
      End Get
      Set(value As Double)
         Me.SetDataDefault("Glucose", value)
      End Set
   End Property


   Public Property Payed As Double
      Get
         Return GetDataDefaultDBL("Payed")
      End Get
      Set(value As Double)
         SetDataDefault("Payed", value)
      End Set
   End Property

   Public Property CholesterolTotal As Double
      Get
         Return GetDataDefaultDBL("CholesterolTotal")
      End Get
      Set(value As Double)
         SetDataDefault("CholesterolTotal", value)
      End Set
   End Property

   Public Property CholesterolHDL As Double
      Get
         Return GetDataDefaultDBL("CholesterolHDL")
      End Get
      Set(value As Double)
         SetDataDefault("CholesterolHDL", value)
      End Set
   End Property

   Public Property CholesterolLDL As Double
      Get
         Return GetDataDefaultDBL("CholesterolLDL")
      End Get
      Set(value As Double)
         SetDataDefault("CholesterolLDL", value)
      End Set
   End Property

   Public Property HbA1c As Double
      Get
         Return GetDataDefaultDBL("HbA1c")
      End Get
      Set(value As Double)
         SetDataDefault("HbA1c", value)
      End Set
   End Property

   Public Property HbA1cUnits As Double
      Get
         Return GetDataDefaultDBL("HbA1cUnits")
      End Get
      Set(value As Double)
         SetDataDefault("HbA1cUnits", value)
      End Set
   End Property

   Public Property Oxigen As Double
      Get
         Return Me.GetDataDefaultDBL("Oxigen")
      End Get
      Set(value As Double)
         SetDataDefault("Oxigen", value)
      End Set
   End Property

   Public Property GlucoseUnits As Double
      Get
         Return Me.GetDataDefaultDBL("GlucoseUnits")
      End Get
      Set(value As Double)
         SetDataDefault("GlucoseUnits", value)
      End Set
   End Property

   Public Property ManuBMR As Double
      Get
         Return Me.GetDataDefaultDBL("ManuBMR")
      End Get
      Set(value As Double)
         Me.SetDataDefault("ManuBMR", value)
      End Set
   End Property

   Public Property ManuFat As Double
      Get
         Return Me.GetDataDefaultDBL("ManuFat")
      End Get
      Set(value As Double)
         Me.SetDataDefault("ManuFat", value)
      End Set
   End Property

   Public Property ManuFoodCal As Double
      Get
         Return Me.GetDataDefaultDBL("ManuFoodCal")
      End Get
      Set(value As Double)
         Me.SetDataDefault("ManuFoodCal", value)
      End Set
   End Property

   Public Property ManuWeight As Double
      Get
         Return Me.GetDataDefaultDBL("ManuWeight")
      End Get
      Set(value As Double)
         Me.SetDataDefault("ManuWeight", value)
      End Set
   End Property

   Public Property ManuWater As Double
      Get
         Return Me.GetDataDefaultDBL("ManuWater")
      End Get
      Set(value As Double)
         Me.SetDataDefault("ManuWater", value)
      End Set
   End Property

   ''' <summary>
   ''' Stored as an OLE Automation date number. An unset key reads as 0, which FromOADate turns into
   ''' the OLE epoch rather than Nothing.
   ''' </summary>
   Public Property NextVisit As Date
      Get
         Return Date.FromOADate(Me.GetDataDefaultDBL("NextVisit"))
      End Get
      Set(value As Date)
         Me.SetDataDefault("NextVisit", value.ToOADate())
      End Set
   End Property

   Public Property EcgRate As String
      Get
         Return Me.GetDataDefault("EcgRate")
      End Get
      Set(value As String)
         Me.SetDataDefault("EcgRate", value)
      End Set
   End Property

   Public Property EcgAxe As String
      Get
         Return GetDataDefault("EcgAxe")
      End Get
      Set(value As String)
         SetDataDefault("EcgAxe", value)
      End Set
   End Property

   Public Property EcgShape As String
      Get
         Return GetDataDefault("EcgShape")
      End Get
      Set(value As String)
         SetDataDefault("EcgShape", value)
      End Set
   End Property

   Public Property Drugs As String
      Get
         Return GetDataDefault("Drugs")
      End Get
      Set(value As String)
         SetDataDefault("Drugs", value)
      End Set
   End Property

   Public Property FoodAdditive As String
      Get
         Return GetDataDefault("FoodAdditive")
      End Get
      Set(value As String)
         SetDataDefault("FoodAdditive", value)
      End Set
   End Property

   Public Property MoreDetails As String
      Get
         Return GetDataDefault("MoreDetails")
      End Get
      Set(value As String)
         SetDataDefault("MoreDetails", value)
      End Set
   End Property

   Public Property Recommendation As String
      Get
         Return GetDataDefault("Recommendation")
      End Get
      Set(value As String)
         SetDataDefault("Recommendation", value)
      End Set
   End Property

   Public Property Summary As String
      Get
         Return GetDataDefault("Summary")
      End Get
      Set(value As String)
         SetDataDefault("Summary", value)
      End Set
   End Property

   Public Property Comments As String
      Get
         Return GetDataDefault("Comments")
      End Get
      Set(value As String)
         SetDataDefault("Comments", value)
      End Set
   End Property

   ''' <summary>
   ''' An empty stored value maps to Nothing, which is Date.MinValue. Otherwise the text is parsed
   ''' with CDate under the current culture, matching the CStr used by the setter. The getter reads
   ''' the key twice.
   ''' </summary>
   Public Property CreatedDate As Date
      Get
         If GetDataDefault("CreatedDate") = "" Then
            Return Nothing
         Else
            Return CDate(GetDataDefault("CreatedDate"))
         End If
      End Get
      Set(value As Date)
         SetDataDefault("CreatedDate", CStr(value))
      End Set
   End Property

   ''' <summary>
   ''' Uses the text store, unlike the surrounding properties.
   ''' </summary>
   Public Property FoodMenu As String
      Get
         Return GetTextDefault("FoodMenu")
      End Get
      Set(value As String)
         SetTextDefault("FoodMenu", value)
      End Set
   End Property

   Public Property Hidden As String
      Get
         Return GetTextDefault("Hidden")
      End Get
      Set(value As String)
         SetTextDefault("Hidden", value)
      End Set
   End Property

   Public Property ScopeForearm As Double
      Get
         Return Me.GetDataDefaultDBL("ScopeForearm")
      End Get
      Set(value As Double)
         Me.SetDataDefault("ScopeForearm", value)
      End Set
   End Property

   Public Property ScopeButtox As Double
      Get
         Return Me.GetDataDefaultDBL("ScopeButtox")
      End Get
      Set(value As Double)
         Me.SetDataDefault("ScopeButtox", value)
      End Set
   End Property

   Public Property DiastolicPressure As Double
      Get
         Return Me.GetDataDefaultDBL("DiastolicPressure")
      End Get
      Set(value As Double)
         Me.SetDataDefault("DiastolicPressure", value)
      End Set
   End Property

   Public Property Pulse As Double
      Get
         Return Me.GetDataDefaultDBL("Pulse")
      End Get
      Set(value As Double)
         Me.SetDataDefault("Pulse", value)
      End Set
   End Property

   ''' <summary>
   ''' Integer-typed. A non-numeric stored value reads as 0 through GetDataDefaultINT.
   ''' </summary>
   Public Property SitUps As Integer
      Get
         Return Me.GetDataDefaultINT("SitUps")
      End Get
      Set(value As Integer)
         Me.SetDataDefault("SitUps", value)
      End Set
   End Property

   Public Property Pushups As Integer
      Get
         Return Me.GetDataDefaultINT("Pushups")
      End Get
      Set(value As Integer)
         Me.SetDataDefault("Pushups", value)
      End Set
   End Property

   Public Property HandGrip As Double
      Get
         Return Me.GetDataDefaultDBL("HandGrip")
      End Get
      Set(value As Double)
         Me.SetDataDefault("HandGrip", value)
      End Set
   End Property

   Public Property LungCapacity As Double
      Get
         Return Me.GetDataDefaultDBL("LungCapacity")
      End Get
      Set(value As Double)
         Me.SetDataDefault("LungCapacity", value)
      End Set
   End Property

   Public Property CustomData1 As String
      Get
         Return Me.GetDataDefault("CustomData1")
      End Get
      Set(value As String)
         Me.SetDataDefault("CustomData1", value)
      End Set
   End Property
   Public Property CustomData2 As String
      Get
         Return Me.GetDataDefault("CustomData2")
      End Get
      Set(value As String)
         Me.SetDataDefault("CustomData2", value)
      End Set
   End Property
   Public Property CustomData3 As String
      Get
         Return Me.GetDataDefault("CustomData3")
      End Get
      Set(value As String)
         Me.SetDataDefault("CustomData3", value)
      End Set
   End Property
   Public Property CustomData4 As String
      Get
         Return Me.GetDataDefault("CustomData4")
      End Get
      Set(value As String)
         Me.SetDataDefault("CustomData4", value)
      End Set
   End Property
   Public Property CustomData5 As String
      Get
         Return Me.GetDataDefault("CustomData5")
      End Get
      Set(value As String)
         Me.SetDataDefault("CustomData5", value)
      End Set
   End Property
   Public Property CustomData6 As String
      Get
         Return Me.GetDataDefault("CustomData6")
      End Get
      Set(value As String)
         Me.SetDataDefault("CustomData6", value)
      End Set
   End Property
   Public Property CustomData7 As String
      Get
         Return Me.GetDataDefault("CustomData7")
      End Get
      Set(value As String)
         Me.SetDataDefault("CustomData7", value)
      End Set
   End Property


   Public Property ElasticityRange As Double
      Get
         Return Me.GetDataDefaultDBL("ElasticityRange")
      End Get
      Set(value As Double)
         Me.SetDataDefault("ElasticityRange", value)
      End Set
   End Property

   ''' <summary>
   ''' Weight times the body-fat fraction. For example, 80 with BodyFat 25 gives 80 × 0.25 = 20.
   ''' </summary>
   Public ReadOnly Property FatWeight As Double
      Get
         Return Me.Weight * (Me.BodyFat / 100)
      End Get
   End Property


   ''' <summary>
   ''' Builds a new idle-weight lookup on every read, using height, the user's gender and BodyFrame.
   ''' </summary>
   Public ReadOnly Property WE As Double
      Get
         Return Me.GetIdleWeight.WE
      End Get
   End Property

   Public ReadOnly Property WI As Double
      Get
         Return Me.Weight
      End Get
   End Property

   ''' <summary>
   ''' Divides by CIntake minus ExLevel, the group coefficient between 0 and 0.09.
   ''' </summary>
   Public ReadOnly Property N As Double
      Get
         Return 1651.41 / (Me.CIntake - Me.ExLevel)
      End Get
   End Property

   ''' <summary>
   ''' Signed: negative when the current weight WI is above WE. The divisor is K, which uses
   ''' CaloriesLimit when it is positive.
   ''' </summary>
   Public ReadOnly Property T As Double
      Get
         Return 1101.3 * (Me.WE - Me.WI) / Me.K
      End Get
   End Property

   ''' <summary>
   ''' A positive CaloriesLimit wins. A zero or negative limit falls back to 20% of CIntake, so a
   ''' CIntake of 1937.1 gives 387.4. CalcOptimalK tests &lt;&gt; 0 instead, so a negative limit is
   ''' used there but not here.
   ''' </summary>
   Public ReadOnly Property K As Double
      Get
         If Me.CaloriesLimit > 0 Then
            Return Me.CaloriesLimit
         Else
            Return (Me.CIntake * 0.2)
         End If
      End Get
   End Property

   ''' <summary>
   ''' Always 20% of CIntake, ignoring CaloriesLimit.
   ''' </summary>
   Public ReadOnly Property KCalc As Double
      Get
         Return (Me.CIntake * 0.2)
      End Get
   End Property

   ''' <summary>
   ''' Loads the essential-fat value for the user's gender and height, with Height truncated by
   ''' CInt. Each read queries both the user and the stat table.
   ''' </summary>
   Public ReadOnly Property FatEssential As Double
      Get
         Dim BodyFatEssential As New clsBodyFatEssential(Me.DBConnectStat)
         Dim User As clsUser = Me.GetUser()
         BodyFatEssential.LoadByGenderHeight(User.Gender, CInt(User.Height))
         Return BodyFatEssential.BodyFat
      End Get
   End Property

   ''' <summary>
   ''' Caps the reserve at the table value for the user's age. If BodyFat is below essential plus
   ''' that value, the reserve is whatever lies above essential fat. For example, with essential 5,
   ''' table reserve 10 and BodyFat 12, the result is 7. FatEssential is reloaded on each reference.
   ''' </summary>
   Public ReadOnly Property FatReserve As Double
      Get
         Dim BodyFatReserve As New clsBodyFatReserve(Me.DBConnectStat)
         Dim User As clsUser = Me.GetUser()
         BodyFatReserve.LoadByGenderHeight(User.Gender, CInt(User.Height))
         ' The indexed call on BodyFatReserve yields the reserve for the given age.
         If (Me.BodyFat >= FatEssential + BodyFatReserve(User.Age)) Then
            Return BodyFatReserve(User.Age)
         Else
            Return Me.BodyFat - FatEssential
         End If
      End Get
   End Property

   ''' <summary>
   ''' Fat above essential plus reserve, never negative. Because FatReserve caps at the table value,
   ''' this is nonzero only when BodyFat exceeds essential plus the full table reserve.
   ''' </summary>
   Public ReadOnly Property FatExcessive As Double
      Get
         If (Me.BodyFat >= Me.FatEssential + Me.FatReserve) Then
            Return Me.BodyFat - (Me.FatEssential + Me.FatReserve)
         Else
            Return 0
         End If
      End Get
   End Property

   ''' <summary>
   ''' Maps the user's daily activity to a fixed coefficient. A value matching no case leaves 0.
   ''' </summary>
   Public ReadOnly Property E1 As Double
      Get
         Dim tmpE1 As Double
         Dim DailyActivity As enmDailyActivity = Me.GetUser.DailyActivity
         Select Case DailyActivity
            Case enmDailyActivity.None
               tmpE1 = 0
            Case enmDailyActivity.Light
               tmpE1 = 0.3
            Case enmDailyActivity.Medium
               tmpE1 = 0.5
            Case enmDailyActivity.Heavy
               tmpE1 = 0.8
         End Select
         Return tmpE1
      End Get
   End Property

   ''' <summary>
   ''' Same pattern for exercise level. Athlet jumps to 2, against 0.4 for Medium.
   ''' </summary>
   Public ReadOnly Property E2 As Double
      Get
         Dim tmpE2 As Double
         Dim Exercise As enmExercise = Me.GetUser.Exercise
         Select Case Exercise
            Case enmExercise.None
               tmpE2 = 0
            Case enmExercise.Light
               tmpE2 = 0.2
            Case enmExercise.Medium
               tmpE2 = 0.4
            Case enmExercise.Athlet
               tmpE2 = 2
         End Select
         Return tmpE2
      End Get
   End Property

   ''' <summary>
   ''' Same formula as CIntake but built on CalcBMRNoFat instead of CalcBMR.
   ''' </summary>
   Public ReadOnly Property CInakeNoFATBMR As Double
      Get
         Return (Me.CalcBMRNoFat + Me.E1 + Me.E2) / 0.94
      End Get
   End Property


   ''' <summary>
   ''' BMR plus the two activity coefficients, divided by 0.94. For example, BMR 1820 with E1 0.5
   ''' and E2 0.4 gives 1820.9 / 0.94 ≈ 1937.1.
   ''' </summary>
   Public ReadOnly Property CIntake As Double
      Get
         Return (Me.CalcBMR + Me.E1 + Me.E2) / 0.94
      End Get
   End Property

   ''' <summary>
   ''' Picks a coefficient by exact match on the user's group name. Any other name, including an
   ''' empty one, gives 0.
   ''' </summary>
   Public ReadOnly Property ExLevel As Double
      Get
         Dim tmpExLevel As Double
         Dim GroupName As String = Me.GetUser.GroupName
         Select Case GroupName
            Case "ìà ôòéì"
               tmpExLevel = 0.02
            Case "ôòéì îòè"
               tmpExLevel = 0.05
            Case "ôòéì"
               tmpExLevel = 0.08
            Case "àúìè"
               tmpExLevel = 0.09
         End Select
         Return tmpExLevel
      End Get
   End Property

   ''' <summary>
   ''' Multiplies only the positive factors, so a zero factor is skipped rather than zeroing the
   ''' result. For example, duration 3, frequency 0 and intensity 2 give 6, and all zeros give 1.
   ''' </summary>
   Public ReadOnly Property FIT As Integer
      Get
         Dim tmpFIT As Integer = 1
         If Me.ExerciseDuration > 0 Then tmpFIT *= Me.ExerciseDuration
         If Me.ExerciseFrequency > 0 Then tmpFIT *= Me.ExerciseFrequency
         If Me.ExerciseIntensity > 0 Then tmpFIT *= Me.ExerciseIntensity
         Return tmpFIT
      End Get
   End Property

   ''' <summary>
   ''' Removes child rows before the record itself, while MeasurementID still identifies them: first
   ''' the data entries, then the text entries, then the measurement row.
   ''' </summary>
   Public Sub DeleteAllMyInfo()
      Dim tmpObjectDataCOL As New clsObjectDataCOL(Me.DBConnect)
      Dim tmpObjectTextCOL As New clsObjectTextCOL(Me.DBConnect)
      ' Both collections are filtered by object ID and the Measurement type, so entries of other
      ' object types with the same ID are left alone.
      tmpObjectDataCOL.LoadByObjectIDObjectType(Me.MeasurementID, enmObjectDataType.Measurement)
      tmpObjectDataCOL.DeleteAll()
      tmpObjectTextCOL.LoadByObjectIDObjectType(Me.MeasurementID, enmObjectDataType.Measurement)
      tmpObjectTextCOL.DeleteAll()
      ' Runs last, because the lookups above depend on this record's ID.
      Me.DeleteMe()
   End Sub

   ''' <summary>
   ''' The ID is assigned before the base insert writes the row: one more than the current table
   ''' maximum.
   ''' </summary>
   Public Overrides Sub Insert()
      Me.MeasurementID = Me.GetMaxMeasurementID + 1
      MyBase.Insert()
   End Sub
#End Region

#Region "Functions"

#Region "Optimal"


   ' /* חישובים אופטימלים */
   Public ReadOnly Property FI As Double
      Get
         Return (Me.BodyFat) / 100
      End Get
   End Property

   Default Public ReadOnly Property Ks(FuncName As String) As Double
      Get
         Select Case FuncName
            Case "WE-WI"
         End Select
      End Get
   End Property

   ''' <summary>
   ''' WE times the target fat fraction, minus WI times the current fat fraction. For example, WE
   ''' 70, FE 0.15, WI 80 and FI 0.25 give 10.5 − 20 = −9.5.
   ''' </summary>
   Public ReadOnly Property DW As Double
      Get
         Return WE * FE - WI * FI
      End Get
   End Property

   ''' <summary>
   ''' Midpoint of the user's S1 and S2 recommendations as a fraction. For example, S1 10 and S2 20
   ''' give 0.15.
   ''' </summary>
   Public ReadOnly Property FE As Double
      Get
         Dim tmpBodyFatRecommend As clsBodyFatRecommend = Me.GetUser.GetBodyFatRecommend()
         Return (((tmpBodyFatRecommend.S2 + tmpBodyFatRecommend.S1) / 2) / 100)
      End Get
   End Property

   ''' <summary>
   ''' Fat-free mass in weight units. For example, Weight 80 and BodyFat 25 give 60. This is the
   ''' same value as LeanWeight, but kept in Double.
   ''' </summary>
   Public ReadOnly Property FFM As Double
      Get
         Return ((100 - Me.BodyFat) * Me.Weight / 100)
      End Get
   End Property

#End Region

   ''' <summary>
   ''' Sorts AddDate descending and takes the first row, so only the newest measurement for the user
   ''' is loaded into this object.
   ''' </summary>
   Public Function LoadByUserIDLastAddDate(valUserID As Integer) As Boolean
      ' Return the latest object by param
      Dim Sql As String
      Dim Param As New clsOLEDBParamCOL
      Sql = "Select Top 1 * From tblMeasurements Where UserID = @UserID Order By AddDate Desc"
      Param.Add("@UserID", OleDb.OleDbType.BigInt, valUserID, ParameterDirection.Input)
      Return Me.LoadBySQLQuery(Sql, Param)
   End Function

   ''' <summary>
   ''' Converted from the Double the query helper returns to Long on return.
   ''' </summary>
   Public Function GetMaxMeasurementID() As Long
      Dim Sql As String = "Select Max(MeasurementID) From tblMeasurements"
      Return Me.DBConnect.GetValueByQueryDouble(Sql)
   End Function

   ''' <summary>
   ''' Water percentage applied to weight. For example, Water 56.75 and Weight 80 give 45.4.
   ''' </summary>
   Public Function WaterVolume() As Double
      Return Me.Water * Me.Weight / 100.0
   End Function
   ''' <summary>
   ''' Fat and lean percentages each get their own water share. Branch order decides the boundaries:
   ''' exactly 13 takes the first branch.
   ''' </summary>
   Public Function Water() As Double
      Dim tmpPercent As Double
      If Me.BodyFat <= 13 Then
         tmpPercent = 0.04
      ElseIf Me.BodyFat >= 13 And Me.BodyFat <= 20 Then
         tmpPercent = 0.06
      ElseIf Me.BodyFat > 20 Then
         tmpPercent = 0.08
      End If
      Dim tmpPercentFrame As Double
      ' A BodyFrame matching no case leaves a lean share of 0.
      Select Case Me.BodyFrame
         Case enmBodyFrame.Small
            tmpPercentFrame = 0.74
         Case enmBodyFrame.Medium
            tmpPercentFrame = 0.73
         Case enmBodyFrame.Large
            tmpPercentFrame = 0.72
      End Select
      ' For example, BodyFat 25 and a Medium frame give 25 × 0.08 + 75 × 0.73 = 2 + 54.75 = 56.75.
      Return Me.BodyFat * tmpPercent + Me.LeanPercent * tmpPercentFrame
   End Function

   ''' <summary>
   ''' Chooses a chart label by gender and ten-year age band, with ages 0 to 29 sharing the first
   ''' label. A gender other than Male or Female, or a negative age, returns Nothing.
   ''' </summary>
   Public Function GetPhysicalChartName() As String
      Dim ChartName As String
      Dim User As clsUser = Me.GetUser
      If User.Gender = enmGender.Male Then
         Select Case User.Age
            Case 0 To 29
               ChartName = "men 19-29"
            Case 30 To 39
               ChartName = "men 30-39"
            Case 40 To 49
               ChartName = "men 40-49"
            Case 50 To 59
               ChartName = "men 50-59"
            Case Is >= 60
               ChartName = "men 60+"
         End Select
      ElseIf User.Gender = enmGender.Female Then
         Select Case User.Age
            Case 0 To 29
               ChartName = "women 19-29"
            Case 30 To 39
               ChartName = "women 30-39"
            Case 40 To 49
               ChartName = "women 40-49"
            Case 50 To 59
               ChartName = "women 50-59"
            Case Is >= 60
               ChartName = "women 60+"
         End Select
      End If
      Return ChartName
   End Function

   ' Calc Optimal Methods

   ' Calc Optimal Weight
   Public Function CalcOptimalWeight() As Double
      ' Keeps the lean mass fixed and solves for the weight at the optimal fat percentage. For
      ' example, Weight 80, lean 75 and optimal fat 15 give 80 × 0.75 / 0.85 ≈ 70.59. The inputs
      ' are held in Single.
      Dim OptimalFat As Single = Me.LeanPercent
      Dim ActualWeight As Single = Me.Weight
      Dim OptimalFatPercent As Single = Me.CalcOptimalFat()
      Return ActualWeight * (OptimalFat / 100) / (1 - (OptimalFatPercent / 100))
   End Function

   ''' <summary>
   ''' A nonzero CaloriesLimit, even a negative one, is used as is. Otherwise this is 20% of
   ''' CIntake.
   ''' </summary>
   Public Function CalcOptimalK() As Double
      Dim OptimalK As Double
      If Me.CaloriesLimit <> 0 Then
         OptimalK = Me.CaloriesLimit
      Else
         OptimalK = (0.2) * Me.CIntake
      End If
      Return OptimalK
   End Function

   ''' <summary>
   ''' Uses the absolute difference, so the result is positive whether weight must be lost or
   ''' gained, unlike the signed T.
   ''' </summary>
   Public Function CalcOptimalTime() As Double
      Dim ActualWeight As Double = Me.Weight
      Dim OptimalWeight As Double = Me.CalcOptimalWeight
      Dim OptimalK As Double = Me.CalcOptimalK
      ' For example, a 9.41 difference with OptimalK 387.4 gives 1101.3 × 9.41 / 387.4 ≈ 26.75.
      Return 1101.3 * Math.Abs(OptimalWeight - ActualWeight) / OptimalK
   End Function

   ''' <summary>
   ''' A nonzero ManuFat overrides the automatic target.
   ''' </summary>
   Public Function CalcOptimalFat() As Double
      If Me.ManuFat <> 0 Then
         Return Me.ManuFat
      Else ' Auto Calculate
         Return Me.CalcAutoOptimalFat
      End If
   End Function

   ''' <summary>
   ''' Clamps current body fat into a band from the user's S1–S4 recommendations. Athletes are
   ''' capped at S2, others at S3. Below S1, both get the S1/S2 midpoint. For example, with S1 10,
   ''' S2 15 and S3 20, a non-athlete at 25 gets 20, at 8 gets 12.5 and at 17 keeps 17, while an
   ''' athlete at 17 gets 15.
   ''' </summary>
   Public Function CalcAutoOptimalFat() As Double
      Dim BodyFatRecommend As clsBodyFatRecommend = Me.GetUser.GetBodyFatRecommend
      Dim FE As clsBodyFatRecommend = BodyFatRecommend
      If Me.CalcAtlet Then
         If Me.BodyFat > FE.S2 Then
            Return FE.S2
         ElseIf Me.BodyFat < FE.S1 Then
            Return (FE.S1 + FE.S2) / 2
         Else
            Return Me.BodyFat
         End If
      Else
         If Me.BodyFat > FE.S3 Then
            Return FE.S3
         ElseIf Me.BodyFat < FE.S1 Then
            Return (FE.S1 + FE.S2) / 2
         Else
            Return Me.BodyFat
         End If
      End If
   End Function

   ''' <summary>
   ''' Frequency and intensity must be at least 4, but duration must equal exactly 4.
   ''' </summary>
   Public Function CalcAtlet() As Boolean
      If Me.ExerciseFrequency >= 4 And Me.ExerciseIntensity >= 4 And Me.ExerciseDuration = 4 Then
         Return True
      Else
         Return False
      End If
   End Function
   ''' <summary>
   ''' A nonzero ManuBMR overrides the fat-free-mass estimate.
   ''' </summary>
   Public Function CalcBMR() As Double ' Manu / Auto 
      If Me.ManuBMR <> 0 Then ' Manu
         Return Me.ManuBMR
      Else : Return Me.CalcBMRWithFat
      End If
   End Function
   ' With Fat
   '======================
   Public Function CalcBMRWithFat() As Double
      ' For example, FFM 60 gives 500 + 22 × 60 = 1820.
      Return 500 + 22 * Me.FFM
   End Function

   'No Fat
   '======================
   Public Function CalcBMRNoFat() As Double
      ' Product of the constant b, the user's Calc_BMR_E factor, weight to the power 0.425 and
      ' height to the power 0.725.
      Dim b As Double = 0.172416
      Dim p_2, p_3 As Double
      Dim User As clsUser = Me.GetUser
      p_2 = (Me.Weight) ^ 0.425
      p_3 = (Me.Height) ^ 0.725
      Dim p_1 As Double = User.Calc_BMR_E

      Return b * p_1 * p_2 * p_3
   End Function

   ''' <summary>
   ''' Creates and loads a new user on every call, so each property that calls this triggers a
   ''' database read.
   ''' </summary>
   Public Function GetUser() As clsUser
      Dim tmpUser As New clsUser(Me.DBConnect, Me.DBConnectStat)
      tmpUser.LoadByUserID(Me.UserID)
      Return tmpUser
   End Function
   ''' <summary>
   ''' The text row is selected by the body-fat and weight classifications below, both read from the
   ''' stat tables.
   ''' </summary>
   Public Function GetDynamicText() As clsDynamicText
      Dim tmpDynamicText As New clsDynamicText(Me.DBConnectStat)
      tmpDynamicText.LoadByBodyFatStatusWeightStatus(Me.GetDynamicTextBodyFat, Me.GetDynamicTextWeight)
      Return tmpDynamicText
   End Function

   ''' <summary>
   ''' With the DW example (−9.5) and WE − WI of −10, this gives −19 − 15 = −34.
   ''' </summary>
   Public ReadOnly Property WS As Double
      Get
         ' 2DW + 1.5 (WE-WI)
         Return (2 * DW + 1.5 * (Me.WE - Me.WI))
      End Get
   End Property

   ''' <summary>
   ''' The formula key stored with the dynamic text selects the expression. Both named cases divide
   ''' by 4 × (WE − WI), so they fail or give infinity when WE equals WI.
   ''' </summary>
   Public Function KSCalc(ForumlaText As String) As Double
      Select Case ForumlaText
         Case "02CINWS/4(WE-WI)"
            Return (0.2 * Me.CIntake * Me.WS) / (4 * (Me.WE - Me.WI))
         Case "KWS/4(WE-WI)"
            Return Me.K * Me.WS / (4 * (Me.WE - Me.WI))
         Case ""
         Case Else
            ' VB evaluates left to right, so (WE − WI) multiplies the quarter rather than dividing
            ' it.
            Return 0.2 * Me.CIntake * 1 / 4 * (Me.WE - Me.WI)
      End Select
   End Function

   ''' <summary>
   ''' With the DW example, this gives 2.5 × (−10) − 2 × (−9.5) = −6.
   ''' </summary>
   Public ReadOnly Property WD As Double
      Get
         Return (2.5 * (Me.WE - Me.WI)) - 2 * DW
      End Get
   End Property
   ''' <summary>
   ''' Same selection pattern as KSCalc, with WD in place of WS.
   ''' </summary>
   Public Function KDCalc(ForumlaText As String) As Double
      Select Case ForumlaText
         Case "02CINWD/4(WE-WI)"
            Return (0.2 * Me.CIntake * WD) / (4 * (Me.WE - Me.WI))
         Case "KWD/4(WE-WI)"
            Return Me.K * WD / (4 * (Me.WE - Me.WI))
         Case Else
            Return 0.2 * Me.CIntake * 1 / 4 * (Me.WE - Me.WI)
      End Select
   End Function

   ''' <summary>
   ''' Has no As clause, so it returns Object. Each named case is also evaluated left to right, so
   ''' 1100 / K * (WE − WI) means (1100 / K) × (WE − WI).
   ''' </summary>
   Public Function TCalc(ForumlaText As String)
      Select Case ForumlaText
         Case "1100/K(WE-W)"
            Return 1100 / Me.K * (Me.WE - Me.WI)
         Case "2200/KS(DW)"
            Return 2200 / Me.K * Me.DW
         Case "WE-WI"
            Return (Me.WE - Me.WI)
         Case Else
            Return 5500 / Me.CIntake * (Me.WE - Me.WI)
      End Select
   End Function

   ''' <summary>
   ''' Substitutes computed numbers into the template text in this order: Kd, then Ks, then T. Each
   ''' number is formatted with thousands grouping and no decimals, and a zero result formats as an
   ''' empty string.
   ''' </summary>
   Public Function GetDynamicTextDescription() As String
      Dim Description As String
      Dim tmpDynamicText As clsDynamicText = Me.GetDynamicText
      Description = tmpDynamicText.Description
      ' The Text compare method makes the match case-insensitive, so kd, KD and Kd are all
      ' replaced.
      Description = Replace(Description, "Kd", Format(Me.KDCalc(tmpDynamicText.KDCalc), "#,#"), 1, -1, CompareMethod.Text)
      Description = Replace(Description, "Ks", Format(Me.KSCalc(tmpDynamicText.KSCalc), "#,#"), 1, -1, CompareMethod.Text)
      ' Replaces every t or T anywhere in the remaining text, not only a standalone token.
      Description = Replace(Description, "T", Format(Me.T, "#,#"), 1, -1, CompareMethod.Text)
      Return Description
   End Function

   ''' <summary>
   ''' W2 to W3 inclusive is Perfect. Outside that range, the side decides the result.
   ''' </summary>
   Public Function GetDynamicTextWeight() As enmDynamicTextWeight
      Dim tmpIdleWeight As clsIdleWeight = Me.GetIdleWeight
      If Me.Weight >= tmpIdleWeight.W2 And Me.Weight <= tmpIdleWeight.W3 Then
         Return enmDynamicTextWeight.Perfect

      ElseIf Me.Weight < tmpIdleWeight.W2 Then
         Return enmDynamicTextWeight.BelowPerfect

      ElseIf Me.Weight > tmpIdleWeight.W3 Then
         Return enmDynamicTextWeight.AbovePerfect
      End If

   End Function

   ''' <summary>
   ''' Branch order matters: exactly S4 is caught by MidRange before AboveMidRange, and Perfect
   ''' covers S1 up to but excluding S3.
   ''' </summary>
   Public Function GetDynamicTextBodyFat() As enmDynamicTextBodyFat
      Dim tmpUser As clsUser = Me.GetUser
      Dim tmpBodyFatRecommend As clsBodyFatRecommend = tmpUser.GetBodyFatRecommend
      ' Anything under S1 counts as below the limit.
      If Me.BodyFat < tmpBodyFatRecommend.S1 Then
         Return enmDynamicTextBodyFat.BelowLowerLimit

      ElseIf Me.BodyFat >= tmpBodyFatRecommend.S3 And Me.BodyFat <= tmpBodyFatRecommend.S4 Then
         Return enmDynamicTextBodyFat.MidRange

      ElseIf Me.BodyFat >= tmpBodyFatRecommend.S4 Then
         Return enmDynamicTextBodyFat.AboveMidRange

      ElseIf Me.BodyFat >= tmpBodyFatRecommend.S1 And Me.BodyFat < tmpBodyFatRecommend.S3 Then
         Return enmDynamicTextBodyFat.Perfect

      End If
   End Function

   ''' <summary>
   ''' Looks up by height and the user's gender, then sets Frame so the WE read from this object
   ''' reflects BodyFrame.
   ''' </summary>
   Public Function GetIdleWeight() As clsIdleWeight
      Dim tmpIdleWeight As New clsIdleWeight(Me.DBConnectStat)
      tmpIdleWeight.LoadByHeightGender(Me.Height, Me.GetUser.Gender)
      ' Assigned after loading, so the frame applies to the loaded row.
      tmpIdleWeight.Frame = Me.BodyFrame
      Return tmpIdleWeight
   End Function

   ''' <summary>
   ''' Single precision. For example, BodyFat 25 gives 75.
   ''' </summary>
   Public ReadOnly Property LeanPercent As Single
      Get
         Return 100 - Me.BodyFat
      End Get
   End Property

   ''' <summary>
   ''' Divides by 100, so Height is taken in centimetres.
   ''' </summary>
   Public ReadOnly Property HeightM As Single
      Get
         Return Me.Height / 100
      End Get
   End Property

   ''' <summary>
   ''' Weight divided by the square of height in metres. For example, 80 at 180 gives 80 / 1.8 / 1.8
   ''' ≈ 24.69.
   ''' </summary>
   Public ReadOnly Property BMI As Single
      Get
         Return Me.Weight / Me.HeightM / Me.HeightM
      End Get
   End Property

   Public ReadOnly Property LeanWeight As Single
      Get
         Return (Me.Weight * Me.LeanPercent) / 100
      End Get
   End Property

   ''' <summary>
   ''' A pass-through to the base property. Because it shadows rather than overrides, a call through
   ''' a base-typed reference reaches the base member directly.
   ''' </summary>
   Public Shadows Property DailyActivity() As enmDailyActivity
      Get
         Return MyBase.DailyActivity
      End Get
      Set(ByVal value As enmDailyActivity)
         MyBase.DailyActivity = value
      End Set
   End Property

   Public Shadows Property MeasurementType() As enmMeasurementType
      Get
         Return MyBase.MeasurementType
      End Get
      Set(ByVal value As enmMeasurementType)
         MyBase.MeasurementType = value
      End Set
   End Property

   Public Shadows Property BodyFrame() As enmBodyFrame
      Get
         Return MyBase.BodyFrame
      End Get
      Set(ByVal value As enmBodyFrame)
         MyBase.BodyFrame = value
      End Set
   End Property

#End Region

End Class

''' <summary>
''' Collection counterpart that carries the stat connection so each created item can use the
''' reference tables.
''' </summary>
Public Class clsMeasurementCOL
   Inherits Dordania.Application.DB.Direct.clsMeasurementDBCOL
   ''' <summary>
   ''' Passed to every item made by GetNewObject.
   ''' </summary>
   Public DBConnectStat As clsDBConnect

#Region " Custom Code "

   Public Sub New(ByRef tmpDBConnectUser As clsDBConnect, tmpDBConnectStat As clsDBConnect)
      MyBase.New(tmpDBConnectUser)
      Me.DBConnectStat = tmpDBConnectStat
   End Sub

   ''' <summary>
   ''' Narrows the base item to clsMeasurement. An item of any other type would fail this
   ''' conversion.
   ''' </summary>
   Default Public Shadows Property Item(Index As Integer) As clsMeasurement
      Get
         Return MyBase.Item(Index)
      End Get
      Set(ByVal value As clsMeasurement)
         MyBase.Item(Index) = value
      End Set
   End Property

   ''' <summary>
   ''' Loads all measurements for the user, oldest first by AddDate.
   ''' </summary>
   Public Function LoadByUserIDOrderByAddDate(valUserID As Long) As Integer
      ' Return All Objects By Param
      Dim Sql As String
      Dim Param As New clsOLEDBParamCOL
      Sql = "Select * From tblMeasurements Where UserID = @UserID Order By AddDate"

      Param.Add("@UserID", OleDb.OleDbType.BigInt, valUserID, ParameterDirection.Input)
      Return Me.LoadBySQLQuery(Sql, Param)
   End Function
   ''' <summary>
   ''' Builds items as clsMeasurement with both connections, so the typed Item accessor and the
   ''' calculated properties work on them.
   ''' </summary>
   Public Overrides Function GetNewObject() As clsMeasurementDB
      Return New clsMeasurement(Me.DBConnect, Me.DBConnectStat)
   End Function


#End Region

End Class
