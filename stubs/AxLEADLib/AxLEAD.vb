' Stand-in for the LEADTOOLS ActiveX control (LEADLib, as wrapped by the ActiveX import tool into
' AxLEADLib.AxLEAD). Mono hosts no ActiveX, so this is a plain WinForms control that does the work
' with System.Drawing, and it has only the members PhotoShield calls.
'
' Units: every coordinate is in client pixels. The program sets ScaleMode = 3 (pixels); other
' values are stored and give pixels too.
' Bitmap: an Integer handle into a table shared by all controls (LeadBitmaps.vb). Reading Bitmap
' gives this control's handle; assigning a handle copies that picture into this control.
' View: the picture is drawn in the destination rectangle (Dst*), clipped to the clip rectangle
' (DstClip*). PaintSizeMode = 3 fits the picture to the control (also the start value, since the
' saved OcxState is not there); assigning PaintZoomFactor shows it at that percent, centred, and
' with AutoPan on a drag moves it. Whenever the picture or the control's size changes, both
' rectangles are set again (the program sets AutoSetRects before it needs this).
' Plain (stored, nothing else): the pan window (PanWin*, ShowPanWin, PanWin event), the
' magnifier, the floater, paint effects, palette, dither and scaling modes, progress events.

Option Strict On

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Namespace AxLEADLib

    Public Class AxLEAD
        Inherits Control
        Implements ISupportInitialize

        'LEAD values the program uses:
        Private Const PAINTSIZEMODE_FIT As Short = 3
        Private Const RGNMARK_ELLIPSE As Short = 3
        Private Const FILE_JFIF As Integer = 10

        Public Event MouseDownEvent As _DLeadEvents_MouseDownEventHandler
        Public Event MouseMoveEvent As _DLeadEvents_MouseMoveEventHandler
        Public Event MouseUpEvent As _DLeadEvents_MouseUpEventHandler
        ''' <summary>Never raised: the stand-in shows no pan window.</summary>
        Public Event PanWin As _DLeadEvents_PanWinEventHandler
        Public Event ClickEvent As EventHandler

        Private m_Handle As Integer         'this control's picture in LeadBitmaps, 0 = none
        ' PreviewPanel loads from a background thread while the control may paint: painting and
        ' putting a new picture in place take turns.
        Private ReadOnly m_PaintLock As New Object

        'view
        Private m_Dst As RectangleF         'where the picture is drawn
        Private m_Clip As RectangleF        'the part of the control that is painted
        Private m_Fit As Boolean = True     'True: fit to the control, False: PaintZoomFactor
        Private m_PaintSizeMode As Short = PAINTSIZEMODE_FIT
        Private m_PaintZoomFactor As Integer = 100
        Private m_AutoRepaint As Boolean = True
        Private m_View As System.Drawing.Bitmap    'the picture scaled to the destination size
        Private m_ViewValid As Boolean

        'results of ClientToBitmap and BitmapToClient
        Private m_ConvertX As Single
        Private m_ConvertY As Single

        'rubber band, in client coordinates; width and height may be negative
        Private m_Band As RectangleF
        Private m_BandVisible As Boolean
        Private m_Banding As Boolean        'a rubber band drag is going on

        'region, in bitmap coordinates
        Private m_RgnFrameType As Short
        Private m_Rgn As Rectangle
        Private m_RgnEllipse As Boolean
        Private m_HasRgn As Boolean
        Private m_Marking As Boolean        'a region drag is going on
        Private m_MarkStart As Point        'client coordinates of that drag
        Private m_MarkEnd As Point

        'panning drag
        Private m_Panning As Boolean
        Private m_PanFrom As Point
        Private m_PanDst As PointF

        'EXIF tags of the last file ReadComment read
        Private m_CommentFile As String
        Private m_CommentStamp As Date
        Private m_CommentItems As Dictionary(Of Integer, PropertyItem)
        Private m_CommentBigEndian As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>
        ''' The size of an ActiveX control whose saved state is missing.
        ''' </summary>
        Protected Overrides ReadOnly Property DefaultSize() As Size
            Get
                Return New Size(75, 23)
            End Get
        End Property

#Region "Designer support"

        ''' <summary>
        ''' The designers assign the saved ActiveX state (Nothing here). It is kept and not used.
        ''' </summary>
        Public Property OcxState() As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

#End Region

#Region "Bitmap, load, save"

        ''' <summary>
        ''' Handle of this control's picture (0 = none). Assigning copies the picture of the given
        ''' handle, so later changes to one control do not reach the other.
        ''' </summary>
        Public Property Bitmap() As Integer
            Get
                Return m_Handle
            End Get
            Set(ByVal value As Integer)
                If value = m_Handle Then Return
                Dim newHandle As Integer = 0
                If value <> 0 Then
                    Dim source As LeadPicture = LeadBitmaps.Item(value)
                    If source Is Nothing Then Throw New ArgumentException("There is no bitmap with handle " & value & ".")
                    newHandle = LeadBitmaps.Add(source.Copy())
                End If
                SetPicture(newHandle)
            End Set
        End Property

        Public ReadOnly Property BitmapWidth() As Single
            Get
                Dim p As LeadPicture = Picture()
                If p Is Nothing Then Return 0
                Return p.Image.Width
            End Get
        End Property

        Public ReadOnly Property BitmapHeight() As Single
            Get
                Dim p As LeadPicture = Picture()
                If p Is Nothing Then Return 0
                Return p.Image.Height
            End Get
        End Property

        ''' <summary>Horizontal resolution in dots per inch.</summary>
        Public ReadOnly Property BitmapXRes() As Integer
            Get
                Dim p As LeadPicture = Picture()
                If p Is Nothing Then Return 0
                Return CInt(p.Image.HorizontalResolution)
            End Get
        End Property

        ''' <summary>Vertical resolution in dots per inch.</summary>
        Public ReadOnly Property BitmapYRes() As Integer
            Get
                Dim p As LeadPicture = Picture()
                If p Is Nothing Then Return 0
                Return CInt(p.Image.VerticalResolution)
            End Get
        End Property

        ''' <summary>Bits per pixel: the file's, or the depth a transform gave.</summary>
        Public ReadOnly Property BitmapBits() As Short
            Get
                Dim p As LeadPicture = Picture()
                If p Is Nothing Then Return 0
                Return p.Bits
            End Get
        End Property

        ''' <summary>
        ''' Loads a picture file. bitsPerPixel 0 keeps the file's depth; page 0 or 1 is the first
        ''' page. pages is not used (one page is loaded). The pixels are copied and the file let go
        ''' at once, so Save may overwrite it. (From a file name, not a stream: on Mono only then
        ''' are the resolution and EXIF tags read.)
        ''' </summary>
        Public Sub Load(ByVal fileName As String, ByVal bitsPerPixel As Short, ByVal page As Integer, ByVal pages As Integer)
            Dim picture As LeadPicture
            Using img As Image = Image.FromFile(NativePath(fileName))
                If page > 1 Then img.SelectActiveFrame(FrameDimension.Page, page - 1)
                Dim bits As Short = CShort(Image.GetPixelFormatSize(img.PixelFormat))
                If bitsPerPixel <> 0 Then bits = bitsPerPixel
                picture = New LeadPicture(LeadPicture.CopyImage(img), bits)
            End Using
            SetPicture(LeadBitmaps.Add(picture))
        End Sub

        ''' <summary>
        ''' Saves the picture. Only format 10 (JPEG, JFIF) is written, always with 24 bits per
        ''' pixel. quality is LEAD's quality factor: 2 is the best, 255 the most compressed.
        ''' flags is not used.
        ''' </summary>
        Public Sub Save(ByVal fileName As String, ByVal format As Integer, ByVal bitsPerPixel As Integer, ByVal quality As Integer, ByVal flags As Integer)
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then Throw New InvalidOperationException("There is no bitmap to save.")
            If format <> FILE_JFIF Then Throw New ArgumentException("The stand-in saves only format 10 (JPEG), not " & format & ".")

            Dim codec As ImageCodecInfo = Nothing
            For Each c As ImageCodecInfo In ImageCodecInfo.GetImageEncoders()
                If c.FormatID = ImageFormat.Jpeg.Guid Then codec = c
            Next
            ' Quality factor 2..255 onto the encoder's 100..1, in a straight line: 10 gives 97.
            Dim q As Integer = Math.Max(2, Math.Min(255, quality))
            Dim jpegQuality As Long = 100 - CLng((q - 2) * 99 / 253)
            Using params As New EncoderParameters(1)
                params.Param(0) = New EncoderParameter(Encoder.Quality, jpegQuality)
                p.Image.Save(NativePath(fileName), codec, params)
            End Using
            WriteJfifResolution(fileName, BitmapXRes, BitmapYRes)
        End Sub

        ''' <summary>
        ''' Mono writes no resolution into a JPEG; this puts the picture's dots per inch into the
        ''' JFIF header it wrote, so the saved copy keeps them.
        ''' </summary>
        Private Shared Sub WriteJfifResolution(ByVal fileName As String, ByVal xRes As Integer, ByVal yRes As Integer)
            xRes = Math.Max(1, Math.Min(65535, xRes))
            yRes = Math.Max(1, Math.Min(65535, yRes))
            Using stream As New FileStream(fileName, FileMode.Open, FileAccess.ReadWrite)
                Dim head(17) As Byte
                If stream.Read(head, 0, head.Length) < head.Length Then Return
                ' FF D8 FF E0, length, "JFIF" 0, version, then units and densities at 13..17.
                If head(2) <> &HFF OrElse head(3) <> &HE0 OrElse head(6) <> &H4A OrElse head(7) <> &H46 OrElse head(8) <> &H49 OrElse head(9) <> &H46 Then Return
                head(13) = 1 'dots per inch
                head(14) = CByte(xRes >> 8)
                head(15) = CByte(xRes And &HFF)
                head(16) = CByte(yRes >> 8)
                head(17) = CByte(yRes And &HFF)
                stream.Position = 13
                stream.Write(head, 13, 5)
            End Using
        End Sub

        ''' <summary>
        ''' The program joins paths with "\". Mono's file functions take that (MONO_IOMAP), but
        ''' System.Drawing hands the name to the native library, which needs the "/" form.
        ''' </summary>
        Private Shared Function NativePath(ByVal fileName As String) As String
            Return fileName.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        Private Function Picture() As LeadPicture
            Return LeadBitmaps.Item(m_Handle)
        End Function

        ''' <summary>
        ''' Makes handle the control's picture, freeing the one before. A new picture has no region.
        ''' </summary>
        Private Sub SetPicture(ByVal handle As Integer)
            SyncLock m_PaintLock
                If m_Handle <> 0 Then LeadBitmaps.Free(m_Handle)
                m_Handle = handle
            End SyncLock
            m_HasRgn = False
            PictureChanged(True)
        End Sub

        ''' <summary>
        ''' Puts new pixels in place of the picture's, keeping its handle and depth.
        ''' </summary>
        Private Sub ReplaceImage(ByVal image As System.Drawing.Bitmap)
            Dim p As LeadPicture = Picture()
            SyncLock m_PaintLock
                p.Image.Dispose()
                p.Image = image
            End SyncLock
            PictureChanged(True)
        End Sub

        ''' <summary>
        ''' After any change of the picture: the scaled view is made again, the rectangles are set
        ''' again when the size may have changed, and the control repaints if AutoRepaint is on.
        ''' </summary>
        Private Sub PictureChanged(ByVal sizeChanged As Boolean)
            m_ViewValid = False
            If sizeChanged Then SetRects()
            If m_AutoRepaint Then Repaint()
        End Sub

#End Region

#Region "EXIF comments"

        ''' <summary>
        ''' Reads LEAD comment commentIndex of the file (only the EXIF comments the program lists are
        ''' known; others give Nothing, as does a tag the file lacks). page is not used. The value
        ''' comes back as the program tests it with VarType: text as String, a count as Integer (a
        ''' LONG above Integer as Long), a fraction as Long() {numerator, denominator}, several
        ''' numbers as Long(), and bytes (UNDEFINED) as Byte().
        ''' </summary>
        Public Function ReadComment(ByVal fileName As String, ByVal page As Integer, ByVal commentIndex As Short) As Object
            Dim tag As Integer
            If Not ExifTags.TryGetValue(commentIndex, tag) Then Return Nothing
            Dim item As PropertyItem = Nothing
            If Not CommentsOf(fileName).TryGetValue(tag, item) Then Return Nothing
            Return CommentValue(item, m_CommentBigEndian)
        End Function

        ''' <summary>
        ''' The EXIF tags of a file, by tag number. The last file read is kept until it changes, as
        ''' the program asks for one tag at a time.
        ''' </summary>
        Private Function CommentsOf(ByVal fileName As String) As Dictionary(Of Integer, PropertyItem)
            Dim fullName As String = Path.GetFullPath(NativePath(fileName))
            Dim stamp As Date = File.GetLastWriteTimeUtc(fullName)
            If m_CommentItems IsNot Nothing AndAlso fullName = m_CommentFile AndAlso stamp = m_CommentStamp Then
                Return m_CommentItems
            End If

            Dim items As New Dictionary(Of Integer, PropertyItem)
            Using img As Image = Image.FromFile(fullName)
                For Each item As PropertyItem In img.PropertyItems
                    items(item.Id) = item
                Next
            End Using
            m_CommentBigEndian = ExifIsBigEndian(fullName)
            m_CommentFile = fullName
            m_CommentStamp = stamp
            m_CommentItems = items
            Return items
        End Function

        ''' <summary>
        ''' The value of a tag as the program reads it. Mono hands the numbers over in the file's
        ''' byte order, so bigEndian tells how to read them.
        ''' </summary>
        Private Shared Function CommentValue(ByVal item As PropertyItem, ByVal bigEndian As Boolean) As Object
            Dim v As Byte() = item.Value
            If v Is Nothing Then Return Nothing
            Select Case item.Type
                Case 2 'ASCII, ending at the first null
                    Dim s As String = System.Text.Encoding.GetEncoding(28591).GetString(v)
                    Dim nullAt As Integer = s.IndexOf(ChrW(0))
                    If nullAt >= 0 Then s = s.Substring(0, nullAt)
                    Return s
                Case 3 'SHORT
                    If v.Length < 2 Then Return Nothing
                    If v.Length < 4 Then Return CInt(Number(v, 0, 2, bigEndian))
                    Dim shorts(v.Length \ 2 - 1) As Long
                    For i As Integer = 0 To shorts.Length - 1
                        shorts(i) = Number(v, i * 2, 2, bigEndian)
                    Next
                    Return shorts
                Case 4 'LONG
                    If v.Length < 4 Then Return Nothing
                    If v.Length < 8 Then
                        Dim n As Long = Number(v, 0, 4, bigEndian)
                        If n <= Integer.MaxValue Then Return CInt(n)
                        Return n
                    End If
                    Dim longs(v.Length \ 4 - 1) As Long
                    For i As Integer = 0 To longs.Length - 1
                        longs(i) = Number(v, i * 4, 4, bigEndian)
                    Next
                    Return longs
                Case 9 'SLONG
                    If v.Length < 4 Then Return Nothing
                    Return CInt(Signed(Number(v, 0, 4, bigEndian)))
                Case 5 'RATIONAL: the first fraction
                    If v.Length < 8 Then Return Nothing
                    Return New Long() {Number(v, 0, 4, bigEndian), Number(v, 4, 4, bigEndian)}
                Case 10 'SRATIONAL: the first fraction
                    If v.Length < 8 Then Return Nothing
                    Return New Long() {Signed(Number(v, 0, 4, bigEndian)), Signed(Number(v, 4, 4, bigEndian))}
                Case Else 'BYTE, UNDEFINED
                    Return v
            End Select
        End Function

        ''' <summary>The unsigned number of size bytes at offset.</summary>
        Private Shared Function Number(ByVal v As Byte(), ByVal offset As Integer, ByVal size As Integer, ByVal bigEndian As Boolean) As Long
            Dim n As Long = 0
            For i As Integer = 0 To size - 1
                If bigEndian Then
                    n = (n << 8) Or v(offset + i)
                Else
                    n = (n << 8) Or v(offset + size - 1 - i)
                End If
            Next
            Return n
        End Function

        ''' <summary>A 32 bits unsigned number read as signed.</summary>
        Private Shared Function Signed(ByVal n As Long) As Long
            If n > Integer.MaxValue Then Return n - 4294967296L
            Return n
        End Function

        ''' <summary>
        ''' True when the file's EXIF block is in Motorola byte order ("MM"): a TIFF file starts with
        ''' it, a JPEG has it at the start of its "Exif" APP1 segment.
        ''' </summary>
        Private Shared Function ExifIsBigEndian(ByVal fileName As String) As Boolean
            Dim head(65535) As Byte
            Dim length As Integer
            Using stream As FileStream = File.OpenRead(fileName)
                length = stream.Read(head, 0, head.Length)
            End Using
            If length < 4 Then Return False
            If head(0) = &H4D AndAlso head(1) = &H4D Then Return True
            If head(0) <> &HFF OrElse head(1) <> &HD8 Then Return False

            Dim pos As Integer = 2
            Do While pos + 11 < length AndAlso head(pos) = &HFF
                Dim marker As Byte = head(pos + 1)
                If marker = &HDA Then Exit Do 'image data: no more headers
                If marker = &HE1 AndAlso head(pos + 4) = &H45 AndAlso head(pos + 5) = &H78 AndAlso head(pos + 6) = &H69 AndAlso head(pos + 7) = &H66 Then
                    Return head(pos + 10) = &H4D
                End If
                pos += 2 + (CInt(head(pos + 2)) << 8 Or head(pos + 3))
            Loop
            Return False
        End Function

        ''' <summary>
        ''' LEAD comment index to EXIF tag, for the comments the program names (CMain.InitExif).
        ''' </summary>
        Private Shared ReadOnly ExifTags As Dictionary(Of Short, Integer) = MakeExifTags()

        Private Shared Function MakeExifTags() As Dictionary(Of Short, Integer)
            Dim t As New Dictionary(Of Short, Integer)
            t.Add(0, &H13B)     'Artist
            t.Add(1, &H8298)    'Copyright
            t.Add(2, &H132)     'DateTime
            t.Add(3, &H10E)     'ImageDescription
            t.Add(4, &H13C)     'HostComputer
            t.Add(5, &H10F)     'Make
            t.Add(6, &H110)     'Model
            t.Add(7, &H10D)     'DocumentName
            t.Add(8, &H11D)     'PageName
            t.Add(9, &H131)     'Software
            t.Add(21, &H9000)   'ExifVersion
            t.Add(22, &H9003)   'DateTimeOriginal
            t.Add(23, &H9004)   'DateTimeDigitized
            t.Add(24, &H9201)   'ShutterSpeedValue
            t.Add(25, &H9202)   'ApertureValue
            t.Add(26, &H9203)   'BrightnessValue
            t.Add(27, &H9204)   'ExposureBiasValue
            t.Add(28, &H9205)   'MaxApertureValue
            t.Add(29, &H9206)   'SubjectDistance
            t.Add(30, &H9207)   'MeteringMode
            t.Add(31, &H9208)   'LightSource
            t.Add(32, &H9209)   'Flash
            t.Add(33, &H920A)   'FocalLength
            t.Add(34, &H829A)   'ExposureTime
            t.Add(35, &H829D)   'FNumber
            t.Add(36, &H927C)   'MakerNote
            t.Add(37, &H9286)   'UserComment
            t.Add(38, &H9290)   'SubSecTime
            t.Add(39, &H9291)   'SubSecTimeOriginal
            t.Add(40, &H9292)   'SubSecTimeDigitized
            t.Add(158, &HA000)  'FlashpixVersion
            t.Add(159, &HA001)  'ColorSpace
            t.Add(160, &H8822)  'ExposureProgram
            t.Add(161, &H8824)  'SpectralSensitivity
            t.Add(162, &H8827)  'ISOSpeedRatings
            t.Add(163, &H8828)  'OECF
            t.Add(164, &HA004)  'RelatedSoundFile
            t.Add(165, &HA20B)  'FlashEnergy
            t.Add(166, &HA20C)  'SpatialFrequencyResponse
            t.Add(167, &HA20E)  'FocalPlaneXResolution
            t.Add(168, &HA20F)  'FocalPlaneYResolution
            t.Add(169, &HA214)  'SubjectLocation
            t.Add(170, &HA215)  'ExposureIndex
            t.Add(171, &HA217)  'SensingMethod
            t.Add(172, &HA300)  'FileSource
            t.Add(173, &HA301)  'SceneType
            t.Add(174, &HA302)  'CFAPattern
            t.Add(227, &H9214)  'SubjectArea
            t.Add(228, &HA401)  'CustomRendered
            t.Add(229, &HA402)  'ExposureMode
            t.Add(230, &HA403)  'WhiteBalance
            t.Add(231, &HA404)  'DigitalZoomRatio
            t.Add(232, &HA405)  'FocalLengthIn35mmFilm
            t.Add(233, &HA406)  'SceneCaptureType
            t.Add(234, &HA407)  'GainControl
            t.Add(235, &HA408)  'Contrast
            t.Add(236, &HA409)  'Saturation
            t.Add(237, &HA40A)  'Sharpness
            t.Add(239, &HA40C)  'SubjectDistanceRange
            t.Add(240, &HA420)  'ImageUniqueID
            Return t
        End Function

#End Region

#Region "Transforms"

        ''' <summary>Turns the picture upside down.</summary>
        Public Sub Flip()
            RotateFlipPicture(RotateFlipType.RotateNoneFlipY)
        End Sub

        ''' <summary>Mirrors the picture left to right.</summary>
        Public Sub Reverse()
            RotateFlipPicture(RotateFlipType.RotateNoneFlipX)
        End Sub

        ''' <summary>
        ''' Rotates clockwise by angle hundredths of a degree (9000 = 90 degrees). Quarter turns
        ''' turn the whole picture. Other angles: flags 1 makes the picture large enough to hold
        ''' the turned one, 0 keeps its size; the uncovered corners get fillColor (an RGB value).
        ''' </summary>
        Public Sub Rotate(ByVal angle As Integer, ByVal flags As Integer, ByVal fillColor As UInteger)
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then Return
            Dim a As Integer = angle Mod 36000
            If a < 0 Then a += 36000
            Select Case a
                Case 0
                    Return
                Case 9000
                    RotateFlipPicture(RotateFlipType.Rotate90FlipNone)
                Case 18000
                    RotateFlipPicture(RotateFlipType.Rotate180FlipNone)
                Case 27000
                    RotateFlipPicture(RotateFlipType.Rotate270FlipNone)
                Case Else
                    Dim w As Integer = p.Image.Width
                    Dim h As Integer = p.Image.Height
                    Dim radians As Double = a / 100 * Math.PI / 180
                    Dim newW As Integer = w
                    Dim newH As Integer = h
                    If (flags And 1) <> 0 Then
                        newW = CInt(Math.Ceiling(Math.Abs(w * Math.Cos(radians)) + Math.Abs(h * Math.Sin(radians))))
                        newH = CInt(Math.Ceiling(Math.Abs(w * Math.Sin(radians)) + Math.Abs(h * Math.Cos(radians))))
                    End If
                    Dim turned As New System.Drawing.Bitmap(newW, newH, PixelFormat.Format24bppRgb)
                    turned.SetResolution(p.Image.HorizontalResolution, p.Image.VerticalResolution)
                    Using g As Graphics = Graphics.FromImage(turned)
                        g.Clear(ColorOf(fillColor))
                        g.InterpolationMode = InterpolationMode.HighQualityBilinear
                        g.TranslateTransform(newW / 2.0F, newH / 2.0F)
                        g.RotateTransform(a / 100.0F)
                        g.TranslateTransform(-w / 2.0F, -h / 2.0F)
                        g.DrawImage(p.Image, New Rectangle(0, 0, w, h))
                    End Using
                    ReplaceImage(turned)
            End Select
        End Sub

        ''' <summary>
        ''' Flips or turns the picture by quarter turns, pixel by pixel (Mono's own RotateFlip
        ''' crashes on 24 bits pictures).
        ''' </summary>
        Private Sub RotateFlipPicture(ByVal how As RotateFlipType)
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then Return
            Dim w As Integer = p.Image.Width
            Dim h As Integer = p.Image.Height
            Dim newW As Integer = w
            Dim newH As Integer = h
            If how = RotateFlipType.Rotate90FlipNone OrElse how = RotateFlipType.Rotate270FlipNone Then
                newW = h
                newH = w
            End If
            Dim turned As New System.Drawing.Bitmap(newW, newH, PixelFormat.Format24bppRgb)
            turned.SetResolution(p.Image.HorizontalResolution, p.Image.VerticalResolution)

            Dim srcData As BitmapData = Nothing
            Dim dstData As BitmapData = Nothing
            Dim src As Byte() = LockPixels(p.Image, srcData)
            Dim dst As Byte() = LockPixels(turned, dstData)
            For y As Integer = 0 To newH - 1
                For x As Integer = 0 To newW - 1
                    ' The source pixel that lands on (x, y).
                    Dim sx, sy As Integer
                    Select Case how
                        Case RotateFlipType.RotateNoneFlipY 'upside down
                            sx = x
                            sy = h - 1 - y
                        Case RotateFlipType.RotateNoneFlipX 'mirrored
                            sx = w - 1 - x
                            sy = y
                        Case RotateFlipType.Rotate90FlipNone 'clockwise
                            sx = y
                            sy = h - 1 - x
                        Case RotateFlipType.Rotate180FlipNone
                            sx = w - 1 - x
                            sy = h - 1 - y
                        Case Else 'Rotate270FlipNone, anticlockwise
                            sx = w - 1 - y
                            sy = x
                    End Select
                    Dim i As Integer = sy * srcData.Stride + sx * 3
                    Dim j As Integer = y * dstData.Stride + x * 3
                    dst(j) = src(i)
                    dst(j + 1) = src(i + 1)
                    dst(j + 2) = src(i + 2)
                Next
            Next
            UnlockPixels(p.Image, srcData, Nothing)
            UnlockPixels(turned, dstData, dst)
            ReplaceImage(turned)
        End Sub

        ''' <summary>
        ''' Crops the picture to the rectangle, in bitmap pixels. A negative width or height counts
        ''' from the other edge; the part outside the picture is dropped.
        ''' </summary>
        Public Sub Trim(ByVal left As Single, ByVal top As Single, ByVal width As Single, ByVal height As Single)
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then Throw New InvalidOperationException("There is no bitmap to trim.")
            Dim r As Rectangle = Rectangle.Round(Normal(New RectangleF(left, top, width, height)))
            r.Intersect(New Rectangle(0, 0, p.Image.Width, p.Image.Height))
            If r.Width <= 0 OrElse r.Height <= 0 Then Throw New ArgumentException("The trim rectangle holds no part of the bitmap.")
            Dim cropped As System.Drawing.Bitmap = p.Image.Clone(r, PixelFormat.Format24bppRgb)
            cropped.SetResolution(p.Image.HorizontalResolution, p.Image.VerticalResolution)
            ReplaceImage(cropped)
        End Sub

        ''' <summary>Negative of every colour.</summary>
        Public Sub Invert()
            Dim table(255) As Byte
            For v As Integer = 0 To 255
                table(v) = CByte(255 - v)
            Next
            ApplyTable(table)
        End Sub

        ''' <summary>
        ''' Lighter (change up to 1000) or darker (down to -1000): each colour moves that many
        ''' tenths of a percent of the way to white or to black.
        ''' </summary>
        Public Sub Intensity(ByVal change As Integer)
            Dim c As Integer = Math.Max(-1000, Math.Min(1000, change))
            Dim table(255) As Byte
            For v As Integer = 0 To 255
                If c > 0 Then
                    table(v) = ToByte(v + (255 - v) * c / 1000)
                Else
                    table(v) = ToByte(v + v * c / 1000)
                End If
            Next
            ApplyTable(table)
        End Sub

        ''' <summary>
        ''' More contrast (change up to 1000) or less (down to -1000): colours move away from or
        ''' towards the middle grey. -1000 gives flat grey, 1000 black and white.
        ''' </summary>
        Public Sub Contrast(ByVal change As Integer)
            Dim c As Integer = Math.Max(-1000, Math.Min(1000, change))
            Dim factor As Double
            If c >= 0 Then
                factor = 1000 / Math.Max(1, 1000 - c)
            Else
                factor = (1000 + c) / 1000
            End If
            Dim table(255) As Byte
            For v As Integer = 0 To 255
                table(v) = ToByte(128 + (v - 128) * factor)
            Next
            ApplyTable(table)
        End Sub

        ''' <summary>
        ''' Stretches the colours so the darkest becomes 0 and the lightest 255.
        ''' </summary>
        Public Sub StretchIntensity()
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then Return
            Dim low As Integer = 255
            Dim high As Integer = 0
            Dim data As BitmapData = Nothing
            Dim px As Byte() = LockPixels(p.Image, data)
            For y As Integer = 0 To p.Image.Height - 1
                Dim i As Integer = y * data.Stride
                For x As Integer = 0 To p.Image.Width * 3 - 1
                    If px(i + x) < low Then low = px(i + x)
                    If px(i + x) > high Then high = px(i + x)
                Next
            Next
            UnlockPixels(p.Image, data, Nothing)
            If high <= low Then Return

            Dim table(255) As Byte
            For v As Integer = 0 To 255
                table(v) = ToByte((v - low) * 255.0 / (high - low))
            Next
            ApplyTable(table)
        End Sub

        ''' <summary>
        ''' Spreads the brightness evenly over 0..255 (histogram equalisation of the luminance); each
        ''' pixel's colours move by the change of its luminance, so hues stay. flags is not used.
        ''' </summary>
        Public Sub HistoEqualize(ByVal flags As Integer)
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then Return
            Dim w As Integer = p.Image.Width
            Dim h As Integer = p.Image.Height
            Dim data As BitmapData = Nothing
            Dim px As Byte() = LockPixels(p.Image, data)

            Dim count(255) As Integer
            For y As Integer = 0 To h - 1
                For x As Integer = 0 To w - 1
                    Dim i As Integer = y * data.Stride + x * 3
                    count(Luma(px(i + 2), px(i + 1), px(i))) += 1
                Next
            Next
            Dim table(255) As Integer
            Dim sum As Integer = 0
            Dim first As Integer = -1
            For v As Integer = 0 To 255
                sum += count(v)
                If first < 0 AndAlso count(v) > 0 Then first = sum
                table(v) = sum
            Next
            Dim total As Integer = w * h
            For v As Integer = 0 To 255
                If total > first Then
                    table(v) = CInt(Math.Max(0, table(v) - first) * 255.0 / (total - first))
                Else
                    table(v) = v
                End If
            Next

            For y As Integer = 0 To h - 1
                For x As Integer = 0 To w - 1
                    Dim i As Integer = y * data.Stride + x * 3
                    Dim l As Integer = Luma(px(i + 2), px(i + 1), px(i))
                    Dim change As Integer = table(l) - l
                    px(i) = ToByte(px(i) + change)
                    px(i + 1) = ToByte(px(i + 1) + change)
                    px(i + 2) = ToByte(px(i + 2) + change)
                Next
            Next
            UnlockPixels(p.Image, data, px)
            PictureChanged(False)
        End Sub

        ''' <summary>
        ''' Makes the picture grey (from its luminance); BitmapBits then gives bitsPerPixel.
        ''' </summary>
        Public Sub Grayscale(ByVal bitsPerPixel As Integer)
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then Return
            Dim data As BitmapData = Nothing
            Dim px As Byte() = LockPixels(p.Image, data)
            For y As Integer = 0 To p.Image.Height - 1
                For x As Integer = 0 To p.Image.Width - 1
                    Dim i As Integer = y * data.Stride + x * 3
                    Dim l As Byte = CByte(Luma(px(i + 2), px(i + 1), px(i)))
                    px(i) = l
                    px(i + 1) = l
                    px(i + 2) = l
                Next
            Next
            UnlockPixels(p.Image, data, px)
            p.Bits = CShort(bitsPerPixel)
            PictureChanged(False)
        End Sub

        ''' <summary>
        ''' Replaces the red pixels inside the region (the whole picture if there is none) with
        ''' newColor (an RGB value) at lightness percent. A pixel is red when its red is above
        ''' threshold and half as much again as its green and its blue.
        ''' </summary>
        Public Sub RemoveRedeye(ByVal newColor As UInteger, ByVal threshold As Integer, ByVal lightness As Integer)
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then Return
            Dim area As New Rectangle(0, 0, p.Image.Width, p.Image.Height)
            If m_HasRgn Then area.Intersect(m_Rgn)
            Dim c As Color = ColorOf(newColor)
            Dim newR As Byte = ToByte(c.R * lightness / 100)
            Dim newG As Byte = ToByte(c.G * lightness / 100)
            Dim newB As Byte = ToByte(c.B * lightness / 100)

            Dim data As BitmapData = Nothing
            Dim px As Byte() = LockPixels(p.Image, data)
            For y As Integer = area.Top To area.Bottom - 1
                For x As Integer = area.Left To area.Right - 1
                    If m_HasRgn AndAlso m_RgnEllipse AndAlso Not InEllipse(m_Rgn, x, y) Then Continue For
                    Dim i As Integer = y * data.Stride + x * 3
                    Dim r As Integer = px(i + 2)
                    Dim g As Integer = px(i + 1)
                    Dim b As Integer = px(i)
                    If r > threshold AndAlso r * 2 > g * 3 AndAlso r * 2 > b * 3 Then
                        px(i) = newB
                        px(i + 1) = newG
                        px(i + 2) = newR
                    End If
                Next
            Next
            UnlockPixels(p.Image, data, px)
            PictureChanged(False)
        End Sub

        ''' <summary>
        ''' Maps every colour value of every pixel through the table.
        ''' </summary>
        Private Sub ApplyTable(ByVal table As Byte())
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then Return
            Dim data As BitmapData = Nothing
            Dim px As Byte() = LockPixels(p.Image, data)
            For i As Integer = 0 To px.Length - 1
                px(i) = table(px(i))
            Next
            UnlockPixels(p.Image, data, px)
            PictureChanged(False)
        End Sub

        ''' <summary>
        ''' The pixels as bytes (blue, green, red per pixel; each row data.Stride long).
        ''' </summary>
        Private Shared Function LockPixels(ByVal image As System.Drawing.Bitmap, ByRef data As BitmapData) As Byte()
            data = image.LockBits(New Rectangle(0, 0, image.Width, image.Height), ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
            Dim px(data.Stride * image.Height - 1) As Byte
            Marshal.Copy(data.Scan0, px, 0, px.Length)
            Return px
        End Function

        ''' <summary>
        ''' Writes px back (unless Nothing) and unlocks.
        ''' </summary>
        Private Shared Sub UnlockPixels(ByVal image As System.Drawing.Bitmap, ByVal data As BitmapData, ByVal px As Byte())
            If px IsNot Nothing Then Marshal.Copy(px, 0, data.Scan0, px.Length)
            image.UnlockBits(data)
        End Sub

        Private Shared Function Luma(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer) As Integer
            Return (r * 299 + g * 587 + b * 114 + 500) \ 1000
        End Function

        Private Shared Function ToByte(ByVal v As Double) As Byte
            If v < 0 Then Return 0
            If v > 255 Then Return 255
            Return CByte(v)
        End Function

        ''' <summary>A COLORREF (red in the low byte) as a Color.</summary>
        Private Shared Function ColorOf(ByVal rgb As UInteger) As Color
            Return Color.FromArgb(CInt(rgb And &HFFUI), CInt((rgb >> 8) And &HFFUI), CInt((rgb >> 16) And &HFFUI))
        End Function

        Private Shared Function InEllipse(ByVal r As Rectangle, ByVal x As Integer, ByVal y As Integer) As Boolean
            Dim dx As Double = (x + 0.5 - (r.Left + r.Width / 2.0)) / (r.Width / 2.0)
            Dim dy As Double = (y + 0.5 - (r.Top + r.Height / 2.0)) / (r.Height / 2.0)
            Return dx * dx + dy * dy <= 1
        End Function

#End Region

#Region "View"

        Public Property AutoRepaint() As Boolean
            Get
                Return m_AutoRepaint
            End Get
            Set(ByVal value As Boolean)
                m_AutoRepaint = value
                If value Then Repaint()
            End Set
        End Property

        ''' <summary>Stored. The rectangles are always set again when the picture changes.</summary>
        Public Property AutoSetRects() As Boolean

        ''' <summary>When on, dragging a picture larger than the control moves it.</summary>
        Public Property AutoPan() As Boolean = True

        ''' <summary>3 (fit) fits the picture to the control; other values show it at PaintZoomFactor.</summary>
        Public Property PaintSizeMode() As Short
            Get
                Return m_PaintSizeMode
            End Get
            Set(ByVal value As Short)
                m_PaintSizeMode = value
                m_Fit = (value = PAINTSIZEMODE_FIT)
                SetRects()
                If m_AutoRepaint Then Repaint()
            End Set
        End Property

        ''' <summary>Zoom in percent; assigning it leaves fit mode.</summary>
        Public Property PaintZoomFactor() As Integer
            Get
                Return m_PaintZoomFactor
            End Get
            Set(ByVal value As Integer)
                If value <= 0 Then Throw New ArgumentOutOfRangeException("PaintZoomFactor")
                m_PaintZoomFactor = value
                m_Fit = False
                SetRects()
                If m_AutoRepaint Then Repaint()
            End Set
        End Property

        ''' <summary>Stored; every ScaleMode gives pixels.</summary>
        Public Property ScaleMode() As Short = 3

        Public ReadOnly Property ScaleWidth() As Single
            Get
                Return ClientSize.Width
            End Get
        End Property

        Public ReadOnly Property ScaleHeight() As Single
            Get
                Return ClientSize.Height
            End Get
        End Property

        Public ReadOnly Property DstLeft() As Single
            Get
                Return m_Dst.X
            End Get
        End Property

        Public ReadOnly Property DstTop() As Single
            Get
                Return m_Dst.Y
            End Get
        End Property

        Public ReadOnly Property DstWidth() As Single
            Get
                Return m_Dst.Width
            End Get
        End Property

        Public ReadOnly Property DstHeight() As Single
            Get
                Return m_Dst.Height
            End Get
        End Property

        Public ReadOnly Property DstClipLeft() As Single
            Get
                Return m_Clip.X
            End Get
        End Property

        Public ReadOnly Property DstClipTop() As Single
            Get
                Return m_Clip.Y
            End Get
        End Property

        Public ReadOnly Property DstClipWidth() As Single
            Get
                Return m_Clip.Width
            End Get
        End Property

        Public ReadOnly Property DstClipHeight() As Single
            Get
                Return m_Clip.Height
            End Get
        End Property

        ''' <summary>Where the picture is drawn, in client pixels.</summary>
        Public Sub SetDstRect(ByVal left As Single, ByVal top As Single, ByVal width As Single, ByVal height As Single)
            m_Dst = New RectangleF(left, top, width, height)
            m_ViewValid = False
            If m_AutoRepaint Then Repaint()
        End Sub

        ''' <summary>
        ''' The part of the control that is painted. A negative width or height counts from the
        ''' other edge, so DstClip* always give the rectangle with its left, top corner first.
        ''' </summary>
        Public Sub SetDstClipRect(ByVal left As Single, ByVal top As Single, ByVal width As Single, ByVal height As Single)
            m_Clip = Normal(New RectangleF(left, top, width, height))
            If m_AutoRepaint Then Repaint()
        End Sub

        Public ReadOnly Property ConvertX() As Single
            Get
                Return m_ConvertX
            End Get
        End Property

        Public ReadOnly Property ConvertY() As Single
            Get
                Return m_ConvertY
            End Get
        End Property

        ''' <summary>The bitmap point under client point (x, y), into ConvertX and ConvertY.</summary>
        Public Sub ClientToBitmap(ByVal x As Single, ByVal y As Single)
            Dim p As PointF = ToBitmap(New PointF(x, y))
            m_ConvertX = p.X
            m_ConvertY = p.Y
        End Sub

        ''' <summary>The client point over bitmap point (x, y), into ConvertX and ConvertY.</summary>
        Public Sub BitmapToClient(ByVal x As Single, ByVal y As Single)
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then
                m_ConvertX = x
                m_ConvertY = y
                Return
            End If
            m_ConvertX = m_Dst.X + x * m_Dst.Width / p.Image.Width
            m_ConvertY = m_Dst.Y + y * m_Dst.Height / p.Image.Height
        End Sub

        Private Function ToBitmap(ByVal client As PointF) As PointF
            Dim p As LeadPicture = Picture()
            If p Is Nothing OrElse m_Dst.Width = 0 OrElse m_Dst.Height = 0 Then Return client
            Return New PointF((client.X - m_Dst.X) * p.Image.Width / m_Dst.Width, (client.Y - m_Dst.Y) * p.Image.Height / m_Dst.Height)
        End Function

        Public Sub ForceRepaint()
            Repaint()
            If IsHandleCreated AndAlso Not InvokeRequired Then Update()
        End Sub

        ''' <summary>
        ''' Sets the destination (fit, or zoomed and centred) and clip (the whole control)
        ''' rectangles for the picture and the control's size.
        ''' </summary>
        Private Sub SetRects()
            Dim cw As Single = ClientSize.Width
            Dim ch As Single = ClientSize.Height
            m_Clip = New RectangleF(0, 0, cw, ch)
            m_ViewValid = False
            Dim p As LeadPicture = Picture()
            If p Is Nothing Then
                m_Dst = RectangleF.Empty
                Return
            End If
            Dim bw As Integer = p.Image.Width
            Dim bh As Integer = p.Image.Height
            Dim w, h As Single
            If m_Fit Then
                Dim scale As Single = Math.Min(cw / bw, ch / bh)
                w = CSng(Math.Round(bw * scale))
                h = CSng(Math.Round(bh * scale))
            Else
                w = CSng(Math.Round(bw * m_PaintZoomFactor / 100.0))
                h = CSng(Math.Round(bh * m_PaintZoomFactor / 100.0))
            End If
            m_Dst = New RectangleF(CSng(Math.Floor((cw - w) / 2)), CSng(Math.Floor((ch - h) / 2)), w, h)
        End Sub

        ''' <summary>
        ''' Asks for a repaint; from another thread (PreviewPanel's loader) it is passed to the
        ''' control's own thread.
        ''' </summary>
        Private Sub Repaint()
            If Not IsHandleCreated Then Return
            If InvokeRequired Then
                BeginInvoke(New MethodInvoker(AddressOf Invalidate))
            Else
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            SetRects()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            SyncLock m_PaintLock
                PaintPicture(e.Graphics)
            End SyncLock
        End Sub

        Private Sub PaintPicture(ByVal canvas As Graphics)
            Dim p As LeadPicture = Picture()
            If p IsNot Nothing AndAlso m_Dst.Width >= 1 AndAlso m_Dst.Height >= 1 Then
                canvas.SetClip(m_Clip)
                Dim dst As Rectangle = Rectangle.Round(m_Dst)
                If dst.Width <= p.Image.Width Then
                    ' Shrunk: drawn from a copy scaled once, so rubber band drags stay quick.
                    If Not m_ViewValid OrElse m_View Is Nothing OrElse m_View.Width <> dst.Width OrElse m_View.Height <> dst.Height Then
                        If m_View IsNot Nothing Then m_View.Dispose()
                        m_View = New System.Drawing.Bitmap(dst.Width, dst.Height, PixelFormat.Format24bppRgb)
                        Using g As Graphics = Graphics.FromImage(m_View)
                            g.InterpolationMode = InterpolationMode.HighQualityBilinear
                            g.PixelOffsetMode = PixelOffsetMode.HighQuality
                            g.DrawImage(p.Image, New Rectangle(0, 0, dst.Width, dst.Height))
                        End Using
                        m_ViewValid = True
                    End If
                    canvas.DrawImage(m_View, dst)
                Else
                    ' Enlarged: whole pixels, as a zoom shows them.
                    canvas.InterpolationMode = InterpolationMode.NearestNeighbor
                    canvas.PixelOffsetMode = PixelOffsetMode.Half
                    canvas.DrawImage(p.Image, dst)
                End If
                canvas.ResetClip()
            End If

            If m_Marking Then
                DrawFrame(canvas, Normal(RectangleF.FromLTRB(m_MarkStart.X, m_MarkStart.Y, m_MarkEnd.X, m_MarkEnd.Y)), RgnMarkingMode = RGNMARK_ELLIPSE)
            ElseIf m_HasRgn AndAlso m_RgnFrameType <> 0 AndAlso p IsNot Nothing Then
                Dim sx As Single = m_Dst.Width / p.Image.Width
                Dim sy As Single = m_Dst.Height / p.Image.Height
                DrawFrame(canvas, New RectangleF(m_Dst.X + m_Rgn.X * sx, m_Dst.Y + m_Rgn.Y * sy, m_Rgn.Width * sx, m_Rgn.Height * sy), m_RgnEllipse)
            End If
            If m_BandVisible OrElse m_Banding Then
                DrawFrame(canvas, Normal(m_Band), False)
            End If
        End Sub

        ''' <summary>A dashed black line over a white one, seen on any picture.</summary>
        Private Shared Sub DrawFrame(ByVal g As Graphics, ByVal r As RectangleF, ByVal ellipse As Boolean)
            Using white As New Pen(Color.White), black As New Pen(Color.Black)
                black.DashStyle = DashStyle.Dash
                For Each pen As Pen In New Pen() {white, black}
                    If ellipse Then
                        g.DrawEllipse(pen, r)
                    Else
                        g.DrawRectangle(pen, r.X, r.Y, r.Width, r.Height)
                    End If
                Next
            End Using
        End Sub

        ''' <summary>The same rectangle with a positive width and height.</summary>
        Private Shared Function Normal(ByVal r As RectangleF) As RectangleF
            Return RectangleF.FromLTRB(Math.Min(r.Left, r.Right), Math.Min(r.Top, r.Bottom), Math.Max(r.Left, r.Right), Math.Max(r.Top, r.Bottom))
        End Function

        ''' <summary>A position that keeps a picture of the given size over the room, or centres it.</summary>
        Private Shared Function KeepInView(ByVal position As Single, ByVal size As Single, ByVal room As Single) As Single
            If size <= room Then Return CSng(Math.Floor((room - size) / 2))
            Return Math.Min(0, Math.Max(room - size, position))
        End Function

#End Region

#Region "Rubber band and region"

        Public Property AutoRubberBand() As Boolean

        Public Property RubberBandVisible() As Boolean
            Get
                Return m_BandVisible
            End Get
            Set(ByVal value As Boolean)
                m_BandVisible = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property RubberBandLeft() As Single
            Get
                Return m_Band.X
            End Get
        End Property

        Public ReadOnly Property RubberBandTop() As Single
            Get
                Return m_Band.Y
            End Get
        End Property

        ''' <summary>Negative when the band was dragged to the left.</summary>
        Public Property RubberBandWidth() As Single
            Get
                Return m_Band.Width
            End Get
            Set(ByVal value As Single)
                m_Band.Width = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Negative when the band was dragged upwards.</summary>
        Public Property RubberBandHeight() As Single
            Get
                Return m_Band.Height
            End Get
            Set(ByVal value As Single)
                m_Band.Height = value
                Invalidate()
            End Set
        End Property

        Public Sub SetRubberBandRect(ByVal left As Single, ByVal top As Single, ByVal width As Single, ByVal height As Single)
            m_Band = New RectangleF(left, top, width, height)
            Invalidate()
        End Sub

        ''' <summary>
        ''' While not 0, a drag marks the region: 3 an ellipse, any other value a rectangle. A new
        ''' region replaces the old one.
        ''' </summary>
        Public Property RgnMarkingMode() As Short

        ''' <summary>0: the region is not outlined; any other value: it is.</summary>
        Public Property RgnFrameType() As Short
            Get
                Return m_RgnFrameType
            End Get
            Set(ByVal value As Short)
                m_RgnFrameType = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property HasRgn() As Boolean
            Get
                Return m_HasRgn
            End Get
        End Property

        Public Sub FreeRgn()
            m_HasRgn = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            ' The program's handler turns the tools on, so it runs before the drag starts.
            RaiseEvent MouseDownEvent(Me, New _DLeadEvents_MouseDownEvent(ButtonCode(e.Button), ShiftCode(), e.X, e.Y))
            If e.Button <> MouseButtons.Left Then Return
            If RgnMarkingMode <> 0 Then
                m_Marking = True
                m_MarkStart = e.Location
                m_MarkEnd = e.Location
                m_HasRgn = False
            ElseIf AutoRubberBand Then
                m_Banding = True
                m_Band = New RectangleF(e.X, e.Y, 0, 0)
            ElseIf AutoPan Then
                m_Panning = True
                m_PanFrom = e.Location
                m_PanDst = m_Dst.Location
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If m_Marking Then
                m_MarkEnd = e.Location
                Invalidate()
            ElseIf m_Banding Then
                m_Band.Width = e.X - m_Band.X
                m_Band.Height = e.Y - m_Band.Y
            ElseIf m_Panning Then
                m_Dst.X = KeepInView(m_PanDst.X + e.X - m_PanFrom.X, m_Dst.Width, ClientSize.Width)
                m_Dst.Y = KeepInView(m_PanDst.Y + e.Y - m_PanFrom.Y, m_Dst.Height, ClientSize.Height)
                Invalidate()
            End If
            ' The program's handler may change the band (it holds it to the print ratio).
            RaiseEvent MouseMoveEvent(Me, New _DLeadEvents_MouseMoveEvent(ButtonCode(e.Button), ShiftCode(), e.X, e.Y))
            If m_Banding Then Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If m_Marking Then
                ' The region is set before the program's handler turns marking off.
                m_Marking = False
                Dim a As PointF = ToBitmap(m_MarkStart)
                Dim b As PointF = ToBitmap(m_MarkEnd)
                m_Rgn = Rectangle.Round(Normal(RectangleF.FromLTRB(a.X, a.Y, b.X, b.Y)))
                Dim p As LeadPicture = Picture()
                If p IsNot Nothing Then m_Rgn.Intersect(New Rectangle(0, 0, p.Image.Width, p.Image.Height))
                m_RgnEllipse = (RgnMarkingMode = RGNMARK_ELLIPSE)
                m_HasRgn = p IsNot Nothing AndAlso m_Rgn.Width > 0 AndAlso m_Rgn.Height > 0
            End If
            m_Banding = False
            m_Panning = False
            RaiseEvent MouseUpEvent(Me, New _DLeadEvents_MouseUpEvent(ButtonCode(e.Button), ShiftCode(), e.X, e.Y))
            Invalidate()
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickEvent(Me, e)
        End Sub

        ''' <summary>1 left, 2 right, 4 middle.</summary>
        Private Shared Function ButtonCode(ByVal button As MouseButtons) As Short
            Dim code As Short = 0
            If (button And MouseButtons.Left) <> 0 Then code = code Or 1S
            If (button And MouseButtons.Right) <> 0 Then code = code Or 2S
            If (button And MouseButtons.Middle) <> 0 Then code = code Or 4S
            Return code
        End Function

        ''' <summary>1 Shift, 2 Ctrl, 4 Alt, as held now.</summary>
        Private Shared Function ShiftCode() As Short
            Dim code As Short = 0
            If (ModifierKeys And Keys.Shift) <> 0 Then code = code Or 1S
            If (ModifierKeys And Keys.Control) <> 0 Then code = code Or 2S
            If (ModifierKeys And Keys.Alt) <> 0 Then code = code Or 4S
            Return code
        End Function

#End Region

#Region "Plain: stored only"

        ''' <summary>Plain: shows no magnifier.</summary>
        Public Sub StartMagGlass(ByVal width As Integer, ByVal height As Integer, ByVal zoom As Integer, ByVal maskPlaneColor As UInteger, ByVal penColor As UInteger, ByVal ellipse As Boolean, ByVal borderSize As Integer, ByVal border3D As Boolean, ByVal crosshair As Short, ByVal ignoreRgn As Boolean, ByVal center As Boolean)
        End Sub

        Public Sub StopMagGlass()
        End Sub

        ''' <summary>Plain: shows no pan window, so it answers False.</summary>
        Public Function ShowPanWin(ByVal show As Boolean) As Boolean
            Return False
        End Function

        Public Property Floater() As Integer
        Public Property PaintEffect() As Integer
        Public Property EffectDelay() As Integer
        Public Property EffectGrain() As Integer
        Public Property EnableProgressEvent() As Boolean
        Public Property PaintPalette() As Short
        Public Property BitonalScaling() As Short
        Public Property PaintScaling() As Short
        Public Property PaintDither() As Short
        Public Property PanWinPaintPalette() As Short
        Public Property PanWinBitonalScaling() As Short
        Public Property PanWinPaintScaling() As Short
        Public Property PanWinPaintDither() As Short
        Public Property PanWinX() As Integer
        Public Property PanWinY() As Integer
        Public Property PanWinWidth() As Integer
        Public Property PanWinHeight() As Integer
        Public Property PanWinTitle() As String
        Public Property PanWinRectColor() As Color
        Public Property PanWinSysMenu() As Boolean

#End Region

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                SyncLock m_PaintLock
                    If m_Handle <> 0 Then LeadBitmaps.Free(m_Handle)
                    m_Handle = 0
                End SyncLock
                If m_View IsNot Nothing Then m_View.Dispose()
                m_View = Nothing
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
