Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
''' <summary>
''' Prints photos at the sizes of the Print screen through a PrintDocument on the printer chosen
''' for prints. Each page holds the cells of one size, centred on the paper; each photo fills its
''' cell inside the border, turned when its shape differs from the cell's.
''' </summary>
Public Class CPrint

    Public Event PrintProgress(ByVal lngPercentCompleted As Integer)
    Private WithEvents PrintDoc As PrintDocument

    Private m_bCancelCurrentAction As Boolean

    Private clsGraphics As CGraphics
    Private m_files() As String
    Private m_lngIndex As Integer

    Private m_lngSize As Integer
    Private m_bPrintDates As Boolean
    Private m_sngBorder As Single
    Private m_lngAcross As Integer
    Private m_lngPerPage As Integer
    Private m_sngWidth As Single
    Private m_sngHeight As Single
    Private m_sngBlockHeight As Single

    WriteOnly Property CancelCurrentAction() As Boolean
        Set(ByVal Value As Boolean)
            m_bCancelCurrentAction = Value
        End Set
    End Property

    ''' <summary>
    ''' lngSize is the cmbPrintSize index: 0 Wallet (9 a page), 1 3x5 (4), 2 4x6 (3), 3 4x6 (2),
    ''' 4 5x7 (2), 5 8x10 (1). sngBorder is in inches. Returns False when the print dialog or the
    ''' job was cancelled.
    ''' </summary>
    Public Function DoPrint(ByRef strFiles() As String, ByVal lngSize As Integer, ByVal bPrintDates As Boolean, ByVal sngBorder As Single, ByVal bPrintPreview As Boolean) As Boolean

        m_bCancelCurrentAction = False
        m_files = strFiles
        m_lngSize = lngSize
        m_bPrintDates = bPrintDates
        m_sngBorder = sngBorder

        ' Cell width and height in inches, as the editor crops them, cells across, cells a page, and
        ' the height of the page's cells. 4x6 (3) has two upright cells and a turned one below.
        Select Case lngSize
            Case 0 : m_sngWidth = 2 : m_sngHeight = 3 : m_lngAcross = 3 : m_lngPerPage = 9 : m_sngBlockHeight = 9
            Case 1 : m_sngWidth = 3.5 : m_sngHeight = 5 : m_lngAcross = 2 : m_lngPerPage = 4 : m_sngBlockHeight = 10
            Case 2 : m_sngWidth = 4 : m_sngHeight = 6 : m_lngAcross = 2 : m_lngPerPage = 3 : m_sngBlockHeight = 10
            Case 3 : m_sngWidth = 6 : m_sngHeight = 4 : m_lngAcross = 1 : m_lngPerPage = 2 : m_sngBlockHeight = 8
            Case 4 : m_sngWidth = 7 : m_sngHeight = 5 : m_lngAcross = 1 : m_lngPerPage = 2 : m_sngBlockHeight = 10
            Case Else : m_sngWidth = 8 : m_sngHeight = 10 : m_lngAcross = 1 : m_lngPerPage = 1 : m_sngBlockHeight = 10
        End Select

        clsGraphics = New CGraphics
        PrintDoc = New PrintDocument()
        PrintDoc.PrinterSettings.PrinterName = My.Settings.PrinterNamePrints
        PrintDoc.DocumentName = "PhotoShield - Prints"

        ' As in CThumbnail: auto start prints at once; otherwise the preview, or the print dialog
        ' when the settings ask for it.
        If gAutoStart Then
            PrintDoc.Print()
        ElseIf bPrintPreview Then
            Dim PrintPreviewDialog1 As New PrintPreviewDialog()
            PrintPreviewDialog1.Document = PrintDoc
            PrintPreviewDialog1.ShowDialog()
            PrintPreviewDialog1.Dispose()
        ElseIf My.Settings.ShowPrintDialog Then
            Dim PrintDialog1 As New PrintDialog()
            PrintDialog1.Document = PrintDoc
            If PrintDialog1.ShowDialog() <> DialogResult.OK Then Return False
            PrintDoc.Print()
        Else
            PrintDoc.Print()
        End If

        Return Not m_bCancelCurrentAction

    End Function

    ''' <summary>
    ''' Draws the next photos, one to a cell, from m_lngIndex on.
    ''' </summary>
    Private Sub PrintDoc_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDoc.PrintPage
        Dim printerInfo As New CPrinterInfo(PrintDoc.PrinterSettings.PrinterName)
        Dim bPreview As Boolean = PrintDoc.PrintController.IsPreview
        Dim sngLeft, sngTop, x, y, w, h As Single
        Dim lngWidth, lngHeight, n As Integer
        Dim strPicture, strDate As String
        Dim fontDate As New Font("Arial", 8)

        ' Cells are reckoned in inches and drawn in points (72 to the inch), in which Mono's printer
        ' graphics also turn pictures. Positions are page positions minus the non-printable offsets.
        e.Graphics.PageUnit = GraphicsUnit.Point
        sngLeft = (printerInfo.PhysicalPageWidth - m_lngAcross * m_sngWidth) / 2 - printerInfo.NonPrintableLeftMargin
        sngTop = (printerInfo.PhysicalPageHeight - m_sngBlockHeight) / 2 - printerInfo.NonPrintableTopMargin

        For n = 0 To m_lngPerPage - 1
            If m_lngIndex > UBound(m_files) Then Exit For
            RaiseEvent PrintProgress(CInt((m_lngIndex + 1) / (UBound(m_files) + 1) * 100))
            Application.DoEvents()
            If m_bCancelCurrentAction Then Exit For

            x = sngLeft + (n Mod m_lngAcross) * m_sngWidth
            y = sngTop + (n \ m_lngAcross) * m_sngHeight
            w = m_sngWidth
            h = m_sngHeight
            If m_lngSize = 2 And n = 2 Then
                x = sngLeft + 1
                w = m_sngHeight
                h = m_sngWidth
            End If

            ' The edited copy "name__PS.JPEG", where there is one, is printed in place of the photo.
            strPicture = m_files(m_lngIndex)
            If Len(Dir(GetOnlyFoldername(strPicture) & FieldRetrieve(GetOnlyFilename(strPicture), ".", 1) & PS_EDIT_EXTENSION)) Then
                strPicture = GetOnlyFoldername(strPicture) & FieldRetrieve(GetOnlyFilename(strPicture), ".", 1) & PS_EDIT_EXTENSION
            End If
            clsGraphics.GetPictureSize(strPicture, lngWidth, lngHeight)
            clsGraphics.StretchPrinterPicture(e.Graphics, strPicture, (x + m_sngBorder) * 72, (y + m_sngBorder) * 72, (w - 2 * m_sngBorder) * 72, (h - 2 * m_sngBorder) * 72, 1, (lngWidth > lngHeight) <> (w > h), True)

            ' The date of the photo's file, in the lower right corner of the photo.
            If m_bPrintDates Then
                strDate = Format(FileDateTime(m_files(m_lngIndex)), "Short Date")
                Dim p_fSize As SizeF = clsGraphics.MeasurePrinterText(e.Graphics, strDate, fontDate, bPreview)
                clsGraphics.DrawPrinterText(e.Graphics, strDate, fontDate, Brushes.Orange, x + w - m_sngBorder - p_fSize.Width - 0.05, y + h - m_sngBorder - p_fSize.Height - 0.05, bPreview)
            End If
            m_lngIndex = m_lngIndex + 1
        Next

        e.Cancel = m_bCancelCurrentAction
        e.HasMorePages = Not m_bCancelCurrentAction And m_lngIndex <= UBound(m_files)

    End Sub

    ''' <summary>
    ''' Each job, the preview's and the print's, starts again at the first photo.
    ''' </summary>
    Private Sub PrintDoc_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDoc.BeginPrint
        m_lngIndex = 0
    End Sub

End Class
