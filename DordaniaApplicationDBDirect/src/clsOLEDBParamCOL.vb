' Keeps an ordered list of OleDbParameter objects for the query methods. The four-argument Add
' builds each parameter through clsDBConnect.GetOLEDBParam and appends it, so the order of Add
' calls becomes the binding order.
Option Explicit On
Imports System.Data.OleDb

Public Class clsOLEDBParamCOL 
 Inherits CollectionBase

	Default Public Property Item(ByVal index As Integer) As OleDbParameter
		Get
			Return CType(List.Item(index), OleDbParameter)
		End Get
		Set(ByVal Value As OleDbParameter)
			List.Item(index) = Value
		End Set
	End Property


	Public Function Add(ByVal valOLEDBParam As OleDbParameter) As Integer
		Return list.Add(valOLEDBParam)
	End Function

	Public Sub Add(ByVal valParameterName As String, ByVal valOLEDBType As OleDbType, ByVal valValue As Object, ByVal valDirection As ParameterDirection)
		Call Add(clsDBConnect.GetOLEDBParam(valParameterName, valOLEDBType, valValue, valDirection))
	End Sub


End Class
