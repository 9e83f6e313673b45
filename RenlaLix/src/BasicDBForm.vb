' A base form whose Load handler fixes the window's size with a single fixed border and no
' maximize button, then calls InitializeDBConnect each time the form loads.
Imports Dordania.Application.DB.Interface
Imports Dordania.Application.Protect
Imports Dordania.Application.DB.Direct

Public Class BasicDBForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub BasicDBForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        InitializeDBConnect()
    End Sub
End Class
