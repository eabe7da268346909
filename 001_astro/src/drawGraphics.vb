' Paints text, rectangles, polygons, lines, points, circles and ellipses onto a caller-supplied
' Bitmap with GDI+. Each drawing method opens its own Graphics on the bitmap, makes one pen or
' brush, draws once and disposes both, so only the pen position and the default font live on
' between calls. VALRILINDrawLine and VALRILINDrawPoint set the shared pen position, and
' VALRILINDrawLineTo draws from it, so a polyline is one DrawLine or DrawPoint followed by
' DrawLineTo calls. imageFromByteArray turns raw image bytes into an Image.
Imports System.Drawing.Drawing2D

Public Class drawGraphics
    ''' <summary>
    ''' Last pen position, used as the start point of VALRILINDrawLineTo. It is set by
    ''' VALRILINDrawLine, VALRILINDrawLineTo and VALRILINDrawPoint, and is 0,0 until one of them
    ''' runs.
    ''' </summary>
    Public VALRILINCurrentX, VALRILINCurrentY As Integer
    ''' <summary>
    ''' These three constants are read only when defaultFont is built.
    ''' </summary>
    Const FONT_NAME As String = "Microsoft Sans Serif"
    Const FONT_SIZE As Single = 9.75!
    Const FONT_STYLE As FontStyle = FontStyle.Regular
    ''' <summary>
    ''' One font instance is shared by every VALRILINPrintText call that passes no font.
    ''' </summary>
    Private defaultFont As Font = New Font(FONT_NAME, FONT_SIZE, FONT_STYLE)

    ''' <summary>
    ''' x, y is the top-left corner of the text, not its baseline; a passed pFont is used but not
    ''' disposed, so the caller keeps owning it.
    ''' </summary>
    Public Sub VALRILINPrintText(ByVal bmp As Bitmap, ByVal str As String, ByVal x As Integer, ByVal y As Integer, ByVal colour As Color, Optional ByVal pFont As Font = Nothing)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim aBrush As New SolidBrush(colour)
        If pFont Is Nothing Then
            g.DrawString(str, defaultFont, aBrush, x, y)
        Else
            g.DrawString(str, pFont, aBrush, x, y)
        End If
        ' Pen, brush and Graphics are disposed on every call because each holds a GDI+ handle; a
        ' bitmap drawn on many times would otherwise pile them up.
        aBrush.Dispose()
        g.Dispose()
    End Sub

    Public Sub VALRILINFillRectangle(ByVal bmp As Bitmap, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal colour As Color)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim aBrush As New SolidBrush(colour)
        g.FillRectangle(aBrush, x, y, width, height)
        aBrush.Dispose()
        g.Dispose()
    End Sub

    Public Sub VALRILINEmptyRectangle(ByVal bmp As Bitmap, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal colour As Color, Optional ByVal pLineWidth As Integer = 1)
        Dim g As Graphics
        g = Graphics.FromImage(bmp)
        Dim drawPen = New Pen(colour, pLineWidth)
        g.DrawRectangle(drawPen, x, y, width, height)
        drawPen.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>
    ''' DrawPolygon joins the last point back to the first, so the outline is always closed.
    ''' </summary>
    Public Sub VALRILINDrawPolygon(ByVal bmp As Bitmap, ByVal lpoints() As Point, ByVal colour As Color, Optional ByVal pLineWidth As Integer = 1)
        Dim g As Graphics
        g = Graphics.FromImage(bmp)
        Dim drawPen = New Pen(colour, pLineWidth)
        g.DrawPolygon(drawPen, lpoints)
        drawPen.Dispose()
        g.Dispose()
    End Sub

    Public Sub VALRILINDrawLine(ByVal bmp As Bitmap, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal colour As Color, Optional ByVal pLineWidth As Integer = 1, Optional ByVal pDashStyle As DashStyle = DashStyle.Solid)
        Dim g As Graphics
        g = Graphics.FromImage(bmp)
        Dim drawPen = New Pen(colour, pLineWidth)
        drawPen.DashStyle = pDashStyle
        g.DrawLine(drawPen, x1, y1, x2, y2)
        ' Keep the end point so that a following VALRILINDrawLineTo continues from here.
        VALRILINCurrentX = x2
        VALRILINCurrentY = y2
        drawPen.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Starts at the stored pen position, which is 0,0 if nothing set it yet; after
    ''' VALRILINDrawLine to 50,20, a call with 80,40 draws 50,20 to 80,40 and then stores 80,40.
    ''' </summary>
    Public Sub VALRILINDrawLineTo(ByVal bmp As Bitmap, ByVal x As Integer, ByVal y As Integer, ByVal colour As Color, Optional ByVal pLineWidth As Integer = 1, Optional ByVal pDashStyle As DashStyle = DashStyle.Solid)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim drawPen = New Pen(colour, pLineWidth)
        drawPen.DashStyle = pDashStyle
        g.DrawLine(drawPen, VALRILINCurrentX, VALRILINCurrentY, x, y)
        VALRILINCurrentX = x
        VALRILINCurrentY = y
        drawPen.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>
    ''' The dot is a 2 by 2 filled ellipse whose top-left corner, not its centre, is x, y.
    ''' </summary>
    Public Sub VALRILINDrawPoint(ByVal bmp As Bitmap, ByVal x As Integer, ByVal y As Integer, ByVal colour As Color)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim aBrush As New SolidBrush(colour)
        g.FillEllipse(aBrush, x, y, 2, 2)
        VALRILINCurrentX = x
        VALRILINCurrentY = y
        aBrush.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Centre and radius become the bounding box DrawEllipse needs: xc 100, yc 50, radius 10 gives
    ''' a box at 90,40 sized 20 by 20; the pen is always 1 wide.
    ''' </summary>
    Public Sub VALRILINDrawCircle(ByVal bmp As Bitmap, ByVal xc As Integer, ByVal yc As Integer, ByVal radius As Integer, ByVal colour As Color, Optional ByVal pDashStyle As DashStyle = DashStyle.Solid)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim drawPen As Pen = New Pen(colour)
        drawPen.DashStyle = pDashStyle
        g.DrawEllipse(drawPen, xc - radius, yc - radius, radius * 2, radius * 2)
        drawPen.Dispose()
        g.Dispose()
    End Sub

    Public Sub VALRILINFillCircle(ByVal bmp As Bitmap, ByVal xc As Integer, ByVal yc As Integer, ByVal radius As Integer, ByVal colour As Color)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim aBrush As New SolidBrush(colour)
        g.FillEllipse(aBrush, xc - radius, yc - radius, radius * 2, radius * 2)
        aBrush.Dispose()
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Unlike the circle methods, xc, yc here is the top-left corner of the bounding box, and
    ''' height comes before width in the parameters while DrawEllipse takes width first.
    ''' </summary>
    Public Sub VALRILINDrawEllipse(ByVal bmp As Bitmap, ByVal xc As Integer, ByVal yc As Integer, ByVal height As Integer, ByVal width As Integer, ByVal colour As Color)
        Dim g As Graphics
        g = Graphics.FromImage(bmp)
        Dim drawPen As Pen = New Pen(colour)
        g.DrawEllipse(drawPen, xc, yc, width, height)
        drawPen.Dispose()
        g.Dispose()
    End Sub

    Public Sub VALRILINFillEllipse(ByVal bmp As Bitmap, ByVal xc As Integer, ByVal yc As Integer, ByVal height As Integer, ByVal width As Integer, ByVal colour As Color)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim aBrush As New SolidBrush(colour)
        g.FillEllipse(aBrush, xc, yc, width, height)
        aBrush.Dispose()
        g.Dispose()
    End Sub

    Public Function imageFromByteArray(ByVal pBytes As Byte()) As Image
        Dim ms As System.IO.MemoryStream = New System.IO.MemoryStream(pBytes, 0, pBytes.Length)
        ms.Write(pBytes, 0, pBytes.Length)
        ' The stream is left open, since GDI+ reads from it for as long as the returned Image is
        ' used; True asks for the image's embedded colour management.
        Return Image.FromStream(ms, True)
    End Function

End Class
