' Loads an ideal-weight row by height and gender, converts its pound values to kilograms, and
' derives weight thresholds from them. Low and High pick the small, medium or large column for a
' body frame. W2 and W3 apply Low and High to the object's own Frame. WE is their midpoint, and
' W1, W4 and W5 are fixed multiples of WE, so all of them change whenever Frame or the loaded row
' changes.
Imports Dordania.Global.Types
Imports Dordania.Application.DB.Direct
Imports System.Data.OleDb

Public Class clsIdleWeight
    Inherits clsIdleWeightDB
    Public Sub New(ByRef tmpDBConnect As clsDBConnect)
        MyBase.New(tmpDBConnect)
    End Sub

    Public Shared Function PoundsToKilograms(Pounds As Single) As Single
        ' The factor converts pounds to kilograms, so 150 pounds becomes about 68.04.
        Return Pounds * 0.45359237
    End Function
    ''' <summary>
    ''' Any frame value other than the three handled returns 0, because the getter exits without a
    ''' Return.
    ''' </summary>
    Default Public ReadOnly Property Low(ByVal Frame As enmBodyFrame) As Single
        Get
            Select Case Frame
                Case enmBodyFrame.Small
                    Return clsIdleWeight.PoundsToKilograms(Me.SmallLow)
                Case enmBodyFrame.Medium
                    Return clsIdleWeight.PoundsToKilograms(Me.MediumLow)
                Case enmBodyFrame.Large
                    Return clsIdleWeight.PoundsToKilograms(Me.LargeLow)
            End Select
        End Get
    End Property
    ''' <summary>
    ''' This follows the same column choice as Low and also yields 0 for an unhandled frame.
    ''' </summary>
    Public ReadOnly Property High(ByVal Frame As enmBodyFrame) As Single
        Get
            Select Case Frame
                Case enmBodyFrame.Small
                    Return clsIdleWeight.PoundsToKilograms(Me.SmallHigh)
                Case enmBodyFrame.Medium
                    Return clsIdleWeight.PoundsToKilograms(Me.MediumHigh)
                Case enmBodyFrame.Large
                    Return clsIdleWeight.PoundsToKilograms(Me.LargeHigh)
            End Select
        End Get
        End Property
    Public ReadOnly Property W1() As Single
        Get
            ' W1 is 0.65 × WE. With Low 60 kg and High 70 kg, WE is 65, so W1 is 42.25, W4 is
            ' 81.25 and W5 is 94.25.
            Return (Me.W3 + Me.W2) / 2 * 0.65
        End Get
    End Property
    Public ReadOnly Property W2() As Single
        Get
            Return Me.Low(Me.Frame)
        End Get
    End Property
    Public ReadOnly Property WE() As Single
        Get
            Return (Me.W3 + Me.W2) / 2
        End Get
    End Property
    Public ReadOnly Property W3() As Single
        Get
            Return Me.High(Me.Frame)
        End Get
    End Property
    Public ReadOnly Property W4() As Single
        Get
            Return (Me.W3 + Me.W2) / 2 * 1.25
        End Get
    End Property

    Public ReadOnly Property W5() As Single
        Get
            Return (Me.W3 + Me.W2) / 2 * 1.45
        End Get
    End Property

    Public Function LoadByHeightGender(ByVal valHeight As Integer, ByVal valGender As enmGender) As Boolean
        Dim PrmCol As New clsOLEDBParamCOL
        Dim SQL As String
        ' Top 1 limits the load to a single row even when more than one height band matches.
        SQL = "Select Top 1 * From tblIdleWeight Where StartHeight <= @Height AND EndHeight >= @Height AND Gender = @Gender"
        PrmCol.Add("@Height", OleDbType.Integer, valHeight, ParameterDirection.Input)
        PrmCol.Add("@Gender", OleDbType.TinyInt, CInt(valGender), ParameterDirection.Input)
        Return LoadBySQLQuery(SQL, PrmCol)
    End Function
End Class
