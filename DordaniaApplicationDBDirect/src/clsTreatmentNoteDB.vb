''' <summary>
''' Maps rows of tblTreatmentNote to objects: clsTreatmentNoteDB holds one note row, and
''' clsTreatmentNoteDBCOL fills a list of them by date, by user, by a custom query or from the whole
''' table. Every column except TreatmentNoteID has a change flag that its setter raises, and Insert
''' and Update send only flagged columns. TreatmentNoteID serves only as the row key for Update and
''' DeleteMe. LoadByReader resets the object before copying a row, so loaded objects start with all
''' flags cleared. Every query runs through the clsDBConnect given to the constructor.
''' </summary>
Public Class clsTreatmentNoteDB

	Public DBConnect As clsDBConnect
	Private Conn As System.Data.OleDb.OleDbConnection


		 
		Protected dtAddDate As Date
		Protected blnAddDate As Boolean
		 
		Protected strTreatmentMenu As String
		Protected blnTreatmentMenu As Boolean
		 
		Protected strTreatmentNote As String
		Protected blnTreatmentNote As Boolean
		 
		''' <summary>
		''' Has no change flag, so this ID never appears in the INSERT column list or in the UPDATE
		''' SET list. It only selects the row for Update and DeleteMe.
		''' </summary>
		Protected intTreatmentNoteID As Long
		 
		Protected intUserID As Integer
		Protected blnUserID As Boolean

	Public Sub New(ByRef tmpDBConnect As clsDBConnect)
		SetDBConnect(tmpDBConnect)
	End Sub

	Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
		DBConnect = tmpDBConnect
		Conn = DBConnect.Conn
	End Sub

	Public Sub Reset()
		' A time-only literal equal to the default Date value. Because blnAddDate is False, it is
		' not written anywhere.
		dtAddDate = #12:00:00 AM#
		blnAddDate = False
		strTreatmentMenu = String.Empty
		blnTreatmentMenu = False
		strTreatmentNote = String.Empty
		blnTreatmentNote = False
		intTreatmentNoteID = 0
		intUserID = 0
		blnUserID = False

	End Sub

	''' <summary>
	''' The ID is bound as BigInt to match the Long field. Returns False and resets the object when
	''' no row matches.
	''' </summary>
	Public Function LoadByTreatmentNoteID(ByVal valTreatmentNoteID As Long) As Boolean
		Dim strSQL As String
		Dim OLEDBParam As New clsOLEDBParamCOL

		strSQL = "Select Top 1 * From tblTreatmentNote Where TreatmentNoteID = @TreatmentNoteID"
		OLEDBParam.Add("@TreatmentNoteID", OleDb.OleDbType.BigInt, valTreatmentNoteID, ParameterDirection.Input)

		Return LoadBySQLQuery(strSQL, OLEDBParam)

	End Function

	''' <summary>
	''' Loads whichever row the database returns first from the unfiltered table.
	''' </summary>
	Public Function LoadFirst() As Boolean
		Dim strSQL As String

		strSQL = "Select Top 1 * From tblTreatmentNote"
		Return LoadBySQLQuery(strSQL)

	End Function

	''' <summary>
	''' Removes the row whose TreatmentNoteID equals the current field value, whether that value
	''' came from a load or from the TreatmentNoteID setter.
	''' </summary>
	Public Sub DeleteMe()
		Dim strSQL As String
		Dim strWhere As String = String.Empty
		Dim OLEDBParam As New clsOLEDBParamCOL

		OLEDBParam.Add("@PrimaryKey_TreatmentNoteID", OleDb.OleDbType.BigInt, intTreatmentNoteID, ParameterDirection.Input)

		strSQL = "Delete From tblTreatmentNote Where TreatmentNoteID = @PrimaryKey_TreatmentNoteID"
		DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)

	End Sub

	''' <summary>
	''' All five columns are assigned straight from the reader without the CheckValueIntact guard
	''' used in clsSystemMessageDB, so the reader must be on a row that contains every one of them.
	''' Reset leaves the flags False, so Update writes none of these values back until a setter is
	''' called.
	''' </summary>
	Public Sub LoadByReader(ByRef objReader As System.Data.OleDb.OleDbDataReader)

		Reset()
		With objReader
				dtAddDate = .Item("AddDate")
				strTreatmentMenu = .Item("TreatmentMenu")
				strTreatmentNote = .Item("TreatmentNote")
				intTreatmentNoteID = .Item("TreatmentNoteID")
				intUserID = .Item("UserID")
		End With

	End Sub

	''' <summary>
	''' Reads only the first returned row and closes the reader whether or not a row was found.
	''' </summary>
	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean
		Dim objReader As System.Data.OleDb.OleDbDataReader
		Dim blnReturn As Boolean = False
		
		objReader = DBConnect.SelectSQL(SQLQuery)
		If objReader.Read() = True Then
			LoadByReader(objReader)
			blnReturn = True
		Else
			Reset()
		End If
		objReader.Close()

		Return blnReturn
	End Function

	''' <summary>
	''' Same as the overload above, but passes the parameters and CommandType.Text to SelectSQL.
	''' </summary>
	Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean
		Dim objReader As System.Data.OleDb.OleDbDataReader
		Dim blnReturn As Boolean = False

		objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		If objReader.Read() = True Then
			LoadByReader(objReader)
			blnReturn = True
		Else
			Reset()
		End If
		objReader.Close()

		Return blnReturn
	End Function

	Public Sub Insert()
		Dim strSQL As String
		Dim strFieldName As String = String.Empty
		Dim strFieldValue As String 
		Dim OLEDBParam As New clsOLEDBParamCOL

		If blnAddDate = True Then
			' strFieldValue starts as Nothing, which VB concatenation treats as empty. The comma
			' check looks only at strFieldName because both lists grow together.
			If strFieldName.Length > 0 Then
				strFieldName &= " , "
				strFieldValue &= " , "
			End If
	   		strFieldName &= "AddDate"
			strFieldValue &= "@AddDate"
			OLEDBParam.Add("@AddDate", OleDb.OleDbType.Date, dtAddDate, ParameterDirection.Input)
		End If
		If blnTreatmentMenu = True Then
			If strFieldName.Length > 0 Then
				strFieldName &= " , "
				strFieldValue &= " , "
			End If
	   		strFieldName &= "TreatmentMenu"
			strFieldValue &= "@TreatmentMenu"
			OLEDBParam.Add("@TreatmentMenu", OleDb.OleDbType.VarWChar, strTreatmentMenu, ParameterDirection.Input)
		End If
		If blnTreatmentNote = True Then
			If strFieldName.Length > 0 Then
				strFieldName &= " , "
				strFieldValue &= " , "
			End If
	   		strFieldName &= "TreatmentNote"
			strFieldValue &= "@TreatmentNote"
			OLEDBParam.Add("@TreatmentNote", OleDb.OleDbType.VarWChar, strTreatmentNote, ParameterDirection.Input)
		End If
		If blnUserID = True Then
			If strFieldName.Length > 0 Then
				strFieldName &= " , "
				strFieldValue &= " , "
			End If
	   		strFieldName &= "UserID"
			strFieldValue &= "@UserID"
			OLEDBParam.Add("@UserID", OleDb.OleDbType.Integer, intUserID, ParameterDirection.Input)
		End If

		strSQL = "INSERT INTO tblTreatmentNote" & vbCrLf _
					& "(" & strFieldName & ")" & vbCrLf _
					& "Values" & vbCrLf _
					& "(" & strFieldValue & ")"

		DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)
	End Sub

	Public Sub Update()
		Dim strSQL As String
		Dim strFieldValue As String = String.Empty
		Dim OLEDBParam As New clsOLEDBParamCOL

		If blnAddDate = True Then
			If strFieldValue.Length > 0 Then strFieldValue &= " , "
			strFieldValue &= "AddDate = @AddDate"
			OLEDBParam.Add("@AddDate", OleDb.OleDbType.Date, dtAddDate, ParameterDirection.Input)
		End If
		If blnTreatmentMenu = True Then
			If strFieldValue.Length > 0 Then strFieldValue &= " , "
			strFieldValue &= "TreatmentMenu = @TreatmentMenu"
			OLEDBParam.Add("@TreatmentMenu", OleDb.OleDbType.VarWChar, strTreatmentMenu, ParameterDirection.Input)
		End If
		If blnTreatmentNote = True Then
			If strFieldValue.Length > 0 Then strFieldValue &= " , "
			strFieldValue &= "TreatmentNote = @TreatmentNote"
			OLEDBParam.Add("@TreatmentNote", OleDb.OleDbType.VarWChar, strTreatmentNote, ParameterDirection.Input)
		End If
		If blnUserID = True Then
			If strFieldValue.Length > 0 Then strFieldValue &= " , "
			strFieldValue &= "UserID = @UserID"
			OLEDBParam.Add("@UserID", OleDb.OleDbType.Integer, intUserID, ParameterDirection.Input)
		End If
		' Added after all the SET parameters, so the parameter order follows the placeholders,
		' with the key last in the statement.
		OLEDBParam.Add("@PrimaryKey_TreatmentNoteID", OleDb.OleDbType.BigInt, intTreatmentNoteID, ParameterDirection.Input)

		' Skips the database call entirely when no flag is set.
		If strFieldValue.Length = 0 Then Exit Sub
		strSQL = "Update tblTreatmentNote Set " & strFieldValue & " Where TreatmentNoteID = @PrimaryKey_TreatmentNoteID"
		DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)
	End Sub


	Public Property AddDate() As Date
		Get
			Return dtAddDate
		End Get
		Set(ByVal Value As Date)
			dtAddDate = Value
			blnAddDate = True
		End Set
	End Property
	Public Property TreatmentMenu() As String
		Get
			Return strTreatmentMenu
		End Get
		Set(ByVal Value As String)
			strTreatmentMenu = Value
			blnTreatmentMenu = True
		End Set
	End Property
	Public Property TreatmentNote() As String
		Get
			Return strTreatmentNote
		End Get
		Set(ByVal Value As String)
			strTreatmentNote = Value
			blnTreatmentNote = True
		End Set
	End Property
	''' <summary>
	''' The setter raises no flag, so assigning an ID only changes which row Update and DeleteMe
	''' target.
	''' </summary>
	Public Property TreatmentNoteID() As Long
		Get
			Return intTreatmentNoteID
		End Get
		Set(ByVal Value As Long)
			intTreatmentNoteID = Value
		End Set
	End Property
	Public Property UserID() As Integer
		Get
			Return intUserID
		End Get
		Set(ByVal Value As Integer)
			intUserID = Value
			blnUserID = True
		End Set
	End Property

End Class

''' <summary>
''' Each load clears the list before adding rows.
''' </summary>
Public Class clsTreatmentNoteDBCOL
	Inherits System.Collections.CollectionBase

	Public DBConnect As clsDBConnect
	Private Conn As System.Data.OleDb.OleDbConnection

	Public Sub New(ByRef tmpDBConnect As clsDBConnect)
		SetDBConnect(tmpDBConnect)
	End Sub

	Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
		DBConnect = tmpDBConnect
		Conn = DBConnect.Conn
	End Sub

	Public Sub Reset()
		list.Clear()
	End Sub

	''' <summary>
	''' Compares AddDate for equality with the full Date value passed in.
	''' </summary>
	Public Function LoadByAddDate(ByVal valAddDate As Date) As Integer
		Dim strSQL As String
		Dim OLEDBParam As New clsOLEDBParamCOL

		strSQL = "Select * From tblTreatmentNote Where AddDate = @AddDate"
		OLEDBParam.Add("@AddDate", OleDb.OleDbType.Date, valAddDate, ParameterDirection.Input)

		Return LoadBySQLQuery(strSQL, OLEDBParam)

	End Function

	''' <summary>
	''' Fills the list with the user's notes and returns how many there are. Zero leaves the list
	''' empty.
	''' </summary>
	Public Function LoadByUserID(ByVal valUserID As Integer) As Integer
		Dim strSQL As String
		Dim OLEDBParam As New clsOLEDBParamCOL

		strSQL = "Select * From tblTreatmentNote Where UserID = @UserID"
		OLEDBParam.Add("@UserID", OleDb.OleDbType.Integer, valUserID, ParameterDirection.Input)

		Return LoadBySQLQuery(strSQL, OLEDBParam)

	End Function

	Public Sub Add(ByRef NewClass As clsTreatmentNoteDB)
		List.Add(NewClass)
	End Sub

	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
		Dim objReader As System.Data.OleDb.OleDbDataReader
		objReader = DBConnect.SelectSQL(SQLQuery)
		Return LoadByReader(objReader)
	End Function

	Public Function LoadALL() As Integer
		Return LoadBySQLQuery("Select * From tblTreatmentNote")
	End Function

	Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
		Dim objReader As System.Data.OleDb.OleDbDataReader
		objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		Return LoadByReader(objReader)
	End Function

	''' <summary>
	''' Overridable so that a subclass can supply a derived note type. Each new object shares this
	''' collection's DBConnect.
	''' </summary>
	Public overridable Function GetNewObject() As clsTreatmentNoteDB
		Return new clsTreatmentNoteDB(DBConnect)
	End Function

	''' <summary>
	''' Reads every remaining row, builds one object per row and then closes the reader. The return
	''' value equals the number of objects added.
	''' </summary>
	Public Function LoadByReader(ByRef objReader As System.Data.OleDb.OleDbDataReader) As Integer
		Dim Count As Integer = 0
		Dim TmpObj As clsTreatmentNoteDB

		Reset()
		Do While objReader.Read()
			Count += 1
			TmpObj = GetNewObject()
			TmpObj.LoadByReader(objReader)
			Add(TmpObj)
		Loop
		objReader.Close()

		Return Count
	End Function

	''' <summary>
	''' Items come back from CollectionBase's list as Object and are converted to
	''' clsTreatmentNoteDB. An index outside 0 to Count - 1 throws.
	''' </summary>
	Default Public Property Item(ByVal Index As Integer) As clsTreatmentNoteDB
		Get
			Return List(Index)
		End Get
		Set(ByVal Value As clsTreatmentNoteDB)
			List(Index) = Value
		End Set
	End Property

End Class
