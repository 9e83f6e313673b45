' Persists rows of tblFoodType, each holding AmountFormat, AmountTitle, Group and Title text keyed
' by FoodTypeID. clsFoodTypeDB loads one row by FoodTypeID, by Title, or the first row, and copies
' it in through LoadByReader. Insert and Update write back only the fields whose properties were
' set since the last Reset, and DeleteMe removes by FoodTypeID. clsFoodTypeDBCOL fills a list with
' every row of a query, for example all rows sharing one Group. Group is written as [Group] in SQL
' text because it is a reserved word there.
#Region "Class: clsFoodTypeDB"
Option Explicit On
Imports System
Imports System.Data.OleDb
Imports Microsoft.VisualBasic

Public Class clsFoodTypeDB
	Public DBConnect As clsDBConnect
	Private Conn As OleDbConnection
	     
	<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Usage", "CA2214:DoNotCallOverridableMethodsInConstructors")> _
	Public Sub New(ByRef tmpDBConnect As clsDBConnect)
		MyBase.New()
		SetDBConnect(tmpDBConnect)
	End Sub
	    
	''' <summary>
	''' Keeps the wrapper through which all later queries run; calling this again switches later
	''' statements to the new wrapper.
	''' </summary>
	Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
		DBConnect = tmpDBConnect
		Conn = DBConnect.Conn
	End Sub
	    
	''' <summary>
	''' Strings are reset to empty rather than Nothing, so a column skipped by LoadByReader reads
	''' back as an empty string. FoodTypeID has no flag because it only serves as the key.
	''' </summary>
	Public Sub Reset()
		strAmountFormat = System.String.Empty
		blnAmountFormat = False
		strAmountTitle = System.String.Empty
		blnAmountTitle = False
		intFoodTypeID = 0
		strGroup = System.String.Empty
		blnGroup = False
		strTitle = System.String.Empty
		blnTitle = False
	End Sub
	    
	    
	''' <summary>
	''' Each bln field marks whether the string before it was assigned through its property since
	''' the last Reset; Insert and Update skip unmarked columns.
	''' </summary>
	Protected strAmountFormat As String
	Protected blnAmountFormat As Boolean
	Protected strAmountTitle As String
	Protected blnAmountTitle As Boolean
	Protected intFoodTypeID As Long
	Protected strGroup As String
	Protected blnGroup As Boolean
	Protected strTitle As String
	Protected blnTitle As Boolean
	     
	     
	Public Function LoadByFoodTypeID(ByVal valFoodTypeID As Long) As Boolean
		Dim tmpSQL As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpSQL = "Select Top 1 * From tblFoodType Where FoodTypeID = @FoodTypeID"
		 
		tmpOLEDBParamCOL.Add("@FoodTypeID", OleDbType.BigInt, valFoodTypeID, ParameterDirection.Input)
		 
		LoadByFoodTypeID = LoadBySQLQuery(tmpSQL, tmpOLEDBParamCOL)
	End Function
	     
	''' <summary>
	''' Matches Title exactly as passed; if several rows share a title, Top 1 returns only one of
	''' them.
	''' </summary>
	Public Function LoadByTitle(ByVal valTitle As String) As Boolean
		Dim tmpSQL As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpSQL = "Select Top 1 * From tblFoodType Where Title = @Title"
		 
		tmpOLEDBParamCOL.Add("@Title", OleDbType.VarWChar, valTitle, ParameterDirection.Input)
		 
		LoadByTitle = LoadBySQLQuery(tmpSQL, tmpOLEDBParamCOL)
	End Function
	    
	Public Function LoadFirst() As Boolean
		Dim tmpSQL As String
		tmpSQL = "Select Top 1 * From tblFoodType"
		Return LoadBySQLQuery(tmpSQL)
	End Function
	''' <summary>
	''' Deletes whatever row carries the FoodTypeID held now; on a fresh or reset object that is 0.
	''' </summary>
	Public Sub DeleteMe()
		Dim tmpSQL As String
		Dim tmpSQLParam As String = System.String.Empty
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpOLEDBParamCOL.Add("@PrimaryKey_FoodTypeID", OleDbType.BigInt, intFoodTypeID, ParameterDirection.Input)
		tmpSQL = "Delete From tblFoodType Where FoodTypeID = @PrimaryKey_FoodTypeID"
		CType(DBConnect, clsDBConnect).ExecuteNonQuery(tmpSQL, tmpOLEDBParamCOL)
	End Sub
	     
	''' <summary>
	''' Expects the reader already positioned on a row. Values are written straight into the fields,
	''' so no flag is raised and a following Update sends nothing unless properties are assigned
	''' afterwards.
	''' </summary>
	Public Sub LoadByReader(ByRef objReader As OleDbDataReader)
		          
		Reset()
		          
		Dim tmpReader As OleDbDataReader
		tmpReader = objReader
		         
		If DBConnect.CheckValueIntact(objReader, "AmountFormat", False) Then strAmountFormat = CStr(tmpReader.Item("AmountFormat"))
		If DBConnect.CheckValueIntact(objReader, "AmountTitle", False) Then strAmountTitle = CStr(tmpReader.Item("AmountTitle"))
		' FoodTypeID is converted without the CheckValueIntact guard, so the row must hold a value
		' there.
		intFoodTypeID = CLng(tmpReader.Item("FoodTypeID"))
		' Here Group is only a reader column name, not SQL text, so no brackets are needed.
		If DBConnect.CheckValueIntact(objReader, "Group", False) Then strGroup = CStr(tmpReader.Item("Group"))
		If DBConnect.CheckValueIntact(objReader, "Title", False) Then strTitle = CStr(tmpReader.Item("Title"))
		         
		tmpReader = Nothing
	End Sub
	     
	''' <summary>
	''' Returns True and fills the object from the first row, or resets it and returns False when
	''' the query yields nothing.
	''' </summary>
	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean
		LoadBySQLQuery = False
		Dim mDataReader As OleDbDataReader
		mDataReader = DBConnect.SelectSQL(SQLQuery)
		        
		If mDataReader.Read Then
			LoadByReader(mDataReader)
			LoadBySQLQuery = True
		Else
			Reset()
		End If
		mDataReader.Close()
	End Function
	''' <summary>
	''' Parameterised variant that LoadByFoodTypeID and LoadByTitle use; the parameters are sent
	''' with CommandType.Text.
	''' </summary>
	Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean
		LoadBySQLQuery = False
		Dim mDataReader As OleDbDataReader
		mDataReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		        
		If mDataReader.Read Then
			LoadByReader(mDataReader)
			LoadBySQLQuery = True
		Else
			Reset()
		End If
		mDataReader.Close()
	End Function
	         
	         
	Public Sub Insert()
		Dim tmpSQL As String
		Dim SQLColNames As String = System.String.Empty
		Dim SQLColValues As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		     
		If blnAmountFormat Then
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			SQLColNames = SQLColNames & "AmountFormat"
			SQLColValues = SQLColValues & "@AmountFormat"
			tmpOLEDBParamCOL.Add("@AmountFormat", OleDbType.VarWChar, strAmountFormat, ParameterDirection.Input)
		End If
		    
		If blnAmountTitle Then
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			SQLColNames = SQLColNames & "AmountTitle"
			SQLColValues = SQLColValues & "@AmountTitle"
			tmpOLEDBParamCOL.Add("@AmountTitle", OleDbType.VarWChar, strAmountTitle, ParameterDirection.Input)
		End If
		    
		If blnGroup Then
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			' Bracketed because Group is a reserved word in SQL; the placeholder @Group needs no
			' brackets.
			SQLColNames = SQLColNames & "[Group]"
			SQLColValues = SQLColValues & "@Group"
			tmpOLEDBParamCOL.Add("@Group", OleDbType.VarWChar, strGroup, ParameterDirection.Input)
		End If
		    
		If blnTitle Then
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			SQLColNames = SQLColNames & "Title"
			SQLColValues = SQLColValues & "@Title"
			tmpOLEDBParamCOL.Add("@Title", OleDbType.VarWChar, strTitle, ParameterDirection.Input)
		End If
		     
		tmpSQL = "INSERT INTO tblFoodType" & vbNewLine _
			& "(" & SQLColNames & ")" & vbNewLine _
			& "Values" & vbNewLine _
			& "(" & SQLColValues & ")"
		DBConnect.ExecuteNonQuery(tmpSQL, tmpOLEDBParamCOL)
	End Sub
	      
	Public Sub Update()
		Dim tmpSQL As String
		Dim tmpSQLParam As String = System.String.Empty
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		 
		If blnAmountFormat Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			tmpSQLParam = tmpSQLParam & "AmountFormat = @AmountFormat"
			tmpOLEDBParamCOL.Add("@AmountFormat", OleDbType.VarWChar, strAmountFormat, ParameterDirection.Input)
		End If
		 
		If blnAmountTitle Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			tmpSQLParam = tmpSQLParam & "AmountTitle = @AmountTitle"
			tmpOLEDBParamCOL.Add("@AmountTitle", OleDbType.VarWChar, strAmountTitle, ParameterDirection.Input)
		End If
		 
		If blnGroup Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			' Same bracketing as in Insert, so the column name is not read as the GROUP keyword.
			tmpSQLParam = tmpSQLParam & "[Group] = @Group"
			tmpOLEDBParamCOL.Add("@Group", OleDbType.VarWChar, strGroup, ParameterDirection.Input)
		End If
		 
		If blnTitle Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			tmpSQLParam = tmpSQLParam & "Title = @Title"
			tmpOLEDBParamCOL.Add("@Title", OleDbType.VarWChar, strTitle, ParameterDirection.Input)
		End If
		 
		' Added last so the parameter order matches the placeholder order, with the WHERE key at
		' the end of the statement.
		tmpOLEDBParamCOL.Add("@PrimaryKey_FoodTypeID", OleDbType.BigInt, intFoodTypeID, ParameterDirection.Input)
		' Skips the database call entirely when no property was set.
		If tmpSQLParam.Length = 0 Then Exit Sub
		tmpSQL = "Update tblFoodType" & _
				" Set " & tmpSQLParam & _
				" Where FoodTypeID = @PrimaryKey_FoodTypeID"
		DBConnect.ExecuteNonQuery(tmpSQL, tmpOLEDBParamCOL)
	End Sub
	     
	         
	     
	Public Property AmountFormat() As String
		Get
			AmountFormat = strAmountFormat
		End Get
			     
		Set(ByVal Value As String)
			strAmountFormat = Value
			blnAmountFormat = True
		End Set
	End Property
	    
	Public Property AmountTitle() As String
		Get
			AmountTitle = strAmountTitle
		End Get
			     
		Set(ByVal Value As String)
			strAmountTitle = Value
			blnAmountTitle = True
		End Set
	End Property
	    
	''' <summary>
	''' Selects the row that Update and DeleteMe touch; it raises no flag and is never sent as a
	''' column value.
	''' </summary>
	Public Property FoodTypeID() As Long
		Get
			FoodTypeID = intFoodTypeID
		End Get
			     
		Set(ByVal Value As Long)
			intFoodTypeID = Value
		End Set
	End Property
	    
	Public Property Group() As String
		Get
			Group = strGroup
		End Get
			     
		Set(ByVal Value As String)
			strGroup = Value
			blnGroup = True
		End Set
	End Property
	    
	Public Property Title() As String
		Get
			Title = strTitle
		End Get
			     
		Set(ByVal Value As String)
			strTitle = Value
			blnTitle = True
		End Set
	End Property
	     
End Class
''' <summary>
''' List of clsFoodTypeDB items filled from a query; each load empties the list first and returns
''' the row count.
''' </summary>
Public Class clsFoodTypeDBCOL
	Inherits CollectionBase 
	Public DBConnect As clsDBConnect
	Private Conn As OleDbConnection
	     
	<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Usage", "CA2214:DoNotCallOverridableMethodsInConstructors")> _
	Public Sub New(ByRef tmpDBConnect As clsDBConnect)
		MyBase.New()
		SetDBConnect(tmpDBConnect)
	End Sub
	    
	Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
		DBConnect = tmpDBConnect
		Conn = DBConnect.Conn
	End Sub
	    
	Public Sub Reset()
		List.Clear()
	End Sub
	    
	Public Function LoadByGroup(ByVal valGroup As String) As Integer
		Dim tmpSQL As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		' [Group] is bracketed for the same reserved-word reason as in clsFoodTypeDB; every row
		' with that Group is loaded.
		tmpSQL = "Select * From tblFoodType Where [Group] = @Group"
		 
		tmpOLEDBParamCOL.Add("@Group", OleDbType.VarWChar, valGroup, ParameterDirection.Input)
		 
		Return LoadBySQLQuery(tmpSQL, tmpOLEDBParamCOL)
	End Function
	     
	''' <summary>
	''' LoadByReader appends through this method, so a derived collection that overrides it sees
	''' every loaded item.
	''' </summary>
	Public Overridable Sub Add(ByRef NewClass As clsFoodTypeDB)
		List.Add(NewClass)
	End Sub
	         
	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
		Dim mDataReader As OleDbDataReader
		mDataReader = DBConnect.SelectSQL(SQLQuery)
		Return LoadByReader(mDataReader)
	End Function
	  
	Public Function LoadALL() As Integer
		Return LoadBySQLQuery("Select * From tblFoodType")
	End Function
		     
	Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
		Dim mDataReader As OleDbDataReader
		mDataReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		Return LoadByReader(mDataReader)
		         
	End Function
	''' <summary>
	''' Overridable factory for items; a derived collection can return a derived type, and each item
	''' shares this collection's clsDBConnect.
	''' </summary>
	Public Overridable Function GetNewObject() As clsFoodTypeDB
		GetNewObject = New clsFoodTypeDB(DBConnect)
	End Function
	    
	''' <summary>
	''' Clears the list, then builds one item per row and appends it through Add, counting rows; the
	''' reader is closed after the last row and the count is returned, 0 for an empty result.
	''' </summary>
	Public Function LoadByReader(ByRef objReader As OleDbDataReader) As Integer
		Dim tmpCOUNT As Integer = 0
		Reset()
		Dim tmpFoodType As clsFoodTypeDB
		 
		While objReader.Read
			tmpFoodType = GetNewObject()
			tmpFoodType.LoadByReader(objReader)
			Add(tmpFoodType)
			tmpCOUNT = tmpCOUNT + 1
		End While
		objReader.Close()
		Return tmpCOUNT
	End Function
	     
	''' <summary>
	''' Casts the stored object back to clsFoodTypeDB; an index outside 0 to Count - 1 throws from
	''' CollectionBase.
	''' </summary>
	Public Default Property Item(ByVal Index As Integer) As clsFoodTypeDB
		Get
			Return CType(List.Item(Index), clsFoodTypeDB)
		End Get
		Set(ByVal Value As clsFoodTypeDB)
			List(Index) = Value
		End Set
	End Property
	     
End Class
#End Region
