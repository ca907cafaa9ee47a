Imports System.IO

''' <summary>
''' Builds the mouse cursor the work calendar shows while a day code is picked for marking days
''' (frmWCMF's QW/PV/RW/HW/NW/PH/SN buttons): a disc in the code's colour with the code on it.
''' </summary>
Friend NotInheritable Class CreateInputCursor
    Private Sub New()
    End Sub

    Private Const CURSOR_SIZE As Integer = 32

    ''' <summary>
    ''' The hot spot is the centre of the disc. The image is drawn with WPF and handed to the cursor
    ''' as a .cur stream holding one PNG image.
    ''' </summary>
    Friend Shared Function CreateCursor(ByVal code As String, ByVal brush As System.Windows.Media.Brush) As System.Windows.Input.Cursor
        Dim visual As New System.Windows.Media.DrawingVisual
        Using dc As System.Windows.Media.DrawingContext = visual.RenderOpen()
            Dim centre As New System.Windows.Point(CURSOR_SIZE / 2, CURSOR_SIZE / 2)
            dc.DrawEllipse(If(brush, System.Windows.Media.Brushes.White), New System.Windows.Media.Pen(System.Windows.Media.Brushes.Black, 1), centre, CURSOR_SIZE / 2 - 1, CURSOR_SIZE / 2 - 1)
            Dim text As New System.Windows.Media.FormattedText(code, Globalization.CultureInfo.InvariantCulture, System.Windows.FlowDirection.LeftToRight,
                                                               New System.Windows.Media.Typeface("Arial"), 11, System.Windows.Media.Brushes.Black, 1.0)
            dc.DrawText(text, New System.Windows.Point(centre.X - text.Width / 2, centre.Y - text.Height / 2))
        End Using

        Dim bitmap As New System.Windows.Media.Imaging.RenderTargetBitmap(CURSOR_SIZE, CURSOR_SIZE, 96, 96, System.Windows.Media.PixelFormats.Pbgra32)
        bitmap.Render(visual)
        Dim encoder As New System.Windows.Media.Imaging.PngBitmapEncoder
        encoder.Frames.Add(System.Windows.Media.Imaging.BitmapFrame.Create(bitmap))
        Dim png As New MemoryStream
        encoder.Save(png)

        ' .cur layout: header (reserved, type 2 = cursor, one image), one directory entry (width,
        ' height, colours, reserved, hot spot x and y, image size, image offset), then the image.
        Dim cur As New MemoryStream
        Dim writer As New BinaryWriter(cur)
        writer.Write(CShort(0))
        writer.Write(CShort(2))
        writer.Write(CShort(1))
        writer.Write(CByte(CURSOR_SIZE))
        writer.Write(CByte(CURSOR_SIZE))
        writer.Write(CByte(0))
        writer.Write(CByte(0))
        writer.Write(CShort(CURSOR_SIZE \ 2))
        writer.Write(CShort(CURSOR_SIZE \ 2))
        writer.Write(CInt(png.Length))
        writer.Write(CInt(22))
        writer.Write(png.ToArray())
        writer.Flush()
        cur.Position = 0
        Return New System.Windows.Input.Cursor(cur)
    End Function

End Class
