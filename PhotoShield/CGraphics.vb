Imports System.Drawing.Bitmap
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D


''' <summary>
''' GDI+ scaling helpers. Each method loads its source file and disposes every bitmap it creates
''' except the one it returns.
''' </summary>
Public Class CGraphics

    ''' <summary>
    ''' Draws the picture into the box x, y, w, h on the printer. The picture is first scaled by
    ''' QualityFactor, so a 4000x3000 image at 0.25 becomes 1000x750. bClip crops the picture to
    ''' fill the box; otherwise it is letterboxed. bRotate turns it 90 degrees.
    ''' </summary>
    Public Function StretchPrinterPicture(ByRef graphicsPrinter As System.Drawing.Graphics, ByVal InputImage As String, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal QualityFactor As Single, ByVal bRotate As Boolean, ByVal bClip As Boolean) As Integer

        Dim NewBitmap As Bitmap
        Dim OldBitmap As Bitmap
        Dim Outputh, Outputw, Outputy, Outputx As Single
        Dim NewImageG As Graphics
        Dim OldWidth, OldHeight As Integer

        ' This code defines the destination points for the image that
        ' will be stretched so that it will fit into a parallelogram
        ' shape
        ' defined by three points, set into this array.

        Dim destPara(2) As PointF

        OldBitmap = New Bitmap(IO.Path.GetFullPath(InputImage))

        ' A factor of 0 would make a zero-size bitmap, so it becomes 0.05.
        If QualityFactor = 0 Then QualityFactor = 0.05

        OldHeight = OldBitmap.Height
        OldWidth = OldBitmap.Width
        NewBitmap = New Bitmap(CInt(QualityFactor * OldWidth), CInt(QualityFactor * OldHeight))

        NewImageG = System.Drawing.Graphics.FromImage(NewBitmap)

        NewImageG.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed
        NewImageG.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.Bicubic

        Outputw = w
        Outputh = h
        Outputy = y
        Outputx = x

        Dim rcDest As Rectangle
        Dim sx, sy, srcw, srch As Integer

        If bClip = True Then

            If bRotate = True Then
                sx = 0
                sy = 0
                srcw = OldWidth
                srch = OldHeight

                ' When rotated, the box is turned, so the picture's ratio is compared with h / w.
                If OldWidth / OldHeight < h / w Then
                    srch = OldWidth * w / h
                    sy = (OldHeight - srch) / 2
                Else
                    srcw = OldHeight * h / w
                    sx = (OldWidth - srcw) / 2
                End If
            Else
                sx = 0
                sy = 0
                srcw = OldWidth
                srch = OldHeight

                ' Crops the source to the box ratio: 4000x3000 into w=6, h=4 gives srch 2666 and
                ' sy 167.
                If OldWidth / OldHeight < w / h Then
                    srch = OldWidth * h / w
                    sy = (OldHeight - srch) / 2
                Else
                    srcw = OldHeight * w / h
                    sx = (OldWidth - srcw) / 2
                End If
            End If
        Else
            sx = 0
            sy = 0
            srcw = OldWidth
            srch = OldHeight


            ' Letterbox: 4000x3000 into w=600, h=300 gives Outputw 400, shifted right by 100. A turned
            ' picture lies with its width along h, so its ratio on the page is the inverse: 4000x3000
            ' turned into w=600, h=300 gives Outputw 225, shifted right by 187.5.
            Dim sngRatio As Single = If(bRotate, OldHeight / OldWidth, OldWidth / OldHeight)
            If sngRatio < w / h Then
                Outputw = h * sngRatio
                Outputx = Outputx + ((w - Outputw) / 2)
            Else
                Outputh = w / sngRatio
                Outputy = Outputy + ((h - Outputh) / 2)
            End If
        End If


        ' sx, sy, srcw and srch are in original pixels; the whole scaled bitmap is the
        ' destination. The whole picture is drawn, placed so that the source rectangle covers the
        ' destination, because Mono's GDI+ draws a source rectangle as if it started at 0,0.
        rcDest = New Rectangle(0, 0, QualityFactor * OldWidth, QualityFactor * OldHeight)

        NewImageG.DrawImage(OldBitmap, New RectangleF(-sx * rcDest.Width / srcw, -sy * rcDest.Height / srch, OldWidth * rcDest.Width / srcw, OldHeight * rcDest.Height / srch))

        If bRotate = True Then

            ' The points are the upper-left, upper-right and lower-left corners of the
            ' destination. Mapping the picture's top-left to the box's top-right turns it 90
            ' degrees clockwise.
            destPara(0).X = Outputx + Outputw
            destPara(0).Y = Outputy
            destPara(1).X = Outputx + Outputw
            destPara(1).Y = Outputy + Outputh
            destPara(2).X = Outputx
            destPara(2).Y = Outputy

            graphicsPrinter.DrawImage(NewBitmap, destPara)

        Else

            graphicsPrinter.DrawImage(NewBitmap, Outputx, Outputy, Outputw, Outputh)

        End If

        NewBitmap.Dispose()
        NewImageG.Dispose()
        OldBitmap.Dispose()

    End Function

    ''' <summary>
    ''' Draws text at x, y in inches on a printer page or its preview. Mono measures and places text
    ''' in the device's own unit whatever the page unit, so text is drawn in that unit: points on
    ''' the printer, pixels in the preview. The page unit is set back as it was.
    ''' </summary>
    Public Sub DrawPrinterText(ByRef graphicsPrinter As System.Drawing.Graphics, ByVal s As String, ByVal f As Font, ByVal b As Brush, ByVal x As Single, ByVal y As Single, ByVal bPreview As Boolean)
        Dim unit As GraphicsUnit = graphicsPrinter.PageUnit
        Dim k As Single = PrinterTextUnit(graphicsPrinter, bPreview)
        graphicsPrinter.DrawString(s, f, b, x * k, y * k)
        graphicsPrinter.PageUnit = unit
    End Sub

    ''' <summary>
    ''' The size of text in inches, measured as DrawPrinterText draws it.
    ''' </summary>
    Public Function MeasurePrinterText(ByRef graphicsPrinter As System.Drawing.Graphics, ByVal s As String, ByVal f As Font, ByVal bPreview As Boolean) As SizeF
        Dim unit As GraphicsUnit = graphicsPrinter.PageUnit
        Dim k As Single = PrinterTextUnit(graphicsPrinter, bPreview)
        Dim sz As SizeF = graphicsPrinter.MeasureString(s, f)
        graphicsPrinter.PageUnit = unit
        Return New SizeF(sz.Width / k, sz.Height / k)
    End Function

    ' Sets the page unit to the device's own and returns how many of it make an inch.
    Private Function PrinterTextUnit(ByRef graphicsPrinter As System.Drawing.Graphics, ByVal bPreview As Boolean) As Single
        If bPreview Then
            graphicsPrinter.PageUnit = GraphicsUnit.Pixel
            Return graphicsPrinter.DpiX
        End If
        graphicsPrinter.PageUnit = GraphicsUnit.Point
        Return 72
    End Function

    ''' <summary>
    ''' The caller owns the returned bitmap and must dispose it. Returns Nothing when the file
    ''' cannot be loaded. A factor of 0 stretches to exactly w x h without keeping the aspect ratio.
    ''' </summary>
    Public Function StretchPicture(ByVal InputImage As String, ByVal w As Integer, ByVal h As Integer, ByVal QualityFactor As Single) As Bitmap

        ' Errors after the load are skipped, not reported.
        On Error Resume Next

        Dim NewBitmap, OldBitmap As Bitmap

        OldBitmap = New Bitmap(InputImage)

        If Err.Number Then
            Return Nothing
        End If

        If QualityFactor = 0 Then
            NewBitmap = OldBitmap.GetThumbnailImage(w, h, Nothing, Nothing)
            OldBitmap.Dispose()
            Return NewBitmap
        End If

        Dim OutputX, OutputY As Integer
        Dim OutputH, OutputW As Integer
        Dim NewImageG As Graphics
        Dim OldWidth, OldHeight As Integer

        OldHeight = OldBitmap.Height
        OldWidth = OldBitmap.Width

        ' The canvas is w x h when the scaled picture would be smaller than the box in either
        ' direction.
        If w > QualityFactor * OldWidth Or
            h > QualityFactor * OldHeight Then
            NewBitmap = New Bitmap(w, h)
        Else
            NewBitmap = New Bitmap(CInt(QualityFactor * OldWidth), CInt(QualityFactor * OldHeight))
            ' The picture then fills the whole canvas, not a w x h corner of it.
            w = NewBitmap.Width
            h = NewBitmap.Height
        End If

        NewImageG = System.Drawing.Graphics.FromImage(NewBitmap)

        NewImageG.PageUnit = GraphicsUnit.Pixel
        NewImageG.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighSpeed
        NewImageG.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.Bicubic

        OutputX = 0
        OutputY = 0
        OutputW = w
        OutputH = h

        ' Centres the picture: 4000x3000 into 200x200 gives OutputH 150 and OutputY 25.
        If OldWidth / OldHeight < w / h Then
            OutputW = CInt(h * OldWidth / OldHeight)
            OutputX = CInt((w - OutputW) / 2)
        Else
            OutputH = CInt(w * OldHeight / OldWidth)
            OutputY = CInt((h - OutputH) / 2)
        End If

        Dim rcDest As System.Drawing.Rectangle
        Dim rcSource As System.Drawing.Rectangle

        rcDest = New System.Drawing.Rectangle(OutputX, OutputY, OutputW, OutputH)
        rcSource = New System.Drawing.Rectangle(0, 0, OldWidth, OldHeight)

        NewImageG.DrawImage(OldBitmap, rcDest, rcSource, GraphicsUnit.Pixel)

        NewImageG.Dispose()
        OldBitmap.Dispose()

        Return NewBitmap

    End Function

    Public Sub StretchToFile(ByVal strSrcFile As String, ByVal strDestFileName As String, ByVal lngNewW As Integer, ByVal lngNewH As Integer)
        ' GDI+ opens a path as written; the full path has the file system's own separators.
        Dim OldBitmap As Bitmap = New Bitmap(IO.Path.GetFullPath(strSrcFile))
        Dim NewBitmap As Bitmap
        Dim NewImageG As Graphics
        Dim OldHeight As Integer
        Dim OldWidth As Integer

        Dim OutputW As Integer
        Dim OutputH As Integer

        OldHeight = OldBitmap.Height
        OldWidth = OldBitmap.Width


        ' Fits the picture inside the box and keeps its ratio, with no padding: 3000x4000 into
        ' 640x480 gives 360x480.
        If OldWidth / OldHeight < lngNewW / lngNewH Then
            ' Picture is narrower than the bounding area, adjust width
            OutputW = (OldWidth * lngNewH) / OldHeight
            OutputH = lngNewH
        Else
            ' Picture is wider than the bounding area, adjust height
            OutputW = lngNewW
            OutputH = (OldHeight * lngNewW) / OldWidth
        End If

        NewBitmap = New Bitmap(OutputW, OutputH)
        NewImageG = System.Drawing.Graphics.FromImage(NewBitmap)

        NewImageG.PageUnit = GraphicsUnit.Pixel
        NewImageG.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic

        Dim rcDest As System.Drawing.Rectangle

        rcDest = New System.Drawing.Rectangle(0, 0, OutputW, OutputH)

        NewImageG.DrawImage(OldBitmap, rcDest, 0, 0, OldWidth, OldHeight, GraphicsUnit.Pixel)

        ' Always saves as JPEG, whatever the file extension.
        NewBitmap.Save(IO.Path.GetFullPath(strDestFileName), System.Drawing.Imaging.ImageFormat.Jpeg)

        NewBitmap.Dispose()
        NewImageG.Dispose()
        OldBitmap.Dispose()

    End Sub

    ''' <summary>
    ''' The bitmap is disposed as soon as its size is read, so the file is not kept open.
    ''' </summary>
    Public Sub GetPictureSize(ByVal strFileName As String, ByRef lngWidth As Integer, ByRef lngHeight As Integer)
        Dim bmImage As Bitmap = New Bitmap(IO.Path.GetFullPath(strFileName))
        lngHeight = bmImage.Height
        lngWidth = bmImage.Width
        bmImage.Dispose()

    End Sub

End Class
