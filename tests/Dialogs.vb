Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' The user at the program's modal windows: a timer hands each new one, in turn, to the next step (fill
''' in, click, answer) and notes the text of each message box. A window no step expects is cancelled.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private ReadOnly Steps As New Queue(Of Action(Of Form))
    Private ReadOnly Seen As New List(Of Form)
    Private ReadOnly Ticker As New Timer With {.Interval = 50}
    Private Failure As String = ""
    Private Since As Date
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ByVal ParamArray Steps() As Action(Of Form))
        For Each S As Action(Of Form) In Steps
            Me.Steps.Enqueue(S)
        Next
        AddHandler Ticker.Tick, AddressOf Tick
        Ticker.Start()
    End Sub

    Public Shared Function Answer(ByVal Result As DialogResult) As Action(Of Form)
        Return Sub(F) F.DialogResult = Result
    End Function

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim Top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(F) F.Modal)
        If Top Is Nothing Then Exit Sub
        If Seen.Contains(Top) Then
            If Now - Since < TimeSpan.FromSeconds(20) Then Exit Sub
            Failure &= "left open: " & Top.Text & vbLf
            Top.DialogResult = DialogResult.Cancel
            Exit Sub
        End If
        Seen.Add(Top) : Since = Now
        ' Mono's message box keeps its text in this field.
        Dim Text As FieldInfo = Top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If Text IsNot Nothing Then Messages.Add(Text.GetValue(Top))
        If Steps.Count = 0 Then
            Failure &= "unexpected: " & Top.Text & " " & Messages.LastOrDefault() & vbLf
            Top.DialogResult = DialogResult.Cancel
            Exit Sub
        End If
        ' The step runs after this tick, so that a window it opens gets ticks of its own.
        Dim [Step] As Action(Of Form) = Steps.Dequeue()
        Top.BeginInvoke(New Action(Sub()
                                       Try
                                           [Step](Top)
                                       Catch ex As Exception
                                           Failure &= ex.ToString() & vbLf
                                           Top.DialogResult = DialogResult.Cancel
                                       End Try
                                   End Sub))
    End Sub

    ''' <summary>
    ''' Every step was taken, none failed, and no other window came.
    ''' </summary>
    Public Sub Done()
        Ticker.Stop()
        Assert.Equal("", Failure)
        Assert.Empty(Steps)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub

    ''' <summary>
    ''' A control or menu item that a form keeps to itself (Friend), by name.
    ''' </summary>
    Public Shared Function Part(ByVal Owner As Object, ByVal Name As String) As Object
        Return Owner.GetType().GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Owner)
    End Function

    ''' <summary>
    ''' Raises a control's event as the mouse does, also on a control the designer hides.
    ''' </summary>
    Public Shared Sub Raise(ByVal Target As Control, ByVal EventName As String, Optional ByVal e As EventArgs = Nothing)
        If e Is Nothing Then e = EventArgs.Empty
        Target.GetType().GetMethod("On" & EventName, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(Target, {e})
    End Sub

End Class
