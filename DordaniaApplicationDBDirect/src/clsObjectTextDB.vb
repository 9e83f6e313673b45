' Represents one tblObjectText row, keyed by ObjectDataID, and reads and writes it through the
' clsDBConnect given to the constructor. Setters record a change by raising a per-column flag.
' Reset lowers every flag and blanks the fields, and LoadByReader assigns fields directly after
' Reset, so loaded values count as unchanged. Insert and Update include only flagged columns,
' which lets a caller write a subset of columns. ObjectDataID has no flag and is used only to pick
' the row. Every Load method funnels into LoadBySQLQuery and keeps at most the first row.
Option Explicit On
Imports System.Data.OleDb

Public Class clsObjectTextDB
	Public DBConnect As clsDBConnect
	Dim Conn As OleDbConnection

	''' <summary>
	''' Each column field is paired with a flag that only its property setter raises. Insert and
	''' Update read the flag to decide whether the column is written.
	''' </summary>
	Protected intGroupData As Long
	Protected blnGroupData As Boolean
	Public Property GroupData() As Long
		Get
			GroupData = intGroupData
		End Get
		Set(ByVal Value As System.Int64)
			intGroupData = Value
			blnGroupData = True
		End Set
	End Property

	Protected strKeyData As String   'Length (50)
	Protected blnKeyData As Boolean
	Public Property KeyData() As String
		Get
			KeyData = strKeyData
		End Get
		Set(ByVal Value As String)
			strKeyData = Value
			blnKeyData = True
		End Set
	End Property

	Protected intObjectDataID As Long
	''' <summary>
	''' Has no flag, so it never enters an Insert or Update column list. It is used only as the
	''' WHERE key in Update and DeleteMe.
	''' </summary>
	Public Property ObjectDataID() As Long
		Get
			ObjectDataID = intObjectDataID
		End Get
		Set(ByVal Value As System.Int64)
			intObjectDataID = Value
		End Set
	End Property

	Protected intObjectID As Long
	Protected blnObjectID As Boolean
	Public Property ObjectID() As Long
		Get
			ObjectID = intObjectID
		End Get
		Set(ByVal Value As System.Int64)
			intObjectID = Value
			blnObjectID = True
		End Set
	End Property

	Protected intObjectType As Integer
	Protected blnObjectType As Boolean
	Public Property ObjectType() As Integer
		Get
			ObjectType = intObjectType
		End Get
		Set(ByVal Value As Integer)
			intObjectType = Value
			blnObjectType = True
		End Set
	End Property

	Protected strTextData As String   'Length (4000)
	Protected blnTextData As Boolean
	Public Property TextData() As String
		Get
			TextData = strTextData
		End Get
		Set(ByVal Value As String)
			strTextData = Value
			blnTextData = True
		End Set
	End Property

	Public Sub New(ByRef tmpDBConnect As clsDBConnect)
		SetDBConnect(tmpDBConnect)
	End Sub
	''' <summary>
	''' Keeps the shared clsDBConnect used by every query here and takes the Conn it exposes at call
	''' time.
	''' </summary>
	Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
		DBConnect = tmpDBConnect
		Conn = DBConnect.Conn
	End Sub

	''' <summary>
	''' Returns every field to its empty value and lowers every flag. Both LoadBySQLQuery overloads
	''' call this when no row is found, so stale values never survive a miss.
	''' </summary>
	Public Sub Reset()
		intGroupData = 0
		blnGroupData = False
		strKeyData = String.Empty
		blnKeyData = False
                intObjectDataID = 0
		intObjectID = 0
		blnObjectID = False
                intObjectType = 0
		blnObjectType = False
		strTextData = String.Empty
		blnTextData = False
	End Sub
	Public Function LoadByObjectTypeObjectIDGroupDataKeyData(ByVal valObjectType As Integer, ByVal valObjectID As Long, ByVal valGroupData As Long, ByVal valKeyData As String) As Boolean
		Dim strSQL As String
                Dim objOLEDBParamCOL As New clsOLEDBParamCOL

                ' The four parameters are added in the order their placeholders occur, since OLE
                ' DB matches parameters by position, not by name.
                strSQL = "Select Top 1 * From tblObjectText Where ObjectType = @ObjectType AND ObjectID = @ObjectID AND GroupData = @GroupData AND KeyData = @KeyData"
                objOLEDBParamCOL.Add("@ObjectType", OleDbType.Integer, valObjectType, ParameterDirection.Input)
		objOLEDBParamCOL.Add("@ObjectID", OleDbType.BigInt, valObjectID, ParameterDirection.Input)
		objOLEDBParamCOL.Add("@GroupData", OleDbType.BigInt, valGroupData, ParameterDirection.Input)
		objOLEDBParamCOL.Add("@KeyData", OleDbType.VarWChar, valKeyData, ParameterDirection.Input)
		Return LoadBySQLQuery(strSQL, objOLEDBParamCOL)
	End Function


	Public Function LoadByObjectDataID(ByVal valObjectDataID As Long) As Boolean
		Dim strSQL As String
                Dim objOLEDBParamCOL As New clsOLEDBParamCOL

                strSQL = "Select Top 1 * From tblObjectText Where ObjectDataID = @ObjectDataID"
		objOLEDBParamCOL.Add("@ObjectDataID", OleDbType.BigInt, valObjectDataID, ParameterDirection.Input)
		Return LoadBySQLQuery(strSQL, objOLEDBParamCOL)
	End Function

	Public Function LoadFirst() As Boolean
		Dim strSQL As String
                Dim objReader As OleDbDataReader
                Dim blnFound As Boolean

                ' The query has no ORDER BY, so the database chooses which row comes first.
                strSQL = "Select Top 1 * From tblObjectText"
		Return LoadBySQLQuery(strSQL)
	End Function
	Public Sub DeleteMe()
		Dim strSQL As String
                Dim strWhere As String = String.Empty
                Dim objOLEDBParamCOL As New clsOLEDBParamCOL

		' The key comes from intObjectDataID, so the object should hold a loaded or assigned key
		' before this call. After Reset the key is 0.
		objOLEDBParamCOL.Add("@PrimaryKey_ObjectDataID", OleDbType.BigInt, intObjectDataID, ParameterDirection.Input)

                strSQL = "Delete From tblObjectText Where ObjectDataID = @PrimaryKey_ObjectDataID"
		DBConnect.ExecuteNonQuery(strSQL, objOLEDBParamCOL)
	End Sub
	''' <summary>
	''' Reads the reader's current row, so Read must already have returned True. Reset runs first,
	''' leaving every flag down after the load. Columns checked with CheckValueIntact are assigned
	''' only when it returns True and otherwise keep their Reset defaults. ObjectDataID is read
	''' without a check, so the result must contain that column with a value convertible to Long.
	''' </summary>
	Public Sub LoadByReader(ByRef objReader As OleDbDataReader)
		Call Reset()
		With objReader
                    If DBConnect.CheckValueIntact(objReader, "GroupData", False) Then intGroupData = CType(.Item("GroupData"), Long)
                    If DBConnect.CheckValueIntact(objReader, "KeyData", False) Then strKeyData = CType(.Item("KeyData"), String)

                    intObjectDataID = CType(.Item("ObjectDataID"), Long)
                    If DBConnect.CheckValueIntact(objReader, "ObjectID", False) Then intObjectID = CType(.Item("ObjectID"), Long)
                    If DBConnect.CheckValueIntact(objReader, "ObjectType", False) Then intObjectType = CType(.Item("ObjectType"), Integer)
                    If DBConnect.CheckValueIntact(objReader, "TextData", False) Then strTextData = CType(.Item("TextData"), String)

		End With
	End Sub
	''' <summary>
	''' Reads only the first row. It returns True when a row exists; otherwise it resets the object
	''' and returns False. The reader is closed either way, so it is not left open.
	''' </summary>
	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean
		Dim objReader As OleDbDataReader
                Dim blnFound As Boolean = False
		objReader = DBConnect.SelectSQL(SQLQuery)
		If objReader.Read Then
			Call LoadByReader(objReader)
			blnFound = True
		Else
			Reset()
		End If
		objReader.Close()
		Return blnFound
	End Function

	''' <summary>
	''' Parameterised form of the overload above, run as CommandType.Text. All keyed Load methods in
	''' this class call this one.
	''' </summary>
	Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean
		Dim objReader As OleDbDataReader
                Dim blnFound As Boolean = False
		objReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		If objReader.Read Then
			Call LoadByReader(objReader)
			blnFound = True
		Else
			Reset()
		End If
		objReader.Close()
		Return blnFound
	End Function
	Public Overridable Sub Insert()
		Dim strSQL As String
                Dim strColumlist As String = String.Empty
                Dim strValueList As String
                Dim objOLEDBParamCOL As New clsOLEDBParamCOL

		If blnGroupData Then
                            ' Both separators sit under one single-line If, so the column and
                            ' value lists always grow together.
                            If strColumlist.Length > 0 Then strColumlist += " , " : strValueList += " , "
                            strColumlist += "GroupData" : strValueList += "@GroupData"
			objOLEDBParamCOL.Add("@GroupData", OleDbType.BigInt, intGroupData, ParameterDirection.Input)
                        End If
		If blnKeyData Then
                            If strColumlist.Length > 0 Then strColumlist += " , " : strValueList += " , "
                            strColumlist += "KeyData" : strValueList += "@KeyData"
			objOLEDBParamCOL.Add("@KeyData", OleDbType.VarWChar, strKeyData, ParameterDirection.Input)
                        End If
		If blnObjectID Then
                            If strColumlist.Length > 0 Then strColumlist += " , " : strValueList += " , "
                            strColumlist += "ObjectID" : strValueList += "@ObjectID"
			objOLEDBParamCOL.Add("@ObjectID", OleDbType.BigInt, intObjectID, ParameterDirection.Input)
                        End If
		If blnObjectType Then
                            If strColumlist.Length > 0 Then strColumlist += " , " : strValueList += " , "
                            strColumlist += "ObjectType" : strValueList += "@ObjectType"
			objOLEDBParamCOL.Add("@ObjectType", OleDbType.Integer, intObjectType, ParameterDirection.Input)
                        End If
		If blnTextData Then
                            If strColumlist.Length > 0 Then strColumlist += " , " : strValueList += " , "
                            strColumlist += "TextData" : strValueList += "@TextData"
			objOLEDBParamCOL.Add("@TextData", OleDbType.VarWChar, strTextData, ParameterDirection.Input)
                        End If
                strSQL = "INSERT INTO tblObjectText" & vbCrLf & "(" & strColumlist & ")" & vbCrLf & "Values" & vbCrLf & "(" & strValueList & ")"
		DBConnect.ExecuteNonQuery(strSQL, objOLEDBParamCOL)
	End Sub
	Public Sub Update()
		Dim strSQL As String
                Dim strSetList As String = String.Empty
                Dim objOLEDBParamCOL As New clsOLEDBParamCOL

		If blnGroupData Then
			If strSetList.Length > 0 Then strSetList += " , "
			strSetList += "GroupData = @GroupData"
			objOLEDBParamCOL.Add("@GroupData", OleDbType.BigInt, intGroupData, ParameterDirection.Input)
                        End If
		If blnKeyData Then
                            If strSetList.Length > 0 Then strSetList += " , "
                            strSetList += "KeyData = @KeyData"
			objOLEDBParamCOL.Add("@KeyData", OleDbType.VarWChar, strKeyData, ParameterDirection.Input)
                        End If
		If blnObjectID Then
                            If strSetList.Length > 0 Then strSetList += " , "
                            strSetList += "ObjectID = @ObjectID"
			objOLEDBParamCOL.Add("@ObjectID", OleDbType.BigInt, intObjectID, ParameterDirection.Input)
                        End If
		If blnObjectType Then
                            If strSetList.Length > 0 Then strSetList += " , "
                            strSetList += "ObjectType = @ObjectType"
			objOLEDBParamCOL.Add("@ObjectType", OleDbType.Integer, intObjectType, ParameterDirection.Input)
                        End If
		If blnTextData Then
                            If strSetList.Length > 0 Then strSetList += " , "
                            strSetList += "TextData = @TextData"
			objOLEDBParamCOL.Add("@TextData", OleDbType.VarWChar, strTextData, ParameterDirection.Input)
                        End If
		' The key parameter is appended after every SET parameter to match its placeholder's
		' position at the end of the statement.
		objOLEDBParamCOL.Add("@PrimaryKey_ObjectDataID", OleDbType.BigInt, intObjectDataID, ParameterDirection.Input)
		' With no flagged column, the method leaves without contacting the database, and the built
		' collection is dropped.
		If strSetList.Length = 0 Then Exit Sub
		strSQL = "Update tblObjectText Set " & strSetList & " Where ObjectDataID = @PrimaryKey_ObjectDataID"
		DBConnect.ExecuteNonQuery(strSQL, objOLEDBParamCOL)
	End Sub
End Class
