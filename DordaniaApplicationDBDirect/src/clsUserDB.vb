' Keeps one row of the tblUsers table in memory and moves it to and from the database through a
' shared clsDBConnect. Each column has a Protected value field and a paired bln flag. Property
' setters raise the flag, Reset lowers every flag, and loading writes the value fields directly,
' so a freshly loaded row has no flags raised. Insert and Update build their SQL and OLE DB
' parameter list from flagged columns alone, so within this class only values assigned through
' properties since the last load or Reset are written. The loaders read at most one row through
' LoadBySQLQuery, which hands the positioned reader to LoadByReader and then closes it.
Imports System.Data.OleDb

''' <summary>
''' The only constructor takes a clsDBConnect, so an instance always starts with a connection
''' object. One workable order of calls is LoadByUserID, then set the properties to change, then
''' Update. Another is to set properties on a fresh object and call Insert.
''' </summary>
Public Class clsUserDB
	''' <summary>
	''' Every query, command and value check in this class goes through this object, so it must be
	''' set before any load, insert, update or delete.
	''' </summary>
	Public DBConnect As clsDBConnect
	''' <summary>
	''' Refreshed only by SetDBConnect, from whatever DBConnect.Conn holds at that moment.
	''' </summary>
	Private Conn As OleDbConnection

	''' <summary>
	''' Routes through SetDBConnect so both fields are filled the same way. It does not call Reset,
	''' so string fields start as Nothing rather than String.Empty until a load or Reset runs.
	''' </summary>
	Sub New(ByRef tmpDBConnect As clsDBConnect)
		Call SetDBConnect(tmpDBConnect)
	End Sub

	''' <summary>
	''' Replaces the connection object used by later calls; values and flags already held are left
	''' untouched.
	''' </summary>
	Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
		DBConnect = tmpDBConnect
		' Reads a member of tmpDBConnect, so this throws if it is Nothing.
		Conn = DBConnect.Conn

	End Sub

	''' <summary>
	''' Returns every column to its default and lowers every bln flag, so a later Update or Insert
	''' writes nothing until properties are set again. LoadByReader relies on this to drop values
	''' left from an earlier row when a column fails its check. The loaders also call it when no row
	''' is found.
	''' </summary>
	Sub Reset()
		dtAddDate = Date.MinValue
		' Assigning Nothing to a Boolean gives False, and to the numeric fields below it gives 0.
		blnAddDate = Nothing
		dtBirthDate = Date.MinValue
		blnBirthDate = Nothing
		intBodyFrame = Nothing
		blnBodyFrame = Nothing
		intDailyActivity = Nothing
		blnDailyActivity = Nothing
		intExercise = Nothing
		blnExercise = Nothing
		intExerciseDuration = Nothing
		blnExerciseDuration = Nothing
		intExerciseFrequency = Nothing
		blnExerciseFrequency = Nothing
		intExerciseIntensity = Nothing
		blnExerciseIntensity = Nothing
		' Strings are cleared to String.Empty rather than Nothing, so after a Reset the text
		' properties return an empty string.
		strFirstName = String.Empty
		blnFirstName = Nothing
		bytGender = Nothing
		blnGender = Nothing
		strGroupName = String.Empty
		blnGroupName = Nothing
		sngHeight = Nothing
		blnHeight = Nothing
		strIDNumber = String.Empty
		blnIDNumber = Nothing
		strLastName = String.Empty
		blnLastName = Nothing
		intMeasurementType = Nothing
		blnMeasurementType = Nothing
		strMiddleName = String.Empty
		blnMiddleName = Nothing
		intStatus = Nothing
		blnStatus = Nothing
		intUserID = Nothing
		blnUserID = Nothing
		sngWeight = Nothing
		blnWeight = Nothing
		strPNumber = String.Empty
		blnPNumber = Nothing
		strPRank = String.Empty
		blnPRank = Nothing
		strPAgaf = String.Empty
		blnPAgaf = Nothing
		strPMador = String.Empty
		blnPMador = Nothing
		strPUnit = String.Empty
		blnPUnit = Nothing
		strPJob = String.Empty
		blnPJob = Nothing
		strPClinic = String.Empty
		blnPClinic = Nothing
		' bolPMashlim and bolPKranot become False, the same as their flags.
		bolPMashlim = Nothing
		blnPMashlim = Nothing
		bolPKranot = Nothing
		blnPKranot = Nothing
	End Sub

	''' <summary>
	''' Loads the row whose UserID equals valUserID and returns True. With no match it returns False
	''' and the object is Reset, so all values and flags are cleared. For example, LoadByUserID(42)
	''' with no row 42 leaves UserID at 0.
	''' </summary>
	Function LoadByUserID(valUserID As Long) As Boolean
		Dim tmpOLEDBParam As New clsOLEDBParamCOL
		Dim strUserQuery = "Select Top 1 * From tblUsers Where UserID = @UserID"
		' Bound as BigInt to match the Long key; DeleteMe and Update bind @PrimaryKey_UserID with
		' the same type.
		tmpOLEDBParam.Add("@UserID", OleDbType.BigInt, valUserID, ParameterDirection.Input)
		Return LoadBySQLQuery(strUserQuery, tmpOLEDBParam)
	End Function


	' This function get the first record in the table.
	Public Function LoadFirst() As Boolean
		' Without an ORDER BY, the database decides which row Top 1 returns, so callers get some
		' row rather than one guaranteed first by key.
		Dim strUserQuery = "Select Top 1 * From tblUsers"
		Return LoadBySQLQuery(strUserQuery)

	End Function

	''' <summary>
	''' Deletes the row whose UserID matches the in-memory intUserID, whether that value came from a
	''' load or from the UserID property. The local fields are not changed or Reset, so the object
	''' still holds the deleted row's values afterwards. On a fresh or Reset object the key is 0.
	''' </summary>
	Sub DeleteMe()
		Dim tmpOLEDBParam As New clsOLEDBParamCOL
		Dim strQuery As String = String.Empty
		tmpOLEDBParam.Add("@PrimaryKey_UserID", OleDbType.BigInt, intUserID, ParameterDirection.Input)
		strQuery = "Delete From tblUsers Where UserID = @PrimaryKey_UserID"
		Call DBConnect.ExecuteNonQuery(strQuery, tmpOLEDBParam)
	End Sub

	''' <summary>
	''' Copies the current row of an already positioned reader into the value fields. It never calls
	''' Read, so the caller must have called Read and got True first, and it does not close the
	''' reader. Values go to the fields, not through the properties, so after Reset every bln flag
	''' stays False. A following Update therefore writes nothing until a property is set.
	''' </summary>
	Sub LoadByReader(ByRef objReader As OleDbDataReader)
		Dim objDataReader As OleDbDataReader
		' Clearing first means a column that fails its check keeps its default rather than a value
		' from a previously loaded row.
		Reset()
		' Only a second reference to the same reader; reading through either one advances nothing,
		' since no Read call is made here.
		objDataReader = objReader
		' Check that received values are not corrupted or mismached.

		If DBConnect.CheckValueIntact(objReader, "AddDate", False) Then dtAddDate = objDataReader("AddDate")
		' Each column is copied only when DBConnect.CheckValueIntact accepts it for this reader.
		' The reader value is an Object and is converted implicitly to the field's type on
		' assignment, so an unconvertible value would throw here.
		If DBConnect.CheckValueIntact(objReader, "BirthDate", False) Then dtBirthDate = objDataReader("BirthDate")
		If DBConnect.CheckValueIntact(objReader, "BodyFrame", False) Then intBodyFrame = objDataReader("BodyFrame")
		If DBConnect.CheckValueIntact(objReader, "DailyActivity", False) Then intDailyActivity = objDataReader("DailyActivity")
		If DBConnect.CheckValueIntact(objReader, "Exercise", False) Then intExercise = objDataReader("Exercise")
		If DBConnect.CheckValueIntact(objReader, "ExerciseDuration", False) Then intExerciseDuration = objDataReader("ExerciseDuration")
		If DBConnect.CheckValueIntact(objReader, "ExerciseFrequency", False) Then intExerciseFrequency = objDataReader("ExerciseFrequency")
		If DBConnect.CheckValueIntact(objReader, "ExerciseIntensity", False) Then intExerciseIntensity = objDataReader("ExerciseIntensity")
		If DBConnect.CheckValueIntact(objReader, "FirstName", False) Then strFirstName = objDataReader("FirstName")
		If DBConnect.CheckValueIntact(objReader, "Gender", False) Then bytGender = objDataReader("Gender")
		If DBConnect.CheckValueIntact(objReader, "GroupName", False) Then strGroupName = objDataReader("GroupName")
		If DBConnect.CheckValueIntact(objReader, "Height", False) Then sngHeight = objDataReader("Height")
		If DBConnect.CheckValueIntact(objReader, "IDNumber", False) Then strIDNumber = objDataReader("IDNumber")
		If DBConnect.CheckValueIntact(objReader, "LastName", False) Then strLastName = objDataReader("LastName")
		If DBConnect.CheckValueIntact(objReader, "MeasurementType", False) Then intMeasurementType = objDataReader("MeasurementType")
		If DBConnect.CheckValueIntact(objReader, "MiddleName", False) Then strMiddleName = objDataReader("MiddleName")
		If DBConnect.CheckValueIntact(objReader, "Status", False) Then intStatus = objDataReader("Status")
		' UserID is loaded like any other column, and it becomes the key DeleteMe and Update later
		' use to find this row.
		If DBConnect.CheckValueIntact(objReader, "UserID", False) Then intUserID = objDataReader("UserID")
		If DBConnect.CheckValueIntact(objReader, "Weight", False) Then sngWeight = objDataReader("Weight")


		' A missing or rejected P column keeps the String.Empty that Reset gave it.
		If DBConnect.CheckValueIntact(objReader, "PNumber", False) Then strPNumber = objDataReader("PNumber")
		If DBConnect.CheckValueIntact(objReader, "PRank", False) Then strPRank = objDataReader("PRank")
		If DBConnect.CheckValueIntact(objReader, "PAgaf", False) Then strPAgaf = objDataReader("PAgaf")
		If DBConnect.CheckValueIntact(objReader, "PMador", False) Then strPMador = objDataReader("PMador")
		If DBConnect.CheckValueIntact(objReader, "PUnit", False) Then strPUnit = objDataReader("PUnit")
		If DBConnect.CheckValueIntact(objReader, "PJob", False) Then strPJob = objDataReader("PJob")
		If DBConnect.CheckValueIntact(objReader, "PClinic", False) Then strPClinic = objDataReader("PClinic")
		' A rejected Boolean column stays False from Reset, which cannot be told apart from a
		' stored False.
		If DBConnect.CheckValueIntact(objReader, "PMashlim", False) Then bolPMashlim = objDataReader("PMashlim")
		If DBConnect.CheckValueIntact(objReader, "PKranot", False) Then bolPKranot = objDataReader("PKranot")

		' Only drops this second reference; the reader itself stays open until LoadBySQLQuery
		' closes it.
		objDataReader = Nothing

	End Sub

	''' <summary>
	''' Runs a caller-supplied query with no parameters and loads its first row, returning True when
	''' a row existed. Any rows after the first are ignored. LoadFirst uses this overload.
	''' </summary>
	Public Function LoadBySQLQuery(SQLQuery As String) As Boolean
		Dim blnRecordExists As Boolean = False
		Dim objReader As OleDbDataReader

		' The SQL text is passed as given, so any values in it must already be part of the string.
		' The overload taking clsOLEDBParamCOL passes values as parameters instead.
		objReader = DBConnect.SelectSQL(SQLQuery)

		'- Load the next entry
		If objReader.Read() Then
			' Read has just positioned the reader on the first row, which is what LoadByReader
			' needs.
			Call LoadByReader(objReader)
			blnRecordExists = True
		Else
			' With no row, clearing stops the object from keeping what it held before, so a False
			' result always leaves default values and lowered flags.
			Call Reset()
		End If

		' Close the reader
		objReader.Close()

		' Return if the next entry exists.
		Return blnRecordExists

	End Function

	''' <summary>
	''' Does the same single-row load as the overload above, but values travel as OLE DB parameters
	''' in OLEDBParam; LoadByUserID uses this overload. The parameters must be added in the order
	''' their placeholders appear in SQLQuery, because OLE DB binds them by position.
	''' </summary>
	Public Function LoadBySQLQuery(SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean
		Dim blnRecordExists As Boolean = False
		Dim objReader As OleDbDataReader

		' CommandType.Text means SQLQuery is sent as a statement, not as a stored procedure name.
		objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)

		' The Finally closes the reader even if LoadByReader throws on a value conversion, so no
		' reader is left open after an exception.
		Try
			'- Load the next entry
			If objReader.Read() Then
				Call LoadByReader(objReader)
				blnRecordExists = True
			Else
				Call Reset()
			End If
		Finally
			' Close the reader
			objReader.Close()
		End Try

		' Return if the next entry exists.
		Return blnRecordExists

	End Function

	''' <summary>
	''' Builds an INSERT that names only the columns whose bln flag is raised and sends it through
	''' ExecuteNonQuery. Each block appends the column name to one list, its placeholder to another
	''' and its value to tmpOLEDBParam, all in the same order, so names, placeholders and parameters
	''' stay aligned. Unflagged columns are left out, so their values come from the table. It is
	''' Overridable, so a derived class may replace it.
	''' </summary>
	Public Overridable Sub Insert()
		Dim tmpOLEDBParam As New clsOLEDBParamCOL
		Dim strQueryColumnName As String = String.Empty
		' Starts as Nothing. Appending to Nothing with += yields just the appended text, so the
		' first placeholder needs no special case.
		Dim strQueryColumnValue As String
		Dim strQuery As String

		If blnAddDate Then
			' Only the name list is tested because both lists grow together. When the name list is
			' non-empty the value list is too, so the separator goes into both.
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "AddDate"
			strQueryColumnValue += "@AddDate"

			' The parameter is added right after its placeholder. This keeps parameter order equal
			' to placeholder order, which OLE DB needs because it binds by position.
			tmpOLEDBParam.Add("@AddDate", OleDbType.Date, dtAddDate, ParameterDirection.Input)
		End If
		If blnBirthDate Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "BirthDate"
			strQueryColumnValue += "@BirthDate"

			tmpOLEDBParam.Add("@BirthDate", OleDbType.Date, dtBirthDate, ParameterDirection.Input)
		End If
		If blnBodyFrame Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "BodyFrame"
			strQueryColumnValue += "@BodyFrame"

			tmpOLEDBParam.Add("@BodyFrame", OleDbType.Integer, intBodyFrame, ParameterDirection.Input)
		End If
		If blnDailyActivity Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "DailyActivity"
			strQueryColumnValue += "@DailyActivity"

			tmpOLEDBParam.Add("@DailyActivity", OleDbType.Integer, intDailyActivity, ParameterDirection.Input)
		End If
		If blnExercise Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "Exercise"
			strQueryColumnValue += "@Exercise"

			tmpOLEDBParam.Add("@Exercise", OleDbType.Integer, intExercise, ParameterDirection.Input)
		End If
		' No property in this class raises blnExerciseDuration, blnExerciseFrequency or
		' blnExerciseIntensity. These three blocks therefore add a column only when a derived
		' class sets the Protected flag itself.
		If blnExerciseDuration Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "ExerciseDuration"
			strQueryColumnValue += "@ExerciseDuration"

			tmpOLEDBParam.Add("@ExerciseDuration", OleDbType.BigInt, intExerciseDuration, ParameterDirection.Input)
		End If
		If blnExerciseFrequency Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "ExerciseFrequency"
			strQueryColumnValue += "@ExerciseFrequency"

			tmpOLEDBParam.Add("@ExerciseFrequency", OleDbType.Integer, intExerciseFrequency, ParameterDirection.Input)
		End If
		If blnExerciseIntensity Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "ExerciseIntensity"
			strQueryColumnValue += "@ExerciseIntensity"

			tmpOLEDBParam.Add("@ExerciseIntensity", OleDbType.BigInt, intExerciseIntensity, ParameterDirection.Input)
		End If
		If blnFirstName Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "FirstName"
			strQueryColumnValue += "@FirstName"

			tmpOLEDBParam.Add("@FirstName", OleDbType.VarWChar, strFirstName, ParameterDirection.Input)
		End If
		If blnGender Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "Gender"
			strQueryColumnValue += "@Gender"

			' Gender is held as a Byte and goes out as TinyInt.
			tmpOLEDBParam.Add("@Gender", OleDbType.TinyInt, bytGender, ParameterDirection.Input)
		End If
		If blnGroupName Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "GroupName"
			strQueryColumnValue += "@GroupName"

			tmpOLEDBParam.Add("@GroupName", OleDbType.VarWChar, strGroupName, ParameterDirection.Input)
		End If
		If blnHeight Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "Height"
			strQueryColumnValue += "@Height"

			tmpOLEDBParam.Add("@Height", OleDbType.Single, sngHeight, ParameterDirection.Input)
		End If
		If blnIDNumber Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "IDNumber"
			strQueryColumnValue += "@IDNumber"

			tmpOLEDBParam.Add("@IDNumber", OleDbType.VarWChar, strIDNumber, ParameterDirection.Input)
		End If
		If blnLastName Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "LastName"
			strQueryColumnValue += "@LastName"

			tmpOLEDBParam.Add("@LastName", OleDbType.VarWChar, strLastName, ParameterDirection.Input)
		End If
		If blnMeasurementType Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "MeasurementType"
			strQueryColumnValue += "@MeasurementType"

			tmpOLEDBParam.Add("@MeasurementType", OleDbType.BigInt, intMeasurementType, ParameterDirection.Input)
		End If
		If blnMiddleName Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "MiddleName"
			strQueryColumnValue += "@MiddleName"

			tmpOLEDBParam.Add("@MiddleName", OleDbType.VarWChar, strMiddleName, ParameterDirection.Input)
		End If
		If blnStatus Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "Status"
			strQueryColumnValue += "@Status"

			tmpOLEDBParam.Add("@Status", OleDbType.BigInt, intStatus, ParameterDirection.Input)
		End If
		' UserID is written only when set through the UserID property; otherwise the column is
		' omitted and its value is left to the database.
		If blnUserID Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "UserID"
			strQueryColumnValue += "@UserID"

			tmpOLEDBParam.Add("@UserID", OleDbType.BigInt, intUserID, ParameterDirection.Input)
		End If
		If blnWeight Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "Weight"
			strQueryColumnValue += "@Weight"

			tmpOLEDBParam.Add("@Weight", OleDbType.Single, sngWeight, ParameterDirection.Input)
		End If
		If blnPNumber Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "PNumber"
			strQueryColumnValue += "@PNumber"

			tmpOLEDBParam.Add("@PNumber", OleDbType.VarWChar, strPNumber, ParameterDirection.Input)
		End If


		If blnPRank Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "PRank"
			strQueryColumnValue += "@PRank"

			tmpOLEDBParam.Add("@PRank", OleDbType.VarWChar, strPRank, ParameterDirection.Input)
		End If

		If blnPAgaf Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "PAgaf"
			strQueryColumnValue += "@PAgaf"

			tmpOLEDBParam.Add("@PAgaf", OleDbType.VarWChar, strPAgaf, ParameterDirection.Input)
		End If


		If blnPMador Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "PMador"
			strQueryColumnValue += "@PMador"

			tmpOLEDBParam.Add("@PMador", OleDbType.VarWChar, strPMador, ParameterDirection.Input)
		End If

		If blnPUnit Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "PUnit"
			strQueryColumnValue += "@PUnit"

			tmpOLEDBParam.Add("@PUnit", OleDbType.VarWChar, strPUnit, ParameterDirection.Input)
		End If


		If blnPJob Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "PJob"
			strQueryColumnValue += "@PJob"

			tmpOLEDBParam.Add("@PJob", OleDbType.VarWChar, strPJob, ParameterDirection.Input)
		End If


		If blnPClinic Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "PClinic"
			strQueryColumnValue += "@PClinic"

			tmpOLEDBParam.Add("@PClinic", OleDbType.VarWChar, strPClinic, ParameterDirection.Input)
		End If

		If blnPMashlim Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "PMashlim"
			strQueryColumnValue += "@PMashlim"

			tmpOLEDBParam.Add("@PMashlim", OleDbType.Boolean, bolPMashlim, ParameterDirection.Input)
		End If


		If blnPKranot Then
			If strQueryColumnName.Length > 0 Then
				strQueryColumnName += " , "
				strQueryColumnValue += " , "
			End If
			strQueryColumnName += "PKranot"
			strQueryColumnValue += "@PKranot"

			tmpOLEDBParam.Add("@PKranot", OleDbType.Boolean, bolPKranot, ParameterDirection.Input)
		End If


		' For example, with only AddDate and LastName set, the text is INSERT INTO tblUsers, then
		' (AddDate , LastName), then Values, then (@AddDate , @LastName), each on its own line. It
		' is bound to two parameters in that order.
		strQuery = "INSERT INTO tblUsers" & vbNewLine &
					"(" & strQueryColumnName & ")" & vbNewLine &
					"Values" & vbNewLine &
					"(" & strQueryColumnValue & ")"

		' Fields and flags are left as they are after the insert, so a second Insert call would
		' send the same columns again.
		Call DBConnect.ExecuteNonQuery(strQuery, tmpOLEDBParam)
	End Sub

	''' <summary>
	''' Builds an UPDATE whose SET list holds only the flagged columns and targets the row whose
	''' UserID equals intUserID. Because loading leaves all flags False, the sequence that writes
	''' anything is load, then set the properties to change, then Update. Only those properties are
	''' written.
	''' </summary>
	Public Sub Update()
		Dim tmpOLEDBParam As New clsOLEDBParamCOL
		Dim strQueryColumnNameValue As String = String.Empty
		Dim strQuery As String

		If blnAddDate Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			' Each assignment is paired with its parameter straight away, so SET placeholders and
			' parameters share one order.
			strQueryColumnNameValue += "AddDate = @AddDate"

			tmpOLEDBParam.Add("@AddDate", OleDbType.Date, dtAddDate, ParameterDirection.Input)
		End If


		If blnBirthDate Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "BirthDate = @BirthDate"

			tmpOLEDBParam.Add("@BirthDate", OleDbType.Date, dtBirthDate, ParameterDirection.Input)
		End If


		If blnBodyFrame Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "BodyFrame = @BodyFrame"

			tmpOLEDBParam.Add("@BodyFrame", OleDbType.Integer, intBodyFrame, ParameterDirection.Input)
		End If


		If blnDailyActivity Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "DailyActivity = @DailyActivity"

			tmpOLEDBParam.Add("@DailyActivity", OleDbType.Integer, intDailyActivity, ParameterDirection.Input)
		End If


		If blnExercise Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "Exercise = @Exercise"

			tmpOLEDBParam.Add("@Exercise", OleDbType.Integer, intExercise, ParameterDirection.Input)
		End If


		If blnExerciseDuration Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "ExerciseDuration = @ExerciseDuration"

			tmpOLEDBParam.Add("@ExerciseDuration", OleDbType.BigInt, intExerciseDuration, ParameterDirection.Input)
		End If


		If blnExerciseFrequency Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "ExerciseFrequency = @ExerciseFrequency"

			tmpOLEDBParam.Add("@ExerciseFrequency", OleDbType.Integer, intExerciseFrequency, ParameterDirection.Input)
		End If


		If blnExerciseIntensity Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "ExerciseIntensity = @ExerciseIntensity"

			tmpOLEDBParam.Add("@ExerciseIntensity", OleDbType.BigInt, intExerciseIntensity, ParameterDirection.Input)
		End If


		If blnFirstName Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "FirstName = @FirstName"

			tmpOLEDBParam.Add("@FirstName", OleDbType.VarWChar, strFirstName, ParameterDirection.Input)
		End If


		If blnGender Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "Gender = @Gender"

			tmpOLEDBParam.Add("@Gender", OleDbType.TinyInt, bytGender, ParameterDirection.Input)
		End If


		If blnGroupName Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "GroupName = @GroupName"

			tmpOLEDBParam.Add("@GroupName", OleDbType.VarWChar, strGroupName, ParameterDirection.Input)
		End If


		If blnHeight Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "Height = @Height"

			tmpOLEDBParam.Add("@Height", OleDbType.Single, sngHeight, ParameterDirection.Input)
		End If


		If blnIDNumber Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "IDNumber = @IDNumber"

			tmpOLEDBParam.Add("@IDNumber", OleDbType.VarWChar, strIDNumber, ParameterDirection.Input)
		End If


		If blnLastName Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "LastName = @LastName"

			tmpOLEDBParam.Add("@LastName", OleDbType.VarWChar, strLastName, ParameterDirection.Input)
		End If


		If blnMeasurementType Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "MeasurementType = @MeasurementType"

			tmpOLEDBParam.Add("@MeasurementType", OleDbType.BigInt, intMeasurementType, ParameterDirection.Input)
		End If


		If blnMiddleName Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "MiddleName = @MiddleName"

			tmpOLEDBParam.Add("@MiddleName", OleDbType.VarWChar, strMiddleName, ParameterDirection.Input)
		End If


		If blnStatus Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "Status = @Status"

			tmpOLEDBParam.Add("@Status", OleDbType.BigInt, intStatus, ParameterDirection.Input)
		End If


		' When UserID has been set through its property, the same intUserID is both written here
		' and used in the WHERE clause. The row is then located by the new value, not the loaded
		' one.
		If blnUserID Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "UserID = @UserID"

			tmpOLEDBParam.Add("@UserID", OleDbType.BigInt, intUserID, ParameterDirection.Input)
		End If


		If blnWeight Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "Weight = @Weight"

			tmpOLEDBParam.Add("@Weight", OleDbType.Single, sngWeight, ParameterDirection.Input)
		End If

		If blnPNumber Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "PNumber = @PNumber"

			tmpOLEDBParam.Add("@PNumber", OleDbType.VarWChar, strPNumber, ParameterDirection.Input)
		End If


		If blnPRank Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "PRank = @PRank"

			tmpOLEDBParam.Add("@PRank", OleDbType.VarWChar, strPRank, ParameterDirection.Input)
		End If

		If blnPAgaf Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "PAgaf = @PAgaf"

			tmpOLEDBParam.Add("@PAgaf", OleDbType.VarWChar, strPAgaf, ParameterDirection.Input)
		End If


		If blnPMador Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "PMador = @PMador"

			tmpOLEDBParam.Add("@PMador", OleDbType.VarWChar, strPMador, ParameterDirection.Input)
		End If

		If blnPUnit Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "PUnit = @PUnit"

			tmpOLEDBParam.Add("@PUnit", OleDbType.VarWChar, strPUnit, ParameterDirection.Input)
		End If


		If blnPJob Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "PJob = @PJob"

			tmpOLEDBParam.Add("@PJob", OleDbType.VarWChar, strPJob, ParameterDirection.Input)
		End If


		If blnPClinic Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "PClinic = @PClinic"

			tmpOLEDBParam.Add("@PClinic", OleDbType.VarWChar, strPClinic, ParameterDirection.Input)
		End If

		If blnPMashlim Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "PMashlim = @PMashlim"

			tmpOLEDBParam.Add("@PMashlim", OleDbType.Boolean, bolPMashlim, ParameterDirection.Input)
		End If


		If blnPKranot Then
			If strQueryColumnNameValue.Length > 0 Then
				strQueryColumnNameValue += " , "
			End If
			strQueryColumnNameValue += "PKranot = @PKranot"

			tmpOLEDBParam.Add("@PKranot", OleDbType.Boolean, bolPKranot, ParameterDirection.Input)
		End If


		' The key parameter is added after every SET parameter because its placeholder sits last,
		' in the WHERE clause. With positional binding, any other order would pair values with the
		' wrong placeholders.
		tmpOLEDBParam.Add("@PrimaryKey_UserID", OleDbType.BigInt, intUserID, ParameterDirection.Input)
		' With no flagged column there is nothing to set, so no command is sent; this is what
		' happens when Update is called straight after a load.
		If strQueryColumnNameValue.Length = 0 Then Exit Sub
		' For example, with FirstName and Weight set, the text is Update tblUsers Set FirstName =
		' @FirstName , Weight = @Weight Where UserID = @PrimaryKey_UserID. It is bound to three
		' parameters in that order.
		strQuery = "Update tblUsers Set " & strQueryColumnNameValue & " Where UserID = @PrimaryKey_UserID"

		Call DBConnect.ExecuteNonQuery(strQuery, tmpOLEDBParam)
	End Sub

	''' <summary>
	''' Each column below has a value field and a bln flag. The property setter stores the value and
	''' raises the flag, the getter reads the field only, and Reset lowers the flag. Both members
	''' are Protected, so derived classes can set them directly.
	''' </summary>
	Protected dtAddDate As Date
	Protected blnAddDate As Boolean
	''' <summary>
	''' No code in this class fills AddDate automatically. Its default after Reset is Date.MinValue,
	''' and it is written only when assigned here.
	''' </summary>
	Property AddDate() As Date
		Get
			Return dtAddDate
		End Get
		Set(value As Date)
			dtAddDate = value
			' Raising the flag marks the column for the next Insert or Update, even when the new
			' value equals the old one.
			blnAddDate = True
		End Set
	End Property

	Protected dtBirthDate As Date
	Protected blnBirthDate As Boolean
	Property BirthDate() As Date
		Get
			Return dtBirthDate
		End Get
		Set(value As Date)
			dtBirthDate = value
			blnBirthDate = True
		End Set
	End Property

	Protected intBodyFrame As Integer
	Protected blnBodyFrame As Boolean
	Property BodyFrame() As Integer
		Get
			Return intBodyFrame
		End Get
		Set(value As Integer)
			intBodyFrame = value
			blnBodyFrame = True
		End Set
	End Property

	Protected intDailyActivity As Integer
	Protected blnDailyActivity As Boolean
	Property DailyActivity() As Integer
		Get
			Return intDailyActivity
		End Get
		Set(value As Integer)
			intDailyActivity = value
			blnDailyActivity = True
		End Set
	End Property

	Protected intExercise As Integer
	Protected blnExercise As Boolean
	Property Exercise() As Integer
		Get
			Return intExercise
		End Get
		Set(value As Integer)
			intExercise = value
			blnExercise = True
		End Set
	End Property

	''' <summary>
	''' Bound as BigInt in Insert and Update. There is no property for this field, so within this
	''' class its value comes only from LoadByReader.
	''' </summary>
	Protected intExerciseDuration As Long
	Protected blnExerciseDuration As Boolean

	''' <summary>
	''' Has no property either; it is loaded by LoadByReader and bound as Integer when its flag is
	''' raised.
	''' </summary>
	Protected intExerciseFrequency As Integer
	Protected blnExerciseFrequency As Boolean

	''' <summary>
	''' A Long bound as BigInt; like the two fields above, it has no property.
	''' </summary>
	Protected intExerciseIntensity As Long
	Protected blnExerciseIntensity As Boolean

	''' <summary>
	''' Holds Nothing on a new object until Reset or a load runs, since the constructor does not
	''' clear it.
	''' </summary>
	Protected strFirstName As String
	Protected blnFirstName As Boolean
	Property FirstName() As String
		Get
			Return strFirstName
		End Get
		Set(value As String)
			strFirstName = value
			blnFirstName = True
		End Set
	End Property

	Protected bytGender As Byte
	Protected blnGender As Boolean
	Property Gender() As Byte
		Get
			Return bytGender
		End Get
		Set(value As Byte)
			bytGender = value
			blnGender = True
		End Set
	End Property


	Protected strGroupName As String
	Protected blnGroupName As Boolean
	Property GroupName() As String
		Get
			Return strGroupName
		End Get
		Set(value As String)
			strGroupName = value
			blnGroupName = True
		End Set
	End Property


	Protected sngHeight As Single
	Protected blnHeight As Boolean
	Property Height() As Single
		Get
			Return sngHeight
		End Get
		Set(value As Single)
			sngHeight = value
			blnHeight = True
		End Set
	End Property

	Protected strIDNumber As String
	Protected blnIDNumber As Boolean
	Property IDNumber() As String
		Get
			Return strIDNumber
		End Get
		Set(value As String)
			strIDNumber = value
			blnIDNumber = True
		End Set
	End Property

	Protected strLastName As String
	Protected blnLastName As Boolean
	Property LastName() As String
		Get
			Return strLastName
		End Get
		Set(value As String)
			strLastName = value
			blnLastName = True
		End Set
	End Property

	Protected intMeasurementType As Long
	Protected blnMeasurementType As Boolean
	Property MeasurementType() As Long
		Get
			Return intMeasurementType
		End Get
		Set(value As Long)
			intMeasurementType = value
			blnMeasurementType = True
		End Set
	End Property

	Protected strMiddleName As String
	Protected blnMiddleName As Boolean
	Property MiddleName() As String
		Get
			Return strMiddleName
		End Get
		Set(value As String)
			strMiddleName = value
			blnMiddleName = True
		End Set
	End Property

	Protected intStatus As Long
	Protected blnStatus As Boolean
	Property Status() As Long
		Get
			Return intStatus
		End Get
		Set(value As Long)
			intStatus = value
			blnStatus = True
		End Set
	End Property

	''' <summary>
	''' This is the key DeleteMe and Update use. Setting it through this property also puts UserID
	''' into the column lists of Insert and Update.
	''' </summary>
	Protected intUserID As Long
	Protected blnUserID As Boolean
	Property UserID() As Long
		Get
			Return intUserID
		End Get
		Set(value As Long)
			intUserID = value
			blnUserID = True
		End Set
	End Property

	Protected sngWeight As Single
	Protected blnWeight As Boolean
	Property Weight() As Single
		Get
			Return sngWeight
		End Get
		Set(value As Single)
			sngWeight = value
			blnWeight = True
		End Set
	End Property

	' Member
	Protected strPNumber As String
	''' <summary>
	''' The P fields from here on follow the same value-and-flag pattern, all as strings until
	''' PMashlim and PKranot.
	''' </summary>
	Protected blnPNumber As Boolean
	Property PNumber() As String
		Get
			Return strPNumber
		End Get
		Set(value As String)
			strPNumber = value
			blnPNumber = True
		End Set
	End Property

	Protected strPRank As String
	Protected blnPRank As Boolean
	Property PRank() As String
		Get
			Return strPRank
		End Get
		Set(value As String)
			strPRank = value
			blnPRank = True
		End Set
	End Property

	Protected strPAgaf As String
	Protected blnPAgaf As Boolean
	Property PAgaf() As String
		Get
			Return strPAgaf
		End Get
		Set(value As String)
			strPAgaf = value
			blnPAgaf = True
		End Set
	End Property

	Protected strPMador As String
	Protected blnPMador As Boolean
	Property PMador() As String
		Get
			Return strPMador
		End Get
		Set(value As String)
			strPMador = value
			blnPMador = True
		End Set
	End Property

	Protected strPUnit As String
	Protected blnPUnit As Boolean
	Property PUnit() As String
		Get
			Return strPUnit
		End Get
		Set(value As String)
			strPUnit = value
			blnPUnit = True
		End Set
	End Property

	Protected strPJob As String
	Protected blnPJob As Boolean
	Property PJob() As String
		Get
			Return strPJob
		End Get
		Set(value As String)
			strPJob = value
			blnPJob = True
		End Set
	End Property

	Protected strPClinic As String
	Protected blnPClinic As Boolean
	Property PClinic() As String
		Get
			Return strPClinic
		End Get
		Set(value As String)
			strPClinic = value
			blnPClinic = True
		End Set
	End Property

	''' <summary>
	''' For the two Boolean columns the flag and the value are separate. PMashlim can be False yet
	''' flagged, and then False is written.
	''' </summary>
	Protected bolPMashlim As Boolean
	Protected blnPMashlim As Boolean
	Property PMashlim() As Boolean
		Get
			Return bolPMashlim
		End Get
		Set(value As Boolean)
			bolPMashlim = value
			blnPMashlim = True
		End Set
	End Property

	Protected bolPKranot As Boolean
	Protected blnPKranot As Boolean
	Property PKranot() As Boolean
		Get
			Return bolPKranot
		End Get
		Set(value As Boolean)
			bolPKranot = value
			blnPKranot = True
		End Set
	End Property

End Class
