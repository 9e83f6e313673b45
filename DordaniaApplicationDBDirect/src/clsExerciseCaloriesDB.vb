' Maps rows of tblExerciseCalories to objects and back. clsExerciseCaloriesDB holds one row: its
' Load methods build a parameterised SELECT, run it through the shared clsDBConnect and copy the
' first row in via LoadByReader. Insert and Update write only the columns whose property setter
' was called since the last Reset, and DeleteMe removes the row by ExerciseID.
' clsExerciseCaloriesDBCOL runs a query and turns each row of the reader into a new item through
' GetNewObject, replacing whatever the list held. Both classes send every statement through the
' clsDBConnect given to the constructor.
#Region "Class: clsExerciseCaloriesDB"
Option Explicit On
Imports System
Imports System.Data.OleDb
Imports Microsoft.VisualBasic

Public Class clsExerciseCaloriesDB
	Public DBConnect As clsDBConnect
	Private Conn As OleDbConnection
	     
	<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Usage", "CA2214:DoNotCallOverridableMethodsInConstructors")> _
	Public Sub New(ByRef tmpDBConnect As clsDBConnect)
		MyBase.New()
		SetDBConnect(tmpDBConnect)
	End Sub
	    
	''' <summary>
	''' Can be called again later to point the object at another connection wrapper; every query
	''' after that goes through the new one.
	''' </summary>
	Public Sub SetDBConnect(ByRef tmpDBConnect As clsDBConnect)
		DBConnect = tmpDBConnect
		Conn = DBConnect.Conn
	End Sub
	    
	''' <summary>
	''' Clears every value and every changed-flag. ExerciseID has no flag because it is only the
	''' WHERE key of Update and DeleteMe and is never written as a column.
	''' </summary>
	Public Sub Reset()
		dblCalories = 0
		blnCalories = False
		strDescription = System.String.Empty
		blnDescription = False
		intExerciseID = 0
		strExerciseKey = System.String.Empty
		blnExerciseKey = False
	End Sub
	    
	    
	''' <summary>
	''' Each bln field records whether the matching property was set since the last Reset; Insert
	''' and Update include a column only when its flag is True.
	''' </summary>
	Protected dblCalories As Double
	Protected blnCalories As Boolean
	Protected strDescription As String
	Protected blnDescription As Boolean
	Protected intExerciseID As Long
	Protected strExerciseKey As String
	Protected blnExerciseKey As Boolean
	     
	     
	Public Function LoadByExerciseKey(ByVal valExerciseKey As String) As Boolean
		Dim tmpSQL As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpSQL = "Select Top 1 * From tblExerciseCalories Where ExerciseKey = @ExerciseKey"
		 
		tmpOLEDBParamCOL.Add("@ExerciseKey", OleDbType.VarWChar, valExerciseKey, ParameterDirection.Input)
		 
		LoadByExerciseKey = LoadBySQLQuery(tmpSQL, tmpOLEDBParamCOL)
	End Function
	     
	Public Function LoadByExerciseID(ByVal valExerciseID As Long) As Boolean
		Dim tmpSQL As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpSQL = "Select Top 1 * From tblExerciseCalories Where ExerciseID = @ExerciseID"
		 
		tmpOLEDBParamCOL.Add("@ExerciseID", OleDbType.BigInt, valExerciseID, ParameterDirection.Input)
		 
		LoadByExerciseID = LoadBySQLQuery(tmpSQL, tmpOLEDBParamCOL)
	End Function
	    
	Public Function LoadFirst() As Boolean
		Dim tmpSQL As String
		tmpSQL = "Select Top 1 * From tblExerciseCalories"
		Return LoadBySQLQuery(tmpSQL)
	End Function
	''' <summary>
	''' Deletes by the in-memory key only. On a fresh or reset object intExerciseID is 0, so the
	''' statement targets ExerciseID = 0.
	''' </summary>
	Public Sub DeleteMe()
		Dim tmpSQL As String
		Dim tmpSQLParam As String = System.String.Empty
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		tmpOLEDBParamCOL.Add("@PrimaryKey_ExerciseID", OleDbType.BigInt, intExerciseID, ParameterDirection.Input)
		tmpSQL = "Delete From tblExerciseCalories Where ExerciseID = @PrimaryKey_ExerciseID"
		CType(DBConnect, clsDBConnect).ExecuteNonQuery(tmpSQL, tmpOLEDBParamCOL)
	End Sub
	     
	''' <summary>
	''' Copies the reader's current row into the fields, so the caller must already have called
	''' Read. Fields are assigned directly rather than through the properties, so after loading
	''' every changed-flag is False and a following Update sends nothing until a property is set.
	''' </summary>
	Public Sub LoadByReader(ByRef objReader As OleDbDataReader)
		          
		Reset()
		          
		Dim tmpReader As OleDbDataReader
		tmpReader = objReader
		         
		' Calories and Description are converted only when CheckValueIntact passes, otherwise they
		' keep the values left by Reset; ExerciseID and ExerciseKey are converted unconditionally,
		' so the row must hold values there.
		If DBConnect.CheckValueIntact(objReader, "Calories", False) Then dblCalories = CDbl(tmpReader.Item("Calories"))
		If DBConnect.CheckValueIntact(objReader, "Description", False) Then strDescription = CStr(tmpReader.Item("Description"))
		intExerciseID = CLng(tmpReader.Item("ExerciseID"))
		strExerciseKey = CStr(tmpReader.Item("ExerciseKey"))
		         
		tmpReader = Nothing
	End Sub
	     
	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Boolean
		LoadBySQLQuery = False
		Dim mDataReader As OleDbDataReader
		mDataReader = DBConnect.SelectSQL(SQLQuery)
		        
		Try
			' Only the first row is used. With no row the object is reset and the result stays
			' False, and the Finally closes the reader even if LoadByReader throws.
			If mDataReader.Read Then
				LoadByReader(mDataReader)
				LoadBySQLQuery = True
			Else
				Reset()
			End If
		Finally
			mDataReader.Close()
		End Try
	End Function
	''' <summary>
	''' Same flow as the overload above, but the query is sent with the given parameters as
	''' CommandType.Text.
	''' </summary>
	Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Boolean
		LoadBySQLQuery = False
		Dim mDataReader As OleDbDataReader
		mDataReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		        
		Try
			If mDataReader.Read Then
				LoadByReader(mDataReader)
				LoadBySQLQuery = True
			Else
				Reset()
			End If
		Finally
			mDataReader.Close()
		End Try
	End Function
	         
	         
	Public Sub Insert()
		Dim tmpSQL As String
		Dim SQLColNames As String = System.String.Empty
		Dim SQLColValues As String
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		     
		If blnCalories Then
			' The separator is added only once a column is already present, so the first column
			' gets no leading comma.
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			SQLColNames = SQLColNames & "Calories"
			SQLColValues = SQLColValues & "@Calories"
			tmpOLEDBParamCOL.Add("@Calories", OleDbType.Double, dblCalories, ParameterDirection.Input)
		End If
		    
		If blnDescription Then
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			SQLColNames = SQLColNames & "Description"
			SQLColValues = SQLColValues & "@Description"
			tmpOLEDBParamCOL.Add("@Description", OleDbType.VarWChar, strDescription, ParameterDirection.Input)
		End If
		    
		If blnExerciseKey Then
			If SQLColNames.Length > 0 Then
				SQLColNames = SQLColNames & " , "
				SQLColValues = SQLColValues & " , "
			End If
			SQLColNames = SQLColNames & "ExerciseKey"
			SQLColValues = SQLColValues & "@ExerciseKey"
			tmpOLEDBParamCOL.Add("@ExerciseKey", OleDbType.VarWChar, strExerciseKey, ParameterDirection.Input)
		End If
		     
		tmpSQL = "INSERT INTO tblExerciseCalories" & vbNewLine _
			& "(" & SQLColNames & ")" & vbNewLine _
			& "Values" & vbNewLine _
			& "(" & SQLColValues & ")"
		DBConnect.ExecuteNonQuery(tmpSQL, tmpOLEDBParamCOL)
	End Sub
	      
	Public Sub Update()
		Dim tmpSQL As String
		Dim tmpSQLParam As String = System.String.Empty
		Dim tmpOLEDBParamCOL As New clsOLEDBParamCOL
		 
		If blnCalories Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			tmpSQLParam = tmpSQLParam & "Calories = @Calories"
			tmpOLEDBParamCOL.Add("@Calories", OleDbType.Double, dblCalories, ParameterDirection.Input)
		End If
		 
		If blnDescription Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			tmpSQLParam = tmpSQLParam & "Description = @Description"
			tmpOLEDBParamCOL.Add("@Description", OleDbType.VarWChar, strDescription, ParameterDirection.Input)
		End If
		 
		If blnExerciseKey Then
			If tmpSQLParam.Length > 0 Then tmpSQLParam = tmpSQLParam & " , "
			tmpSQLParam = tmpSQLParam & "ExerciseKey = @ExerciseKey"
			tmpOLEDBParamCOL.Add("@ExerciseKey", OleDbType.VarWChar, strExerciseKey, ParameterDirection.Input)
		End If
		 
		' The key parameter is added last so parameter order follows placeholder order in the
		' statement, which matters where the OLE DB provider binds by position.
		tmpOLEDBParamCOL.Add("@PrimaryKey_ExerciseID", OleDbType.BigInt, intExerciseID, ParameterDirection.Input)
		' With no flagged property there is nothing to set, so no statement is sent.
		If tmpSQLParam.Length = 0 Then Exit Sub
		tmpSQL = "Update tblExerciseCalories" & _
				" Set " & tmpSQLParam & _
				" Where ExerciseID = @PrimaryKey_ExerciseID"
		DBConnect.ExecuteNonQuery(tmpSQL, tmpOLEDBParamCOL)
	End Sub
	     
	         
	     
	''' <summary>
	''' Setting this or any other flagged property marks the column for the next Insert or Update;
	''' reading it marks nothing.
	''' </summary>
	Public Property Calories() As Double
		Get
			Calories = dblCalories
		End Get
			     
		Set(ByVal Value As Double)
			dblCalories = Value
			blnCalories = True
		End Set
	End Property
	    
	Public Property Description() As String
		Get
			Description = strDescription
		End Get
			     
		Set(ByVal Value As String)
			strDescription = Value
			blnDescription = True
		End Set
	End Property
	    
	''' <summary>
	''' Setting ExerciseID changes which row Update and DeleteMe target, but marks nothing for
	''' writing.
	''' </summary>
	Public Property ExerciseID() As Long
		Get
			ExerciseID = intExerciseID
		End Get
			     
		Set(ByVal Value As Long)
			intExerciseID = Value
		End Set
	End Property
	    
	Public Property ExerciseKey() As String
		Get
			ExerciseKey = strExerciseKey
		End Get
			     
		Set(ByVal Value As String)
			strExerciseKey = Value
			blnExerciseKey = True
		End Set
	End Property
	     
End Class
''' <summary>
''' List of clsExerciseCaloriesDB items filled from a query. Each load replaces the whole list and
''' returns how many rows were read.
''' </summary>
Public Class clsExerciseCaloriesDBCOL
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
	    
	Public Sub Add(ByRef NewClass As clsExerciseCaloriesDB)
		List.Add(NewClass)
	End Sub
	         
	Public Function LoadBySQLQuery(ByVal SQLQuery As String) As Integer
		Dim mDataReader As OleDbDataReader
		mDataReader = DBConnect.SelectSQL(SQLQuery)
		Return LoadByReader(mDataReader)
	End Function
	  
	Public Function LoadALL() As Integer
		Return LoadBySQLQuery("Select * From tblExerciseCalories")
	End Function
		     
	Public Function LoadBySQLQuery(ByVal SQLQuery As String, ByRef OLEDBParam As clsOLEDBParamCOL) As Integer
		Dim mDataReader As OleDbDataReader
		mDataReader = DBConnect.SelectSQL(SQLQuery, OLEDBParam, CommandType.Text)
		Return LoadByReader(mDataReader)
		         
	End Function
	''' <summary>
	''' Overridable factory for list items, so a derived collection can fill itself with a derived
	''' item type. Each item shares this collection's clsDBConnect.
	''' </summary>
	Public Overridable Function GetNewObject() As clsExerciseCaloriesDB
		GetNewObject = New clsExerciseCaloriesDB(DBConnect)
	End Function
	    
	''' <summary>
	''' Clears the list, then for each row creates an item, lets it copy the current row and appends
	''' it. The reader is closed in Finally and cannot be read again afterwards; an empty result
	''' leaves an empty list and returns 0.
	''' </summary>
	Public Function LoadByReader(ByRef objReader As OleDbDataReader) As Integer
		Dim tmpCOUNT As Integer = 0
		Reset()
		Dim tmpExerciseCalories As clsExerciseCaloriesDB
		 
		Try
			While objReader.Read
				tmpExerciseCalories = GetNewObject()
				tmpExerciseCalories.LoadByReader(objReader)
				Add(tmpExerciseCalories)
				tmpCOUNT = tmpCOUNT + 1
			End While
		Finally
			objReader.Close()
		End Try
		Return tmpCOUNT
	End Function
	     
	''' <summary>
	''' Typed access to the underlying list; an index outside 0 to Count - 1 throws from
	''' CollectionBase.
	''' </summary>
	Public Default Property Item(ByVal Index As Integer) As clsExerciseCaloriesDB
		Get
			Return CType(List.Item(Index), clsExerciseCaloriesDB)
		End Get
		Set(ByVal Value As clsExerciseCaloriesDB)
			List(Index) = Value
		End Set
	End Property
	     
End Class
#End Region
