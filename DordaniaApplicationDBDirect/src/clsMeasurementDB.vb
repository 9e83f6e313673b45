' Maps one row of tblMeasurements onto fields and writes it back through the shared clsDBConnect.
' Each column has a value field and a Boolean flag. The property setters raise the flag, Reset
' clears both, and Insert and Update build their column lists only from raised flags.
' LoadByMeasurementID and LoadFirst go through LoadBySQLQuery, which reads the first result row
' and passes it to LoadByReader. Loading starts with Reset and fills the value fields directly, so
' a freshly loaded record has every flag cleared. A following Update therefore writes only the
' columns changed through properties after the load.
Imports System.Data.OleDb

''' <summary>
''' The fields are Protected and Insert is Overridable, so a derived class can read the values and
''' flags and replace the insert logic.
''' </summary>
Public Class clsMeasurementDB
	''' <summary>
	''' Every query, insert, update and delete in this class runs through this object. The
	''' collection class passes the same instance to each record it creates.
	''' </summary>
	Public DBConnect As clsDBConnect
	''' <summary>
	''' Captured from DBConnect.Conn when SetDBConnect runs. If DBConnect later replaces its
	''' connection, this field keeps the earlier object until SetDBConnect is called again.
	''' </summary>
	Private Conn As OleDbConnection

	'database fields
	Protected dtAddDate As Date
	Protected blnAddDate As Boolean
	Protected sngBodyFat As Single
	Protected blnBodyFat As Boolean
	Protected intBodyFrame As Integer
	Protected blnBodyFrame As Boolean
	Protected dblCaloriesLimit As Double
	Protected blnCaloriesLimit As Boolean
	Protected intDailyActivity As Integer
	Protected blnDailyActivity As Boolean
	Protected intExerciseDuration As Integer
	Protected blnExerciseDuration As Boolean
	Protected intExerciseFrequency As Integer
	Protected blnExerciseFrequency As Boolean
	Protected intExerciseIntensity As Integer
	Protected blnExerciseIntensity As Boolean
	Protected dblFilter1 As Double
	Protected blnFilter1 As Boolean
	Protected dblFilter2 As Double
	Protected blnFilter2 As Boolean
	Protected sngHeight As Single
	Protected blnHeight As Boolean
	Protected dblIRed1 As Double
	Protected blnIRed1 As Boolean
	Protected dblIRed2 As Double
	Protected blnIRed2 As Boolean
	''' <summary>
	''' The key is held as a Long and bound as BigInt. DeleteMe and the WHERE clause of Update use
	''' this value whether or not its flag is set.
	''' </summary>
	Protected intMeasurementID As Long
	Protected blnMeasurementID As Boolean
	Protected intMeasurementType As Integer
	Protected blnMeasurementType As Boolean
	Protected intScopeAbdomen As Long
	Protected blnScopeAbdomen As Boolean
	Protected dblScopeArmRested As Double
	Protected blnScopeArmRested As Boolean
	Protected dblScopeArmStrain As Double
	Protected blnScopeArmStrain As Boolean
	Protected dblScopeBasin As Double
	Protected blnScopeBasin As Boolean
	Protected dblScopeThighs As Double
	Protected blnScopeThighs As Boolean
	Protected intUserID As Long
	Protected blnUserID As Boolean
	Protected sngWeight As Single
	Protected blnWeight As Boolean

	''' <summary>
	''' Needs a clsDBConnect before any load or save, because every data method dereferences
	''' DBConnect.
	''' </summary>
	Sub New(ByRef tmpDBConnect As clsDBConnect)

		SetDBConnect(tmpDBConnect)

	End Sub
	   ''' <summary>
	   ''' Lets a record be moved to another connection object after construction; the stored values
	   ''' and flags are left as they are.
	   ''' </summary>
	   Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)

		DBConnect = tmpDBConnect

		Conn = DBConnect.Conn

	End Sub
	   ''' <summary>
	   ''' Assigning Nothing to a value type gives its default: 0 for the numeric fields and Date's
	   ''' minimum value for AddDate. Clearing the flags means a later Insert or Update sends none
	   ''' of these columns until properties are set again.
	   ''' </summary>
	   Sub Reset()

		dtAddDate = Nothing
		blnAddDate = False
		sngBodyFat = Nothing
		blnBodyFat = False
		intBodyFrame = Nothing
		blnBodyFrame = False
		dblCaloriesLimit = Nothing
		blnCaloriesLimit = False
		intDailyActivity = Nothing
		blnDailyActivity = False
		intExerciseDuration = Nothing
		blnExerciseDuration = False
		intExerciseFrequency = Nothing
		blnExerciseFrequency = False
		intExerciseIntensity = Nothing
		blnExerciseIntensity = False
		dblFilter1 = Nothing
		blnFilter1 = False
		dblFilter2 = Nothing
		blnFilter2 = False
		sngHeight = Nothing
		blnHeight = False
		dblIRed1 = Nothing
		blnIRed1 = False
		dblIRed2 = Nothing
		blnIRed2 = False
		intMeasurementID = Nothing
		blnMeasurementID = False
		intMeasurementType = Nothing
		blnMeasurementType = False
		intScopeAbdomen = Nothing
		blnScopeAbdomen = False
		dblScopeArmRested = Nothing
		blnScopeArmRested = False
		dblScopeArmStrain = Nothing
		blnScopeArmStrain = False
		dblScopeBasin = Nothing
		blnScopeBasin = False
		dblScopeThighs = Nothing
		blnScopeThighs = False
		intUserID = Nothing
		blnUserID = False
		sngWeight = Nothing
		blnWeight = False

	End Sub
	''' <summary>
	''' Returns True and fills the fields when a row with this key exists. Otherwise it returns
	''' False and leaves every field at its Reset default; for example, an absent ID 42 gives False
	''' and MeasurementID reads 0.
	''' </summary>
	Public Function LoadByMeasurementID(ByVal valMeasurementID As Long) As Boolean

		Dim strSQL As String

		Dim LoadObjOLEDBParams As New clsOLEDBParamCOL

		strSQL = "Select Top 1 * From tblMeasurements Where MeasurementID = @MeasurementID"
		' BigInt matches the Long key, and the parameter name matches the placeholder in the query
		' text above.
		LoadObjOLEDBParams.Add("@MeasurementID", OleDbType.BigInt, valMeasurementID, ParameterDirection.Input)

		Return LoadBySQLQuery(strSQL, LoadObjOLEDBParams)

	End Function
	Public Function LoadFirst() As Boolean

		' With no ORDER BY, the row returned is whichever one the database yields first, so the
		' result is not guaranteed to be the same across calls.
		Dim strSQL As String = "Select Top 1 * From tblMeasurements"
		Return LoadBySQLQuery(strSQL)

	End Function
''' <summary>
''' Deletes the row whose key equals intMeasurementID as currently held. After a failed load that
''' value is 0, so the statement targets MeasurementID = 0. The object's fields are not cleared
''' afterwards.
''' </summary>
Public Sub DeleteMe()

		Dim strSQL As String

		Dim strCriteria As String = String.Empty
		Dim DeleteOLEDBParams As New clsOLEDBParamCOL

	DeleteOLEDBParams.Add("@PrimaryKey_MeasurementID", OleDbType.BigInt, intMeasurementID, ParameterDirection.Input)

	strSQL = "Delete From tblMeasurements Where MeasurementID = @PrimaryKey_MeasurementID"

		' Any count of affected rows is not read here, so a delete that matches nothing looks the
		' same to the caller as one that removes a row.
		DBConnect.ExecuteNonQuery(strSQL, DeleteOLEDBParams)

End Sub
''' <summary>
''' Precondition: the reader is already positioned on a row, meaning Read returned True. This method
''' neither advances nor closes the reader, so the collection class can call it once per row inside
''' its own Read loop.
''' </summary>
Public Sub LoadByReader(ByRef objReader As OleDbDataReader)

		' Reset runs first so that any column skipped below keeps its default and so that every
		' flag is False. The loaded record therefore counts as unchanged for Update.
		Reset()
		With objReader

			' A value is copied only when CheckValueIntact returns True for that column. Otherwise
			' the field keeps the default set by Reset. The same test guards every column below.
			If DBConnect.CheckValueIntact(objReader, "AddDate", False) = True Then
				' Item returns an Object that is converted implicitly to the field's type; a
				' column holding an incompatible type raises an exception at this point.
				dtAddDate = .Item("AddDate")
			End If
			If DBConnect.CheckValueIntact(objReader, "BodyFat", False) = True Then
				sngBodyFat = .Item("BodyFat")
			End If
			If DBConnect.CheckValueIntact(objReader, "BodyFrame", False) = True Then
				intBodyFrame = .Item("BodyFrame")
			End If
			If DBConnect.CheckValueIntact(objReader, "CaloriesLimit", False) = True Then
				dblCaloriesLimit = .Item("CaloriesLimit")
			End If
			If DBConnect.CheckValueIntact(objReader, "DailyActivity", False) = True Then
				intDailyActivity = .Item("DailyActivity")
			End If
			If DBConnect.CheckValueIntact(objReader, "ExerciseDuration", False) = True Then
				intExerciseDuration = .Item("ExerciseDuration")
			End If
			If DBConnect.CheckValueIntact(objReader, "ExerciseFrequency", False) = True Then
				intExerciseFrequency = .Item("ExerciseFrequency")
			End If
			If DBConnect.CheckValueIntact(objReader, "ExerciseIntensity", False) = True Then
				intExerciseIntensity = .Item("ExerciseIntensity")
			End If
			If DBConnect.CheckValueIntact(objReader, "Filter1", False) = True Then
				dblFilter1 = .Item("Filter1")
			End If
			If DBConnect.CheckValueIntact(objReader, "Filter2", False) = True Then
				dblFilter2 = .Item("Filter2")
			End If
			If DBConnect.CheckValueIntact(objReader, "Height", False) = True Then
				sngHeight = .Item("Height")
			End If
			If DBConnect.CheckValueIntact(objReader, "IRed1", False) = True Then
				dblIRed1 = .Item("IRed1")
			End If
			If DBConnect.CheckValueIntact(objReader, "IRed2", False) = True Then
				dblIRed2 = .Item("IRed2")
			End If
			' The key is loaded like any other column, and DeleteMe and Update rely on it
			' afterwards.
			If DBConnect.CheckValueIntact(objReader, "MeasurementID", False) = True Then
				intMeasurementID = .Item("MeasurementID")
			End If
			If DBConnect.CheckValueIntact(objReader, "MeasurementType", False) = True Then
				intMeasurementType = .Item("MeasurementType")
			End If
			If DBConnect.CheckValueIntact(objReader, "ScopeAbdomen", False) = True Then
				intScopeAbdomen = .Item("ScopeAbdomen")
			End If
			If DBConnect.CheckValueIntact(objReader, "ScopeArmRested", False) = True Then
				dblScopeArmRested = .Item("ScopeArmRested")
			End If
			If DBConnect.CheckValueIntact(objReader, "ScopeArmStrain", False) = True Then
				dblScopeArmStrain = .Item("ScopeArmStrain")
			End If
			If DBConnect.CheckValueIntact(objReader, "ScopeBasin", False) = True Then
				dblScopeBasin = .Item("ScopeBasin")
			End If
			If DBConnect.CheckValueIntact(objReader, "ScopeThighs", False) = True Then
				dblScopeThighs = .Item("ScopeThighs")
			End If
			If DBConnect.CheckValueIntact(objReader, "UserID", False) = True Then
				intUserID = .Item("UserID")
			End If
			If DBConnect.CheckValueIntact(objReader, "Weight", False) = True Then
				sngWeight = .Item("Weight")
			End If

		End With

	End Sub
	''' <summary>
	''' Consumes only the first row of whatever SQLQuery returns; further rows are ignored. Returns
	''' True when a row was loaded, and False after resetting the fields when the result was empty.
	''' </summary>
	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean

		Dim blnRowFound As Boolean = False

		Dim objReader As OleDbDataReader = DBConnect.SelectSQL(SQLQuery)
		If objReader.Read = True Then

			' LoadByReader resets and then fills, so no value from a previous load survives into
			' this one.
			LoadByReader(objReader)
			blnRowFound = True

		Else

			'no data to display, so reset the record class
			Reset()

			blnRowFound = False

		End If

		' The reader is closed in both branches, releasing it before the next command runs on the
		' shared connection.
		objReader.Close()

		Return blnRowFound

	End Function
   ''' <summary>
   ''' Same flow as the overload above, but the query is bound to the given parameter collection and
   ''' run as plain command text.
   ''' </summary>
   Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean

	Dim blnRowFound As Boolean = False

       Dim objReader As OleDbDataReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		If objReader.Read = True Then

           LoadByReader(objReader)
           blnRowFound = True

       Else

           'no data to display, so reset the record class
           Reset()

           blnRowFound = False

       End If

       objReader.Close()

       Return blnRowFound

   End Function
	''' <summary>
	''' Builds an INSERT containing only the columns whose flags are set, in the fixed order of the
	''' blocks below. Each column gets one name, one placeholder and one parameter, added in that
	''' same order. Columns never set through a property are left out of the statement rather than
	''' sent as zero.
	''' </summary>
	Public Overridable Sub Insert()

		Dim strSQL As String

		Dim strListFields As String = String.Empty
		Dim strListValues As String
		Dim InsertOLEDBParams As New clsOLEDBParamCOL

	' strListFields.Length decides whether a separator is needed in both lists, which keeps the
	' field list and the value list the same length and in step.
	If blnAddDate = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "AddDate"
		strListValues = strListValues & "@AddDate"
		InsertOLEDBParams.Add("@AddDate", OleDbType.Date, dtAddDate, ParameterDirection.Input)
	End If
	If blnBodyFat = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "BodyFat"
		strListValues = strListValues & "@BodyFat"
		InsertOLEDBParams.Add("@BodyFat", OleDbType.[Single], sngBodyFat, ParameterDirection.Input)
	End If
	If blnBodyFrame = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "BodyFrame"
		strListValues = strListValues & "@BodyFrame"
		InsertOLEDBParams.Add("@BodyFrame", OleDbType.Integer, intBodyFrame, ParameterDirection.Input)
	End If
	If blnCaloriesLimit = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "CaloriesLimit"
		strListValues = strListValues & "@CaloriesLimit"
		InsertOLEDBParams.Add("@CaloriesLimit", OleDbType.Double, dblCaloriesLimit, ParameterDirection.Input)
	End If
	If blnDailyActivity = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "DailyActivity"
		strListValues = strListValues & "@DailyActivity"
		InsertOLEDBParams.Add("@DailyActivity", OleDbType.Integer, intDailyActivity, ParameterDirection.Input)
	End If
	If blnExerciseDuration = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "ExerciseDuration"
		strListValues = strListValues & "@ExerciseDuration"
		InsertOLEDBParams.Add("@ExerciseDuration", OleDbType.Integer, intExerciseDuration, ParameterDirection.Input)
	End If
	If blnExerciseFrequency = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "ExerciseFrequency"
		strListValues = strListValues & "@ExerciseFrequency"
		InsertOLEDBParams.Add("@ExerciseFrequency", OleDbType.Integer, intExerciseFrequency, ParameterDirection.Input)
	End If
	If blnExerciseIntensity = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "ExerciseIntensity"
		strListValues = strListValues & "@ExerciseIntensity"
		InsertOLEDBParams.Add("@ExerciseIntensity", OleDbType.Integer, intExerciseIntensity, ParameterDirection.Input)
	End If
	If blnFilter1 = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "Filter1"
		strListValues = strListValues & "@Filter1"
		InsertOLEDBParams.Add("@Filter1", OleDbType.Double, dblFilter1, ParameterDirection.Input)
	End If
	If blnFilter2 = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "Filter2"
		strListValues = strListValues & "@Filter2"
		InsertOLEDBParams.Add("@Filter2", OleDbType.Double, dblFilter2, ParameterDirection.Input)
	End If
	If blnHeight = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "Height"
		strListValues = strListValues & "@Height"
		InsertOLEDBParams.Add("@Height", OleDbType.[Single], sngHeight, ParameterDirection.Input)
	End If
	If blnIRed1 = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "IRed1"
		strListValues = strListValues & "@IRed1"
		InsertOLEDBParams.Add("@IRed1", OleDbType.Double, dblIRed1, ParameterDirection.Input)
	End If
	If blnIRed2 = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "IRed2"
		strListValues = strListValues & "@IRed2"
		InsertOLEDBParams.Add("@IRed2", OleDbType.Double, dblIRed2, ParameterDirection.Input)
	End If
	' MeasurementID is sent only if it was assigned through its property; otherwise the column is
	' left out of the statement.
	If blnMeasurementID = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "MeasurementID"
		strListValues = strListValues & "@MeasurementID"
		InsertOLEDBParams.Add("@MeasurementID", OleDbType.BigInt, intMeasurementID, ParameterDirection.Input)
	End If
	If blnMeasurementType = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "MeasurementType"
		strListValues = strListValues & "@MeasurementType"
		InsertOLEDBParams.Add("@MeasurementType", OleDbType.Integer, intMeasurementType, ParameterDirection.Input)
	End If
	If blnScopeAbdomen = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "ScopeAbdomen"
		strListValues = strListValues & "@ScopeAbdomen"
		InsertOLEDBParams.Add("@ScopeAbdomen", OleDbType.BigInt, intScopeAbdomen, ParameterDirection.Input)
	End If
	If blnScopeArmRested = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "ScopeArmRested"
		strListValues = strListValues & "@ScopeArmRested"
		InsertOLEDBParams.Add("@ScopeArmRested", OleDbType.Double, dblScopeArmRested, ParameterDirection.Input)
	End If
	If blnScopeArmStrain = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "ScopeArmStrain"
		strListValues = strListValues & "@ScopeArmStrain"
		InsertOLEDBParams.Add("@ScopeArmStrain", OleDbType.Double, dblScopeArmStrain, ParameterDirection.Input)
	End If
	If blnScopeBasin = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "ScopeBasin"
		strListValues = strListValues & "@ScopeBasin"
		InsertOLEDBParams.Add("@ScopeBasin", OleDbType.Double, dblScopeBasin, ParameterDirection.Input)
	End If
	If blnScopeThighs = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "ScopeThighs"
		strListValues = strListValues & "@ScopeThighs"
		InsertOLEDBParams.Add("@ScopeThighs", OleDbType.Double, dblScopeThighs, ParameterDirection.Input)
	End If
	If blnUserID = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "UserID"
		strListValues = strListValues & "@UserID"
		InsertOLEDBParams.Add("@UserID", OleDbType.BigInt, intUserID, ParameterDirection.Input)
	End If
	If blnWeight = True Then
		If strListFields.Length > 0 Then
			strListFields = strListFields & " , "
			strListValues = strListValues & " , "
		End If
		strListFields = strListFields & "Weight"
		strListValues = strListValues & "@Weight"
		InsertOLEDBParams.Add("@Weight", OleDbType.[Single], sngWeight, ParameterDirection.Input)
	End If

	' Example: with only UserID and Weight set, this builds INSERT INTO tblMeasurements (UserID ,
	' Weight) Values (@UserID , @Weight), each part on its own line, and the parameters are
	' @UserID then @Weight.
	strSQL = "INSERT INTO tblMeasurements" & vbNewLine & "(" & strListFields & ")" & vbNewLine & "Values" & vbNewLine & "(" & strListValues & ")"

		' The flags are not cleared after the insert, so calling Update next would send the same
		' columns again.
		DBConnect.ExecuteNonQuery(strSQL, InsertOLEDBParams)

End Sub
''' <summary>
''' Builds a SET list from the flagged columns only, then matches the row by intMeasurementID.
''' Parameters are added in the same order as their placeholders appear, with the key last.
''' </summary>
Public Sub Update()

		Dim strSQL As String

		Dim strListFields As String = String.Empty
		Dim UpdateOLEDBParams As New clsOLEDBParamCOL

	If blnAddDate = True Then
		' The separator goes in only after the first item, so one flagged column gives BodyFat =
		' @BodyFat with no leading comma.
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "AddDate = @AddDate"
		UpdateOLEDBParams.Add("@AddDate", OleDbType.Date, dtAddDate, ParameterDirection.Input)
	End If
	If blnBodyFat = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "BodyFat = @BodyFat"
		UpdateOLEDBParams.Add("@BodyFat", OleDbType.[Single], sngBodyFat, ParameterDirection.Input)
	End If
	If blnBodyFrame = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "BodyFrame = @BodyFrame"
		UpdateOLEDBParams.Add("@BodyFrame", OleDbType.Integer, intBodyFrame, ParameterDirection.Input)
	End If
	If blnCaloriesLimit = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "CaloriesLimit = @CaloriesLimit"
		UpdateOLEDBParams.Add("@CaloriesLimit", OleDbType.Double, dblCaloriesLimit, ParameterDirection.Input)
	End If
	If blnDailyActivity = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "DailyActivity = @DailyActivity"
		UpdateOLEDBParams.Add("@DailyActivity", OleDbType.Integer, intDailyActivity, ParameterDirection.Input)
	End If
	If blnExerciseDuration = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "ExerciseDuration = @ExerciseDuration"
		UpdateOLEDBParams.Add("@ExerciseDuration", OleDbType.Integer, intExerciseDuration, ParameterDirection.Input)
	End If
	If blnExerciseFrequency = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "ExerciseFrequency = @ExerciseFrequency"
		UpdateOLEDBParams.Add("@ExerciseFrequency", OleDbType.Integer, intExerciseFrequency, ParameterDirection.Input)
	End If
	If blnExerciseIntensity = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "ExerciseIntensity = @ExerciseIntensity"
		UpdateOLEDBParams.Add("@ExerciseIntensity", OleDbType.Integer, intExerciseIntensity, ParameterDirection.Input)
	End If
	If blnFilter1 = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "Filter1 = @Filter1"
		UpdateOLEDBParams.Add("@Filter1", OleDbType.Double, dblFilter1, ParameterDirection.Input)
	End If
	If blnFilter2 = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "Filter2 = @Filter2"
		UpdateOLEDBParams.Add("@Filter2", OleDbType.Double, dblFilter2, ParameterDirection.Input)
	End If
	If blnHeight = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "Height = @Height"
		UpdateOLEDBParams.Add("@Height", OleDbType.[Single], sngHeight, ParameterDirection.Input)
	End If
	If blnIRed1 = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "IRed1 = @IRed1"
		UpdateOLEDBParams.Add("@IRed1", OleDbType.Double, dblIRed1, ParameterDirection.Input)
	End If
	If blnIRed2 = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "IRed2 = @IRed2"
		UpdateOLEDBParams.Add("@IRed2", OleDbType.Double, dblIRed2, ParameterDirection.Input)
	End If
	' Both this SET item and the WHERE clause read intMeasurementID, so the row matched is the one
	' whose key equals the current value.
	If blnMeasurementID = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "MeasurementID = @MeasurementID"
		UpdateOLEDBParams.Add("@MeasurementID", OleDbType.BigInt, intMeasurementID, ParameterDirection.Input)
	End If
	If blnMeasurementType = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "MeasurementType = @MeasurementType"
		UpdateOLEDBParams.Add("@MeasurementType", OleDbType.Integer, intMeasurementType, ParameterDirection.Input)
	End If
	If blnScopeAbdomen = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "ScopeAbdomen = @ScopeAbdomen"
		UpdateOLEDBParams.Add("@ScopeAbdomen", OleDbType.BigInt, intScopeAbdomen, ParameterDirection.Input)
	End If
	If blnScopeArmRested = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "ScopeArmRested = @ScopeArmRested"
		UpdateOLEDBParams.Add("@ScopeArmRested", OleDbType.Double, dblScopeArmRested, ParameterDirection.Input)
	End If
	If blnScopeArmStrain = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "ScopeArmStrain = @ScopeArmStrain"
		UpdateOLEDBParams.Add("@ScopeArmStrain", OleDbType.Double, dblScopeArmStrain, ParameterDirection.Input)
	End If
	If blnScopeBasin = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "ScopeBasin = @ScopeBasin"
		UpdateOLEDBParams.Add("@ScopeBasin", OleDbType.Double, dblScopeBasin, ParameterDirection.Input)
	End If
	If blnScopeThighs = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "ScopeThighs = @ScopeThighs"
		UpdateOLEDBParams.Add("@ScopeThighs", OleDbType.Double, dblScopeThighs, ParameterDirection.Input)
	End If
	If blnUserID = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "UserID = @UserID"
		UpdateOLEDBParams.Add("@UserID", OleDbType.BigInt, intUserID, ParameterDirection.Input)
	End If
	If blnWeight = True Then
		If strListFields.Length > 0 Then strListFields = strListFields & " , "
		strListFields = strListFields & "Weight = @Weight"
		UpdateOLEDBParams.Add("@Weight", OleDbType.[Single], sngWeight, ParameterDirection.Input)
	End If

	' Added after every SET parameter because its placeholder comes last in the statement. It is
	' added even when the method exits on the next line.
	UpdateOLEDBParams.Add("@PrimaryKey_MeasurementID", OleDbType.BigInt, intMeasurementID, ParameterDirection.Input)
	' With no flags set there is nothing to write, so no command is run. For example, a record
	' that was only loaded and never changed leaves the database untouched.
	If strListFields.Length = 0 Then Exit Sub
	' Example: with only BodyFat set, this gives Update tblMeasurements Set BodyFat = @BodyFat
	' Where MeasurementID = @PrimaryKey_MeasurementID, with the two parameters in that order.
	strSQL = "Update tblMeasurements Set " & strListFields & " Where MeasurementID = @PrimaryKey_MeasurementID"

		DBConnect.ExecuteNonQuery(strSQL, UpdateOLEDBParams)

End Sub
''' <summary>
''' Every property follows this pattern: the getter returns the stored field, which is the Reset
''' default if nothing was loaded, and the setter also raises the flag. Assigning the value a field
''' already holds still marks that column for Insert and Update.
''' </summary>
Public Property AddDate() As Date
	Get
		Return dtAddDate
	End Get
	Set(ByVal Value As Date)
			dtAddDate = Value
			blnAddDate = True
		End Set
End Property
Public Property BodyFat() As Single
	Get
		Return sngBodyFat
	End Get
	Set(ByVal Value As Single)
			sngBodyFat = Value
			blnBodyFat = True
		End Set
End Property
Public Property BodyFrame() As Integer
	Get
		Return intBodyFrame
	End Get
	Set(ByVal Value As Integer)
			intBodyFrame = Value
			blnBodyFrame = True
		End Set
End Property
Public Property CaloriesLimit() As Double
	Get
		Return dblCaloriesLimit
	End Get
	Set(ByVal Value As Double)
			dblCaloriesLimit = Value
			blnCaloriesLimit = True
		End Set
End Property
Public Property DailyActivity() As Integer
	Get
		Return intDailyActivity
	End Get
	Set(ByVal Value As Integer)
			intDailyActivity = Value
			blnDailyActivity = True
		End Set
End Property
Public Property ExerciseDuration() As Integer
	Get
		Return intExerciseDuration
	End Get
	Set(ByVal Value As Integer)
			intExerciseDuration = Value
			blnExerciseDuration = True
		End Set
End Property
Public Property ExerciseFrequency() As Integer
	Get
		Return intExerciseFrequency
	End Get
	Set(ByVal Value As Integer)
			intExerciseFrequency = Value
			blnExerciseFrequency = True
		End Set
End Property
Public Property ExerciseIntensity() As Integer
	Get
		Return intExerciseIntensity
	End Get
	Set(ByVal Value As Integer)
			intExerciseIntensity = Value
			blnExerciseIntensity = True
		End Set
End Property
Public Property Filter1() As Double
	Get
		Return dblFilter1
	End Get
	Set(ByVal Value As Double)
			dblFilter1 = Value
			blnFilter1 = True
		End Set
End Property
Public Property Filter2() As Double
	Get
		Return dblFilter2
	End Get
	Set(ByVal Value As Double)
			dblFilter2 = Value
			blnFilter2 = True
		End Set
End Property
Public Property Height() As Single
	Get
		Return sngHeight
	End Get
	Set(ByVal Value As Single)
			sngHeight = Value
			blnHeight = True
		End Set
End Property
Public Property IRed1() As Double
	Get
		Return dblIRed1
	End Get
	Set(ByVal Value As Double)
			dblIRed1 = Value
			blnIRed1 = True
		End Set
End Property
Public Property IRed2() As Double
	Get
		Return dblIRed2
	End Get
	Set(ByVal Value As Double)
			dblIRed2 = Value
			blnIRed2 = True
		End Set
End Property
''' <summary>
''' Setting this marks MeasurementID for both the INSERT column list and the UPDATE SET list, and
''' the same value also drives the WHERE clause of Update and DeleteMe.
''' </summary>
Public Property MeasurementID() As Long
	Get
		Return intMeasurementID
	End Get
	Set(ByVal Value As Long)
			intMeasurementID = Value
			blnMeasurementID = True
		End Set
End Property
Public Property MeasurementType() As Integer
	Get
		Return intMeasurementType
	End Get
	Set(ByVal Value As Integer)
			intMeasurementType = Value
			blnMeasurementType = True
		End Set
End Property
Public Property ScopeAbdomen() As Long
	Get
		Return intScopeAbdomen
	End Get
	Set(ByVal Value As Long)
			intScopeAbdomen = Value
			blnScopeAbdomen = True
		End Set
End Property
Public Property ScopeArmRested() As Double
	Get
		Return dblScopeArmRested
	End Get
	Set(ByVal Value As Double)
			dblScopeArmRested = Value
			blnScopeArmRested = True
		End Set
End Property
Public Property ScopeArmStrain() As Double
	Get
		Return dblScopeArmStrain
	End Get
	Set(ByVal Value As Double)
			dblScopeArmStrain = Value
			blnScopeArmStrain = True
		End Set
End Property
Public Property ScopeBasin() As Double
	Get
		Return dblScopeBasin
	End Get
	Set(ByVal Value As Double)
			dblScopeBasin = Value
			blnScopeBasin = True
		End Set
End Property
Public Property ScopeThighs() As Double
	Get
		Return dblScopeThighs
	End Get
	Set(ByVal Value As Double)
			dblScopeThighs = Value
			blnScopeThighs = True
		End Set
End Property
Public Property UserID() As Long
	Get
		Return intUserID
	End Get
	Set(ByVal Value As Long)
			intUserID = Value
			blnUserID = True
		End Set
End Property
''' <summary>
''' Like every setter above, assigning Weight, even to 0, makes the next Insert or Update send the
''' column.
''' </summary>
Public Property Weight() As Single
	Get
		Return sngWeight
	End Get
	Set(ByVal Value As Single)
		sngWeight = Value
		blnWeight = True
	End Set
End Property
End Class
