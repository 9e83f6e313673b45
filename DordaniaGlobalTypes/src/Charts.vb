Namespace Global.Dordania.Global.Charts

    ''' <summary>
    ''' A horizontal scale from StartValue (left) to MaxValue (right): coloured sections with a
    ''' label inside and an end label above their right edge, and a marker bar at one value.
    ''' Set the sizes, then Create, then StartValue and MaxValue, then add sections and the marker.
    ''' </summary>
    Public Class clsBarChart
        Public Width As Integer
        Public Height As Integer
        ''' <summary>
        ''' The top and bottom of the coloured bar; the end labels sit above it.
        ''' </summary>
        Public ColorBarHeightStart As Integer
        Public ColorBarHeightEnd As Integer
        ''' <summary>
        ''' The top of the marker bar, which runs down to the bottom of the image.
        ''' </summary>
        Public MiddleBarStart As Integer
        Public BackgroundColor As Color = Color.White
        Public LabelColor As Color = Color.Black
        Public LabelFont As Font = SystemFonts.DefaultFont
        Public StartValue As Single
        Public MaxValue As Single

        Private Bmp As Bitmap
        Private g As Graphics

        Public Sub Create()
            Bmp = New Bitmap(Width, Height)
            g = Graphics.FromImage(Bmp)
            g.Clear(BackgroundColor)
        End Sub

        ''' <summary>
        ''' The X of a value, kept inside the image.
        ''' </summary>
        Private Function XOf(ByVal Value As Single) As Single
            If MaxValue = StartValue Then Return 0
            Return Math.Max(0, Math.Min(Width, (Value - StartValue) / (MaxValue - StartValue) * Width))
        End Function

        Public Sub AddSection(ByVal FromValue As Single, ByVal ToValue As Single, ByVal SectionColor As Color, ByVal Label As String, ByVal EndLabel As String)
            Dim x1 As Single = XOf(FromValue)
            Dim x2 As Single = XOf(ToValue)
            Dim Bar As New RectangleF(x1, ColorBarHeightStart, x2 - x1, ColorBarHeightEnd - ColorBarHeightStart)
            Using b As New SolidBrush(SectionColor), t As New SolidBrush(LabelColor)
                g.FillRectangle(b, Bar)
                Dim Centre As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(Label, LabelFont, t, Bar, Centre)
                If EndLabel <> "" Then
                    Dim Size As SizeF = g.MeasureString(EndLabel, LabelFont)
                    g.DrawString(EndLabel, LabelFont, t, Math.Min(x2 - Size.Width / 2, Width - Size.Width), 0)
                End If
            End Using
        End Sub

        Public Sub AddMiddleBar(ByVal Value As Single, ByVal BarColor As Color, ByVal BarWidth As Integer, ByVal Label As String)
            Dim x As Single = XOf(Value)
            Using b As New SolidBrush(BarColor), Back As New SolidBrush(BackgroundColor)
                g.FillRectangle(b, x - BarWidth / 2.0F, MiddleBarStart, BarWidth, Height - MiddleBarStart)
                ' The label goes beside the marker, on the side with more room.
                Dim Size As SizeF = g.MeasureString(Label, LabelFont)
                Dim LabelX As Single = x + BarWidth
                If LabelX + Size.Width > Width Then LabelX = x - BarWidth - Size.Width
                g.FillRectangle(Back, LabelX, MiddleBarStart, Size.Width, Size.Height)
                g.DrawString(Label, LabelFont, b, LabelX, MiddleBarStart)
            End Using
        End Sub

        ''' <summary>
        ''' Writes the image as PNG through a file stream, so the path is opened like any other
        ''' file of the program.
        ''' </summary>
        Public Sub Save(ByVal FilePath As String)
            g.Flush()
            Using fs As New IO.FileStream(FilePath, IO.FileMode.Create)
                Bmp.Save(fs, Imaging.ImageFormat.Png)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' A line through points on a framed content area. The area starts ContentHorizontalBegin
    ''' pixels from the left (room for the vertical values) and ends ContentVerticalBegin pixels
    ''' above the bottom (room for the horizontal values). Set everything, then Create, then add
    ''' values and points.
    ''' </summary>
    Public Class clsLineChart
        Public Width As Integer
        Public Height As Integer
        Public BackgroundColor As Color = Color.White
        Public ContentHorizontalBegin As Integer
        Public ContentVerticalBegin As Integer
        Public ContentBorderColor As Color = Color.Black
        Public ContentInnerColor As Color = Color.White
        Public ContentBorderWidth As Integer = 1
        Public BorderValueTextColor As Color = Color.Black
        Public BorderValueFont As Font = SystemFonts.DefaultFont
        Public HorizontalMinValue As Single
        Public HorizontalMaxValue As Single
        Public VerticalMinValue As Single
        Public VerticalMaxValue As Single

        Private Const Margin As Integer = 10
        Private Bmp As Bitmap
        Private g As Graphics
        Private Content As Rectangle
        Private LastPoint As PointF
        Private HasPoint As Boolean

        Public Sub Create()
            Bmp = New Bitmap(Width, Height)
            g = Graphics.FromImage(Bmp)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.Clear(BackgroundColor)
            Content = New Rectangle(ContentHorizontalBegin, Margin, Width - ContentHorizontalBegin - Margin, Height - ContentVerticalBegin - Margin)
            Using b As New SolidBrush(ContentInnerColor), p As New Pen(ContentBorderColor, ContentBorderWidth)
                g.FillRectangle(b, Content)
                g.DrawRectangle(p, Content)
            End Using
            HasPoint = False
        End Sub

        Private Function PointOf(ByVal X As Single, ByVal Y As Single) As PointF
            Dim px As Single = Content.Left
            Dim py As Single = Content.Bottom
            If HorizontalMaxValue <> HorizontalMinValue Then px += (X - HorizontalMinValue) / (HorizontalMaxValue - HorizontalMinValue) * Content.Width
            If VerticalMaxValue <> VerticalMinValue Then py -= (Y - VerticalMinValue) / (VerticalMaxValue - VerticalMinValue) * Content.Height
            Return New PointF(px, py)
        End Function

        ''' <summary>
        ''' A tick under the content area at X, with the text written downwards below it.
        ''' </summary>
        Public Sub AddHorizontalBorderValue(ByVal X As Single, ByVal Text As String)
            Dim p As PointF = PointOf(X, VerticalMinValue)
            Using Tick As New Pen(ContentBorderColor), t As New SolidBrush(BorderValueTextColor)
                g.DrawLine(Tick, p.X, Content.Bottom, p.X, Content.Bottom + 4)
                Dim Size As SizeF = g.MeasureString(Text, BorderValueFont)
                Dim State = g.Save()
                g.TranslateTransform(p.X + Size.Height / 2, Content.Bottom + 4)
                g.RotateTransform(90)
                g.DrawString(Text, BorderValueFont, t, 0, 0)
                g.Restore(State)
            End Using
        End Sub

        ''' <summary>
        ''' A tick left of the content area at Y, with the text right-aligned before it.
        ''' </summary>
        Public Sub AddVerticalBorderValue(ByVal Y As Single, ByVal Text As String)
            Dim p As PointF = PointOf(HorizontalMinValue, Y)
            Using Tick As New Pen(ContentBorderColor), t As New SolidBrush(BorderValueTextColor)
                g.DrawLine(Tick, Content.Left - 4, p.Y, Content.Left, p.Y)
                Dim Size As SizeF = g.MeasureString(Text, BorderValueFont)
                g.DrawString(Text, BorderValueFont, t, Content.Left - 4 - Size.Width, p.Y - Size.Height / 2)
            End Using
        End Sub

        ''' <summary>
        ''' Marks the point and joins it to the point added before it.
        ''' </summary>
        Public Sub AddPoint(ByVal X As Single, ByVal Y As Single)
            Dim p As PointF = PointOf(X, Y)
            Using Line As New Pen(Color.DarkBlue, 2)
                If HasPoint Then g.DrawLine(Line, LastPoint, p)
                g.FillEllipse(Brushes.DarkBlue, p.X - 3, p.Y - 3, 6, 6)
            End Using
            LastPoint = p
            HasPoint = True
        End Sub

        Public Function GetImage() As Image
            g.Flush()
            Return Bmp
        End Function
    End Class

End Namespace
