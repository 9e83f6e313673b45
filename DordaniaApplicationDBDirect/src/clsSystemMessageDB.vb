''' <summary>
''' Maps rows of tblSystemMessages to objects: clsSystemMessageDB holds one row's three text
''' columns, and clsSystemMessageDBCOL fills a list of them from a query. Each column has a value
''' field and a change flag. Property setters raise the flag, and Insert and Update build their SQL
''' only from flagged columns. Loading runs from LoadBySQLQuery to LoadByReader, which calls Reset
''' first, so a freshly loaded object has every flag cleared and Update does nothing until a
''' property is set. All database work goes through the clsDBConnect passed to the constructor.
''' </summary>
Public Class clsSystemMessageDB

	Public DBConnect As clsDBConnect
	Private Conn As System.Data.OleDb.OleDbConnection


		 
		''' <summary>
		''' Only the property setter sets each flag, and only Reset clears it. The flag alone
		''' decides whether the column is part of Insert and Update.
		''' </summary>
		Protected strDescription As String
		Protected blnDescription As Boolean
		 
		Protected strMessageContent As String
		Protected blnMessageContent As Boolean
		 
		Protected strMessageKey As String
		Protected blnMessageKey As Boolean

	Public Sub New(ByRef tmpDBConnect As clsDBConnect)
		SetDBConnect(tmpDBConnect)
	End Sub

	''' <summary>
	''' Every query in this class runs through DBConnect, so it must be set before any Load, Insert,
	''' Update or DeleteMe.
	''' </summary>
	Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
		DBConnect = tmpDBConnect
		Conn = DBConnect.Conn
	End Sub

	''' <summary>
	''' Called before each load and whenever a load finds no row, so a failed load never leaves
	''' values from an earlier row behind.
	''' </summary>
	Public Sub Reset()
		strDescription = ""
		blnDescription = False
		strMessageContent = ""
		blnMessageContent = False
		strMessageKey = ""
		blnMessageKey = False

	End Sub

	''' <summary>
	''' Returns False and leaves the object reset when no row has this key.
	''' </summary>
	Public Function LoadByMessageKey(ByVal valMessageKey As String) As Boolean
		Dim strSQL As String
		Dim OLEDBParam As New clsOLEDBParamCOL

		strSQL = "Select Top 1 * From tblSystemMessages Where MessageKey = @MessageKey"
		OLEDBParam.Add("@MessageKey", OleDb.OleDbType.VarWChar, valMessageKey, ParameterDirection.Input)

		Return LoadBySQLQuery(strSQL, OLEDBParam)

	End Function

	Public Function LoadFirst() As Boolean
		Dim strSQL As String

		strSQL = "Select Top 1 * From tblSystemMessages"
		Return LoadBySQLQuery(strSQL)

	End Function

	''' <summary>
	''' Deletes by the current strMessageKey, so the key that was last loaded or assigned picks the
	''' row.
	''' </summary>
	Public Sub DeleteMe()
		Dim strSQL As String
		Dim strWhere As String = ""
		Dim OLEDBParam As New clsOLEDBParamCOL

		OLEDBParam.Add("@PrimaryKey_MessageKey", OleDb.OleDbType.VarWChar, strMessageKey, ParameterDirection.Input)

		strSQL = "Delete From tblSystemMessages Where MessageKey = @PrimaryKey_MessageKey"
		DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)

	End Sub

	''' <summary>
	''' The caller must already have advanced the reader onto a row. A column is copied only when
	''' CheckValueIntact accepts it; otherwise the field keeps its Reset value. Flags stay False, so
	''' Update does not write loaded values back unless a property is assigned again.
	''' </summary>
	Public Sub LoadByReader(ByRef objReader As System.Data.OleDb.OleDbDataReader)

		Reset()
		With objReader
			   If DBConnect.CheckValueIntact(objReader, "Description", False) Then
					strDescription = .Item("Description")
			   End If
			   If DBConnect.CheckValueIntact(objReader, "MessageContent", False) Then
					strMessageContent = .Item("MessageContent")
			   End If
			   If DBConnect.CheckValueIntact(objReader, "MessageKey", False) Then
					strMessageKey = .Item("MessageKey")
			   End If
		End With

	End Sub

	''' <summary>
	''' Only the first returned row is used. The reader is closed on both the found and the
	''' not-found paths.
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
		Dim strFieldName As String = ""
		Dim strFieldValue As String 
		Dim OLEDBParam As New clsOLEDBParamCOL

		If blnDescription = True Then
			' A comma is added only after an earlier column, so neither list starts with one.
			' strFieldValue starts as Nothing, which VB string concatenation treats as empty.
			If strFieldName.Length > 0 Then
				strFieldName &= " , "
				strFieldValue &= " , "
			End If
	   		strFieldName &= "Description"
			strFieldValue &= "@Description"
			OLEDBParam.Add("@Description", OleDb.OleDbType.VarWChar, strDescription, ParameterDirection.Input)
		End If
		If blnMessageContent = True Then
			If strFieldName.Length > 0 Then
				strFieldName &= " , "
				strFieldValue &= " , "
			End If
	   		strFieldName &= "MessageContent"
			strFieldValue &= "@MessageContent"
			OLEDBParam.Add("@MessageContent", OleDb.OleDbType.VarWChar, strMessageContent, ParameterDirection.Input)
		End If
		If blnMessageKey = True Then
			If strFieldName.Length > 0 Then
				strFieldName &= " , "
				strFieldValue &= " , "
			End If
	   		strFieldName &= "MessageKey"
			strFieldValue &= "@MessageKey"
			OLEDBParam.Add("@MessageKey", OleDb.OleDbType.VarWChar, strMessageKey, ParameterDirection.Input)
		End If

		strSQL = "INSERT INTO tblSystemMessages" & vbCrLf _
					& "(" & strFieldName & ")" & vbCrLf _
					& "Values" & vbCrLf _
					& "(" & strFieldValue & ")"

		DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)
	End Sub

	Public Sub Update()
		Dim strSQL As String
		Dim strFieldValue As String = ""
		Dim OLEDBParam As New clsOLEDBParamCOL

		If blnDescription = True Then
			If strFieldValue.Length > 0 Then strFieldValue &= " , "
			strFieldValue &= "Description = @Description"
			OLEDBParam.Add("@Description", OleDb.OleDbType.VarWChar, strDescription, ParameterDirection.Input)
		End If
		If blnMessageContent = True Then
			If strFieldValue.Length > 0 Then strFieldValue &= " , "
			strFieldValue &= "MessageContent = @MessageContent"
			OLEDBParam.Add("@MessageContent", OleDb.OleDbType.VarWChar, strMessageContent, ParameterDirection.Input)
		End If
		If blnMessageKey = True Then
			If strFieldValue.Length > 0 Then strFieldValue &= " , "
			strFieldValue &= "MessageKey = @MessageKey"
			OLEDBParam.Add("@MessageKey", OleDb.OleDbType.VarWChar, strMessageKey, ParameterDirection.Input)
		End If
		' Added last to match the WHERE placeholder at the end of the statement. It carries the
		' current strMessageKey.
		OLEDBParam.Add("@PrimaryKey_MessageKey", OleDb.OleDbType.VarWChar, strMessageKey, ParameterDirection.Input)

		' If no property has been set since the last Reset or load, nothing is sent to the
		' database.
		If strFieldValue.Length = 0 Then Exit Sub
		strSQL = "Update tblSystemMessages Set " & strFieldValue & " Where MessageKey = @PrimaryKey_MessageKey"
		DBConnect.ExecuteNonQuery(strSQL, OLEDBParam)
	End Sub


	Public Property Description() As String
		Get
			Return strDescription
		End Get
		Set(ByVal Value As String)
			strDescription = Value
			blnDescription = True
		End Set
	End Property
	Public Property MessageContent() As String
		Get
			Return strMessageContent
		End Get
		Set(ByVal Value As String)
			strMessageContent = Value
			blnMessageContent = True
		End Set
	End Property
	Public Property MessageKey() As String
		Get
			Return strMessageKey
		End Get
		Set(ByVal Value As String)
			strMessageKey = Value
			blnMessageKey = True
		End Set
	End Property

End Class

''' <summary>
''' Each load replaces the whole contents of the list.
''' </summary>
Public Class clsSystemMessageDBCOL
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

	Public Sub Add(ByRef NewClass As clsSystemMessageDB)
		List.Add(NewClass)
	End Sub

	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
		Dim objReader As System.Data.OleDb.OleDbDataReader
		objReader = DBConnect.SelectSQL(SQLQuery)
		Return LoadByReader(objReader)
	End Function

	Public Function LoadALL() As Integer
		Return LoadBySQLQuery("Select * From tblSystemMessages")
	End Function

	Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
		Dim objReader As System.Data.OleDb.OleDbDataReader
		objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		Return LoadByReader(objReader)
	End Function

	''' <summary>
	''' Overridable so that a derived collection can supply a derived row type. New objects share
	''' this collection's DBConnect.
	''' </summary>
	Public overridable Function GetNewObject() As clsSystemMessageDB
		Return new clsSystemMessageDB(DBConnect)
	End Function

	''' <summary>
	''' Clears the list, turns each remaining reader row into a new object, closes the reader and
	''' returns the number of objects added. Zero rows leaves the list empty.
	''' </summary>
	Public Function LoadByReader(ByRef objReader As System.Data.OleDb.OleDbDataReader) As Integer
		Dim Count As Integer = 0
		Dim TmpObj As clsSystemMessageDB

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
	''' CollectionBase stores items as Object, so each read converts back to clsSystemMessageDB. An
	''' index outside 0 to Count - 1 throws.
	''' </summary>
	Default Public Property Item(ByVal Index As Integer) As clsSystemMessageDB
		Get
			Return List(Index)
		End Get
		Set(ByVal Value As clsSystemMessageDB)
			List(Index) = Value
		End Set
	End Property

End Class
