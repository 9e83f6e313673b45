' Stand-in for the outside chart library Graphing.V2, which is not in the tree: only the pie chart
' the program draws (Pie.PieChart, Pie.PieSlice and Render.DrawChart), drawn with System.Drawing.

Namespace Pie

    Public Class PieSlice
        Public Value As Double
        Public Color As Color

        Public Sub New(ByVal Value As Double, ByVal Color As Color)
            Me.Value = Value
            Me.Color = Color
        End Sub
    End Class

    Public Class PieChart
        Public ImageSize As New Size(100, 100)
        ''' <summary>
        ''' Kept as set; the image always has ImageSize.
        ''' </summary>
        Public AutoSize As Boolean
        ''' <summary>
        ''' The background colour of the image.
        ''' </summary>
        Public Color As Color = Color.White
        ''' <summary>
        ''' Draws a black outline round the pie.
        ''' </summary>
        Public GraphBorder As Boolean
        Public ReadOnly PieSliceCollection As New List(Of PieSlice)
    End Class

End Namespace

Public Module Render

    ''' <summary>
    ''' Draws the slices clockwise from twelve o'clock, each by its share of the total. Slices that
    ''' are not above zero are left out.
    ''' </summary>
    Public Function DrawChart(ByVal Chart As Pie.PieChart) As Image
        Dim Bmp As New Bitmap(Chart.ImageSize.Width, Chart.ImageSize.Height)
        Dim Total As Double = 0
        For Each Slice As Pie.PieSlice In Chart.PieSliceCollection
            If Slice.Value > 0 Then Total += Slice.Value
        Next

        Using g As Graphics = Graphics.FromImage(Bmp)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.Clear(Chart.Color)
            Dim Area As New Rectangle(1, 1, Bmp.Width - 3, Bmp.Height - 3)
            Dim Angle As Single = -90
            If Total > 0 Then
                For Each Slice As Pie.PieSlice In Chart.PieSliceCollection
                    If Slice.Value > 0 Then
                        Dim Sweep As Single = CSng(Slice.Value / Total * 360)
                        Using b As New SolidBrush(Slice.Color)
                            g.FillPie(b, Area, Angle, Sweep)
                        End Using
                        Angle += Sweep
                    End If
                Next
            End If
            If Chart.GraphBorder Then g.DrawEllipse(Pens.Black, Area)
        End Using

        Return Bmp
    End Function

End Module
