Imports System.Drawing
Imports Dordania.Global.Charts
Imports Xunit

Public Class ChartTests

    ' The report's bar scale: sections fill their share of the width and the marker sits at its value.
    <Fact>
    Public Sub BarChartDrawsSectionsAndMarkerAtTheirValues()
        Dim Path As String = IO.Path.GetTempFileName()
        Dim Chart As New clsBarChart With {.Width = 530, .Height = 60, .ColorBarHeightStart = 13, .ColorBarHeightEnd = 60, .MiddleBarStart = 20}
        Chart.Create()
        Chart.StartValue = 10
        Chart.MaxValue = 50
        Chart.AddSection(10, 18.5, Color.Red, "תת משקל", "18.5")
        Chart.AddSection(18.5, 50, Color.Lime, "משקל תקין", "")
        Chart.AddMiddleBar(30, Color.Blue, 9, "30.0")
        Chart.Save(Path)

        Using Image As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(Path)))
            Assert.Equal(Color.Red.ToArgb, Image.GetPixel(53, 58).ToArgb)      ' value 14
            Assert.Equal(Color.Lime.ToArgb, Image.GetPixel(463, 58).ToArgb)    ' value 45
            Assert.Equal(Color.Blue.ToArgb, Image.GetPixel(265, 58).ToArgb)    ' the marker at 30
            Assert.Equal(Color.White.ToArgb, Image.GetPixel(463, 2).ToArgb)    ' above the bar
        End Using
        IO.File.Delete(Path)
    End Sub

End Class
