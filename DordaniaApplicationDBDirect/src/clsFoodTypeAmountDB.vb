' Reads and writes rows of tblFoodTypeAmount, each holding an Amount, a FoodTypeID and LowBorder
' and HighBorder values, keyed by FoodAmountID. clsFoodTypeAmountDB loads one row by FoodAmountID,
' by the combination of both borders and FoodTypeID, or the first row, and copies it in through
' LoadByReader. Insert and Update send only the columns whose properties were set since the last
' Reset, and DeleteMe removes by FoodAmountID. clsFoodTypeAmountDBCOL loads every row matching one
' border value or one FoodTypeID into a fresh list. All statements go through the clsDBConnect
' passed to the constructor.
#Region "Class: clsFoodTypeAmountDB"
Option Explicit On
Imports System
Imports System.Data.OleDb
Imports Microsoft.VisualBasic

Public Class clsFoodTypeAmountDB
	Public DBConnect As clsDBConnect
	Private Conn As OleDbConnection
	     
	<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Usage", "CA2214:DoNotCallOverridableMethodsInConstructors")> _
	Public Sub New(ByRef tmpDBConnect As clsDBConnect)
		MyBase.New()
		SetDBConnect(tmpDBConnect)
	End Sub
	    
	''' <summary>
	''' Stores the wrapper used by every later query; calling this again redirects subsequent
	''' statements to the new wrapper.
	''' </summary>
	Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
		DBConnect = tmpDBConnect
		Conn = DBConnect.Conn
	End Sub
	    
	''' <summary>
	''' FoodAmountID is cleared but has no flag: it is only the WHERE key of Update and DeleteMe and
	''' is never written as a column.
	''' </summary>
	Public Sub Reset()
		dblAmount = 0
		blnAmount = False
		intFoodAmountID = 0
		intFoodTypeID = 0
		blnFoodTypeID = False
		intHighBorder = 0
		blnHighBorder = False
		intLowBorder = 0
		blnLowBorder = False
	End Sub
	    
	    
	''' <summary>
	''' Each bln flag pairs with the value above it and turns True only through a property setter;
	''' Insert and Update read the flags to decide which columns to send.
	''' </summary>
	Protected dblAmount As Double
	Protected blnAmount As Boolean
	Protected intFoodAmountID As Long
	Protected intFoodTypeID As Long
	Protected blnFoodTypeID As Boolean
	Protected intHighBorder As Long
	Protected blnHighBorder As Boolean
	Protected intLowBorder As Long
	Protected blnLowBorder As Boolean
	     
	     
	''' <summary>
	''' Matches all three columns at once, with the parameters added in the same order as their
	''' placeholders in the WHERE clause. If several rows match, Top 1 keeps just one and, with no
	''' ORDER BY, which one is left to the database.
	''' </summary>
	Public Function LoadByLowBorderHighBorderFoodTypeID(ByVal valLowBorder As Long, ByVal valHighBorder As Long, ByVal valFoodTypeID As Long) As Boolean
		Dim tmpSQL As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpSQL = "Select Top 1 * From tblFoodTypeAmount Where LowBorder = @LowBorder AND HighBorder = @HighBorder AND FoodTypeID = @FoodTypeID"
		 
		tmpOLEDBParamCOL.Add("@LowBorder", OleDbType.BigInt, valLowBorder, ParameterDirection.Input)
		 
		tmpOLEDBParamCOL.Add("@HighBorder", OleDbType.BigInt, valHighBorder, ParameterDirection.Input)
		 
		tmpOLEDBParamCOL.Add("@FoodTypeID", OleDbType.BigInt, valFoodTypeID, ParameterDirection.Input)
		 
		LoadByLowBorderHighBorderFoodTypeID = LoadBySQLQuery(tmpSQL, tmpOLEDBParamCOL)
	End Function
	     
	Public Function LoadByFoodAmountID(ByVal valFoodAmountID As Long) As Boolean
		Dim tmpSQL As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpSQL = "Select Top 1 * From tblFoodTypeAmount Where FoodAmountID = @FoodAmountID"
		 
		tmpOLEDBParamCOL.Add("@FoodAmountID", OleDbType.BigInt, valFoodAmountID, ParameterDirection.Input)
		 
		LoadByFoodAmountID = LoadBySQLQuery(tmpSQL, tmpOLEDBParamCOL)
	End Function
	    
	Public Function LoadFirst() As Boolean
		Dim tmpSQL As String
		tmpSQL = "Select Top 1 * From tblFoodTypeAmount"
		Return LoadBySQLQuery(tmpSQL)
	End Function
	''' <summary>
	''' Uses the FoodAmountID currently held. After Reset or on a fresh object that is 0, so the
	''' delete targets FoodAmountID = 0.
	''' </summary>
	Public Sub DeleteMe()
		Dim tmpSQL As String
		Dim tmpSQLParam As String = System.String.Empty
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpOLEDBParamCOL.Add("@PrimaryKey_FoodAmountID", OleDbType.BigInt, intFoodAmountID, ParameterDirection.Input)
		tmpSQL = "Delete From tblFoodTypeAmount Where FoodAmountID = @PrimaryKey_FoodAmountID"
		CType(DBConnect, clsDBConnect).ExecuteNonQuery(tmpSQL, tmpOLEDBParamCOL)
	End Sub
	     
	''' <summary>
	''' Must be called with the reader already positioned on a row. Values go straight into the
	''' fields, bypassing the setters, so the object comes out with no flags set and a later Update
	''' sends nothing unless properties are assigned.
	''' </summary>
	Public Sub LoadByReader(ByRef objReader As OleDbDataReader)
		          
		Reset()
		          
		Dim tmpReader As OleDbDataReader
		tmpReader = objReader
		         
		If DBConnect.CheckValueIntact(objReader, "Amount", False) Then dblAmount = CDbl(tmpReader.Item("Amount"))
		' FoodAmountID is read without the CheckValueIntact guard, so the row must carry a value
		' there; each guarded column that fails the check keeps the 0 left by Reset.
		intFoodAmountID = CLng(tmpReader.Item("FoodAmountID"))
		If DBConnect.CheckValueIntact(objReader, "FoodTypeID", False) Then intFoodTypeID = CLng(tmpReader.Item("FoodTypeID"))
		If DBConnect.CheckValueIntact(objReader, "HighBorder", False) Then intHighBorder = CLng(tmpReader.Item("HighBorder"))
		If DBConnect.CheckValueIntact(objReader, "LowBorder", False) Then intLowBorder = CLng(tmpReader.Item("LowBorder"))
		         
		tmpReader = Nothing
	End Sub
	     
	''' <summary>
	''' Returns True and fills the object when the query yields a row; otherwise clears the object
	''' and returns False. Rows after the first are ignored.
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
		' Closed after the branch; LoadByReader has already copied everything it needs from the
		' current row.
		mDataReader.Close()
	End Function
	''' <summary>
	''' Parameterised variant used by the LoadBy methods; it differs from the overload above only in
	''' passing the parameter collection and CommandType.Text.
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
		     
		If blnAmount Then
			' Separators are added only after the first included column, keeping the names and the
			' placeholders aligned position for position.
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			SQLColNames = SQLColNames & "Amount"
			SQLColValues = SQLColValues & "@Amount"
			tmpOLEDBParamCOL.Add("@Amount", OleDbType.Double, dblAmount, ParameterDirection.Input)
		End If
		    
		If blnFoodTypeID Then
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			SQLColNames = SQLColNames & "FoodTypeID"
			SQLColValues = SQLColValues & "@FoodTypeID"
			tmpOLEDBParamCOL.Add("@FoodTypeID", OleDbType.BigInt, intFoodTypeID, ParameterDirection.Input)
		End If
		    
		If blnHighBorder Then
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			SQLColNames = SQLColNames & "HighBorder"
			SQLColValues = SQLColValues & "@HighBorder"
			tmpOLEDBParamCOL.Add("@HighBorder", OleDbType.BigInt, intHighBorder, ParameterDirection.Input)
		End If
		    
		If blnLowBorder Then
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			SQLColNames = SQLColNames & "LowBorder"
			SQLColValues = SQLColValues & "@LowBorder"
			tmpOLEDBParamCOL.Add("@LowBorder", OleDbType.BigInt, intLowBorder, ParameterDirection.Input)
		End If
		     
		tmpSQL = "INSERT INTO tblFoodTypeAmount" & vbNewLine _
			& "(" & SQLColNames & ")" & vbNewLine _
			& "Values" & vbNewLine _
			& "(" & SQLColValues & ")"
		DBConnect.ExecuteNonQuery(tmpSQL, tmpOLEDBParamCOL)
	End Sub
	      
	Public Sub Update()
		Dim tmpSQL As String
		Dim tmpSQLParam As String = System.String.Empty
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		 
		If blnAmount Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			tmpSQLParam = tmpSQLParam & "Amount = @Amount"
			tmpOLEDBParamCOL.Add("@Amount", OleDbType.Double, dblAmount, ParameterDirection.Input)
		End If
		 
		If blnFoodTypeID Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			tmpSQLParam = tmpSQLParam & "FoodTypeID = @FoodTypeID"
			tmpOLEDBParamCOL.Add("@FoodTypeID", OleDbType.BigInt, intFoodTypeID, ParameterDirection.Input)
		End If
		 
		If blnHighBorder Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			tmpSQLParam = tmpSQLParam & "HighBorder = @HighBorder"
			tmpOLEDBParamCOL.Add("@HighBorder", OleDbType.BigInt, intHighBorder, ParameterDirection.Input)
		End If
		 
		If blnLowBorder Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			tmpSQLParam = tmpSQLParam & "LowBorder = @LowBorder"
			tmpOLEDBParamCOL.Add("@LowBorder", OleDbType.BigInt, intLowBorder, ParameterDirection.Input)
		End If
		 
		' Added after all the SET parameters to match the WHERE clause's position at the end of
		' the statement, which matters where OLE DB binds parameters by position.
		tmpOLEDBParamCOL.Add("@PrimaryKey_FoodAmountID", OleDbType.BigInt, intFoodAmountID, ParameterDirection.Input)
		' Returns before building any SQL when no property was set, so an untouched object causes
		' no database call.
		If tmpSQLParam.Length = 0 Then Exit Sub
		tmpSQL = "Update tblFoodTypeAmount" & _
				" Set " & tmpSQLParam & _
				" Where FoodAmountID = @PrimaryKey_FoodAmountID"
		DBConnect.ExecuteNonQuery(tmpSQL, tmpOLEDBParamCOL)
	End Sub
	     
	         
	     
	Public Property Amount() As Double
		Get
			Amount = dblAmount
		End Get
			     
		Set(ByVal Value As Double)
			dblAmount = Value
			blnAmount = True
		End Set
	End Property
	    
	''' <summary>
	''' Chooses the row Update and DeleteMe act on; setting it raises no flag, so it is never
	''' written.
	''' </summary>
	Public Property FoodAmountID() As Long
		Get
			FoodAmountID = intFoodAmountID
		End Get
			     
		Set(ByVal Value As Long)
			intFoodAmountID = Value
		End Set
	End Property
	    
	''' <summary>
	''' This setter and the other flagged setters below store the value and mark the column for the
	''' next Insert or Update.
	''' </summary>
	Public Property FoodTypeID() As Long
		Get
			FoodTypeID = intFoodTypeID
		End Get
			     
		Set(ByVal Value As Long)
			intFoodTypeID = Value
			blnFoodTypeID = True
		End Set
	End Property
	    
	Public Property HighBorder() As Long
		Get
			HighBorder = intHighBorder
		End Get
			     
		Set(ByVal Value As Long)
			intHighBorder = Value
			blnHighBorder = True
		End Set
	End Property
	    
	Public Property LowBorder() As Long
		Get
			LowBorder = intLowBorder
		End Get
			     
		Set(ByVal Value As Long)
			intLowBorder = Value
			blnLowBorder = True
		End Set
	End Property
	     
End Class
''' <summary>
''' List of clsFoodTypeAmountDB items built from a query. Each load clears the list first and
''' returns the number of rows added.
''' </summary>
Public Class clsFoodTypeAmountDBCOL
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
	    
	''' <summary>
	''' This loader and the two after it each filter on a single column and return every matching
	''' row; a result of 0 leaves the list empty.
	''' </summary>
	Public Function LoadByHighBorder(ByVal valHighBorder As Long) As Integer
		Dim tmpSQL As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpSQL = "Select * From tblFoodTypeAmount Where HighBorder = @HighBorder"
		 
		tmpOLEDBParamCOL.Add("@HighBorder", OleDbType.BigInt, valHighBorder, ParameterDirection.Input)
		 
		Return LoadBySQLQuery(tmpSQL, tmpOLEDBParamCOL)
	End Function
	     
	Public Function LoadByLowBorder(ByVal valLowBorder As Long) As Integer
		Dim tmpSQL As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpSQL = "Select * From tblFoodTypeAmount Where LowBorder = @LowBorder"
		 
		tmpOLEDBParamCOL.Add("@LowBorder", OleDbType.BigInt, valLowBorder, ParameterDirection.Input)
		 
		Return LoadBySQLQuery(tmpSQL, tmpOLEDBParamCOL)
	End Function
	     
	Public Function LoadByFoodTypeID(ByVal valFoodTypeID As Long) As Integer
		Dim tmpSQL As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpSQL = "Select * From tblFoodTypeAmount Where FoodTypeID = @FoodTypeID"
		 
		tmpOLEDBParamCOL.Add("@FoodTypeID", OleDbType.BigInt, valFoodTypeID, ParameterDirection.Input)
		 
		Return LoadBySQLQuery(tmpSQL, tmpOLEDBParamCOL)
	End Function
	     
	Public Sub Add(ByRef NewClass As clsFoodTypeAmountDB)
		List.Add(NewClass)
	End Sub
	         
	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
		Dim mDataReader As OleDbDataReader
		mDataReader = DBConnect.SelectSQL(SQLQuery)
		Return LoadByReader(mDataReader)
	End Function
	  
	Public Function LoadALL() As Integer
		Return LoadBySQLQuery("Select * From tblFoodTypeAmount")
	End Function
		     
	Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
		Dim mDataReader As OleDbDataReader
		mDataReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		Return LoadByReader(mDataReader)
		         
	End Function
	''' <summary>
	''' Overridable so a derived collection can create a derived item type; every new item is bound
	''' to this collection's clsDBConnect.
	''' </summary>
	Public Overridable Function GetNewObject() As clsFoodTypeAmountDB
		GetNewObject = New clsFoodTypeAmountDB(DBConnect)
	End Function
	    
	''' <summary>
	''' Creates one item per row, lets it copy the current row and appends it, counting as it goes.
	''' Any earlier contents are discarded by Reset, and the reader is closed once the rows run out.
	''' </summary>
	Public Function LoadByReader(ByRef objReader As OleDbDataReader) As Integer
		Dim tmpCOUNT As Integer = 0
		Reset()
		Dim tmpFoodTypeAmount As clsFoodTypeAmountDB
		 
		While objReader.Read
			tmpFoodTypeAmount = GetNewObject()
			tmpFoodTypeAmount.LoadByReader(objReader)
			Add(tmpFoodTypeAmount)
			tmpCOUNT = tmpCOUNT + 1
		End While
		objReader.Close()
		Return tmpCOUNT
	End Function
	     
	''' <summary>
	''' Casts the stored object back to clsFoodTypeAmountDB; an index outside 0 to Count - 1 throws
	''' from CollectionBase.
	''' </summary>
	Public Default Property Item(ByVal Index As Integer) As clsFoodTypeAmountDB
		Get
			Return CType(List.Item(Index), clsFoodTypeAmountDB)
		End Get
		Set(ByVal Value As clsFoodTypeAmountDB)
			List(Index) = Value
		End Set
	End Property
	     
End Class
#End Region
