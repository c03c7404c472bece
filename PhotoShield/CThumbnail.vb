' Prints pages of picture thumbnails, from a folder or from the m_files list, through a
' PrintDocument. DoPrint reads the grid, margin, caption and header/footer options from the main
' form and gets the ordered file list and its count from CMedia. It then prints at once, shows a
' preview, or shows a print dialog. Printing raises BeginPrint, which sets the page range and
' builds fonts and brushes, and then PrintPage for each page, which draws a grid of captioned
' pictures plus a header and footer. The handlers share page counters, layout sizes and drawing
' objects through fields, so DoPrint must set them before any print or preview of the document.
Option Strict Off
Option Explicit On
Imports System.Drawing.Printing
Public Class CThumbnail

    ''' <summary>
    ''' Raised for each image drawn, with that image's 1-based index over the whole image count as a
    ''' percent, so a job that starts past page 1 does not start at zero.
    ''' </summary>
    Public Event PrintProgress(ByVal lngPercentCompleted As Integer)
    ''' <summary>
    ''' The caller must fill this before calling DoPrint with QUERY_FOLDER; it is handed to CMedia
    ''' together with the chosen sort index.
    ''' </summary>
    Public m_files() As String = Nothing
    Private WithEvents PrintDoc As PrintDocument

    ''' <summary>
    ''' Read between images in PrintPage. Once it is set, the current page stops drawing pictures,
    ''' still draws its header and footer, and then cancels the job.
    ''' </summary>
    Private m_bCancelCurrentAction As Boolean = False

    Private clsGraphics As CGraphics
    Private clsMedia As CMedia

    ''' <summary>
    ''' Reset by BeginPrint and advanced by PrintPage; it alone tells PrintPage which slice of the
    ''' image list to draw.
    ''' </summary>
    Private m_lngCurrentPage As Integer = 1
    Private m_lngFirstPage As Integer   'The pages of this job, all or those chosen in the print dialog.
    Private m_lngLastPage As Integer

    Private m_lngImageCount As Integer
    ''' <summary>
    ''' Whole pages needed for all images, set by DoPrint; it also feeds the "&lt;PAGE&gt;" text and
    ''' the last-page index cut-off.
    ''' </summary>
    Private m_lngPageCount As Integer
    Private m_lngDown As Integer
    Private m_lngAcross As Integer
    Private m_sngQuality As Single
    Private m_bPrintDates As Boolean
    Private m_strHeaderString As String
    Private m_strFooterString As String
    ''' <summary>
    ''' Index from the form's alignment list, read in PrintPage as 0 left, 1 centre and 2 right.
    ''' </summary>
    Private m_lngAlign As Integer

    ''' <summary>
    ''' All in inches. They are measured on the first page of each job and reused, so every page of
    ''' a job shares one grid.
    ''' </summary>
    Private m_sngHeaderFontHeight As Single
    Private m_sngFooterFontHeight As Single
    Private m_sngLabelFontHeight As Single
    Private m_ySep As Single
    Private m_xSep As Single
    Private m_picWidth As Single
    Private m_picHeight As Single

    Private m_fontLabel As Font
    Private m_fontHeader As Font
    Private m_fontFooter As Font
    Private m_brushLabel As SolidBrush
    Private m_brushHeader As SolidBrush
    Private m_brushFooter As SolidBrush

    Private m_strPath As String

    ''' <summary>
    ''' Inches from the form's text boxes; layout subtracts them from the physical page size.
    ''' </summary>
    Private m_sngMarginLeft As Single
    Private m_sngMarginRight As Single
    Private m_sngMarginTop As Single
    Private m_sngMarginBottom As Single
    ''' <summary>
    ''' Hundredths of an inch, as Margins requires; it is applied to the printer defaults, to each
    ''' page in QueryPageSettings and again in PrintPage.
    ''' </summary>
    Dim m_margins As Drawing.Printing.Margins

    Public WriteOnly Property CancelCurrentAction() As Boolean
        Set(ByVal Value As Boolean)
            m_bCancelCurrentAction = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns False only when the source holds no images; every other path returns True, whether
    ''' the job printed, was previewed or the dialog was closed.
    ''' </summary>
    Public Function DoPrint(ByVal strPath As String, ByVal strMask As String, ByVal sngQuality As Single, ByRef fMain As frmMain) As Boolean

        m_bCancelCurrentAction = False
        m_strPath = strPath
        ' The grid comes from combo text, and CInt raises an exception if that text is not
        ' numeric.
        m_lngDown = CInt(fMain.cmbThumbDown.Text)
        m_lngAcross = CInt(fMain.cmbThumbAcross.Text)

        clsMedia = New CMedia

        ' QUERY_FOLDER in place of a folder stands for the last find. With it, m_files
        ' is the source instead of a folder.
        If strPath = QUERY_FOLDER Then
            m_lngImageCount = clsMedia.SetSourceFilesArray(m_files, fMain.cmbThumbSort.SelectedIndex)
        Else
            m_lngImageCount = clsMedia.SetSourceFolder(m_strPath, strMask, fMain.cmbThumbSort.SelectedIndex)
        End If
        ' With no images, nothing is printed and the CMedia instance is dropped.
        If m_lngImageCount = 0 Then
            clsMedia = Nothing
            Return False
        End If
        ' Example: 25 images on a 4 down by 3 across grid give Int(24 / 12) + 1 = 3 pages, and
        ' exactly 24 images give Int(23 / 12) + 1 = 2.
        m_lngPageCount = Int((m_lngImageCount - 1) / (m_lngDown * m_lngAcross)) + 1

        ' Val yields 0 for text that is not a number, so bad margin text becomes a zero margin
        ' instead of an error.
        m_sngMarginLeft = CSng(Val(fMain.txtMarginLeft.Text))
        m_sngMarginRight = CSng(Val(fMain.txtMarginRight.Text))
        m_sngMarginTop = CSng(Val(fMain.txtMarginTop.Text))
        m_sngMarginBottom = CSng(Val(fMain.txtMarginBottom.Text))

        m_sngQuality = sngQuality
        m_bPrintDates = fMain.chkThumbDates.Checked
        m_strHeaderString = fMain.txtThumbHeader.Text
        m_strFooterString = fMain.txtThumbFooter.Text
        m_lngAlign = fMain.cmbThumbAlign.SelectedIndex

        clsGraphics = New CGraphics
        m_bCancelCurrentAction = False

        ' Example: a 0.5 inch margin becomes 50, and 0.333 rounds to 33.
        m_margins = New Drawing.Printing.Margins(CInt(m_sngMarginLeft * 100), CInt(m_sngMarginRight * 100), _
                                                    CInt(m_sngMarginTop * 100), CInt(m_sngMarginBottom * 100))

        PrintDoc = New PrintDocument()
        PrintDoc.PrinterSettings.DefaultPageSettings.Margins = m_margins
        ' The printer is taken from settings; the print dialog may still change it before
        ' BeginPrint reads the range.
        PrintDoc.PrinterSettings.PrinterName = My.Settings.PrinterNameThumbs
        PrintDoc.DocumentName = "PhotoShield - Thumbnails"

        If gAutoStart Then
            'if the printing automator set up this print job, send it directly to the printer
            PrintDoc.Print()
        Else
            'Here the user called the printing process... 
            If fMain.chkThumbPrintPreview.Checked Then
                'if the user wants a print preview, show it
                Dim PrintPreviewDialog1 As New PrintPreviewDialog()
                PrintPreviewDialog1.Document = PrintDoc
                ' The preview runs BeginPrint and every PrintPage without printing. Because
                ' BeginPrint resets the counters, printing from the preview window starts again
                ' from the first page.
                PrintPreviewDialog1.ShowDialog()
                PrintPreviewDialog1.Dispose()
            Else
                'otherwize, show the print dialog, if they actually printed, start it printing
                If My.Settings.ShowPrintDialog Then
                    Dim PrintDialog1 As New PrintDialog()
                    PrintDialog1.Document = PrintDoc
                    PrintDialog1.ShowHelp = False
                    PrintDialog1.AllowPrintToFile = False
                    ' BeginPrint acts only on a SomePages range; any other choice prints from page
                    ' 1 to the last page.
                    PrintDialog1.AllowSelection = True
                    PrintDialog1.AllowSomePages = True
                    PrintDialog1.ShowNetwork = False
                    Dim result As DialogResult = PrintDialog1.ShowDialog() 'this displays the dialog
                    'See if OK was pressed.
                    If result = DialogResult.OK Then 'and it waits for one of the two buttons to be pressed
                        PrintDoc.Print()

                        Return True
                    End If
                Else 'just go ahead and print if they want no dialog
                    PrintDoc.Print() 'print with default settings in this case
                End If

            End If
        End If


        Return True

    End Function

    ''' <summary>
    ''' Called once per page. The page comes from m_lngCurrentPage, and layout sizes are measured on
    ''' the job's first page and reused on later pages.
    ''' </summary>
    Private Sub PrintDoc_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDoc.PrintPage
        Dim strSep As String
        Dim strFormat As String
        Dim strDate As String
        Dim strStartDate As String = ""
        Dim strEndDate As String
        Dim p_fSize As SizeF
        Dim lngRow As Integer
        Dim lngCol As Integer
        Dim lngIndex As Integer
        Dim lngLastIndex As Integer
        Dim lngPageOffset As Integer
        Dim strPicture As String
        Dim strTemp As String
        Dim sngTop As Single
        Dim sngLeft As Single
        Dim sngCaptionLeft As Single
        Dim YHeader As Single
        Dim YFooter As Single
        Dim strCaption As String
        Dim strResult As String
        strSep = "|"
        strEndDate = ""

        ' The non-printable edges are subtracted from every position below, so margins measured
        ' from the paper edge land right when the Graphics origin is at the printable corner.
        Dim printerInfo As New CPrinterInfo(PrintDoc.PrinterSettings.PrinterName)
        Dim bPreview As Boolean = PrintDoc.PrintController.IsPreview

        Dim printableLeftPageOrigin As Single = printerInfo.NonPrintableLeftMargin
        Dim printableTopPageOrigin As Single = printerInfo.NonPrintableTopMargin
        Dim printableBottomMargin As Single = printerInfo.NonPrintableBottomMargin
        Dim pageHeight As Single = printerInfo.PhysicalPageHeight
        Dim pageWidth As Single = printerInfo.PhysicalPageWidth

        ' Inches make the margins, separations and font heights share one unit with the page size.
        e.Graphics.PageUnit = GraphicsUnit.Inch
        e.PageSettings.Margins = m_margins


        ' m_lngFirstPage can be a later page when a range was chosen, so the sizes are measured on
        ' whichever page the job starts with.
        If m_lngCurrentPage = m_lngFirstPage Then

            ' The height of "W" stands for one line of caption text.
            p_fSize = clsGraphics.MeasurePrinterText(e.Graphics, "W", m_fontLabel, bPreview)
            m_sngLabelFontHeight = p_fSize.Height

            m_xSep = 0.125 'one eighth of an inch separation between cols
            m_ySep = m_sngLabelFontHeight + 0.075 'vercetical separation between rows

            p_fSize = clsGraphics.MeasurePrinterText(e.Graphics, "W", m_fontHeader, bPreview)
            m_sngHeaderFontHeight = p_fSize.Height

            p_fSize = clsGraphics.MeasurePrinterText(e.Graphics, "W", m_fontFooter, bPreview)
            m_sngFooterFontHeight = p_fSize.Height

            ' Example: an 8.5 inch page, 3 across and 0.5 inch side margins give (8.5 - 0.25 - 1)
            ' / 3, about 2.417 inches per picture.
            m_picWidth = (pageWidth - ((m_lngAcross - 1) * m_xSep) - m_sngMarginLeft - m_sngMarginRight) / m_lngAcross
            ' Each row reserves m_ySep below its picture for the caption. Example: an 11 inch
            ' page, 4 down, 0.2 inch label and footer heights and 0.5 inch margins give (11 - 1.1
            ' - 1 - 0.2 + 0.06) / 4 = 2.19 inches.
            m_picHeight = ((pageHeight - (m_lngDown * m_ySep) - m_sngMarginTop - m_sngMarginBottom - m_sngFooterFontHeight + 0.06) / m_lngDown)
        End If

        '******************
        'print thumbnails
        '******************

        lngRow = 1
        lngCol = 1
        ' lngLastIndex holds the last image index on this page. Example: with 12 per page, page 2
        ' covers indices 13 to 24, and the last page stops at m_lngImageCount.
        If m_lngCurrentPage = m_lngPageCount Then
            lngLastIndex = m_lngImageCount
        Else
            lngLastIndex = m_lngCurrentPage * (m_lngAcross * m_lngDown)
        End If

        ' Indices are 1-based here. clsMedia.Files is read with lngIndex - 1.
        For lngIndex = (m_lngCurrentPage - 1) * (m_lngAcross * m_lngDown) + 1 To lngLastIndex
            ' Example: image 13 of 25 reports CInt(52) = 52.
            RaiseEvent PrintProgress(CInt(lngIndex / m_lngImageCount * 100))
            ' DoEvents lets a cancel control on the form set the flag while a page is still being
            ' drawn.
            Application.DoEvents()
            If m_bCancelCurrentAction Then Exit For
            ' lngCol steps across a row. Once it passes m_lngAcross, lngRow moves down one line.
            If lngCol > m_lngAcross Then
                lngCol = 1
                lngRow = lngRow + 1
            End If

            strPicture = clsMedia(lngIndex - 1)
            ' An empty entry draws nothing but still uses a grid cell, because lngCol advances
            ' anyway. strStartDate is taken from the page's first cell and strEndDate from the
            ' last one drawn, so "<DATE_RANGE>" covers only this page. The date is the file's last
            ' write time in short date form.
            If strPicture <> vbNullString Then
                'get picture date
                strDate = Format(FileSystem.FileDateTime(strPicture), "Short Date")
                'save start date
                If lngCol = 1 And lngRow = 1 Then strStartDate = strDate
                'save end date
                strEndDate = strDate

                ' Example: column 2 with a 2.417 inch picture, 0.125 separation, 0.5 margin and a
                ' 0.25 printable edge gives 2.417 + 0.125 + 0.5 - 0.25 = 2.792 inches.
                sngLeft = ((lngCol - 1) * m_picWidth) + ((lngCol - 1) * m_xSep) + m_sngMarginLeft - printableLeftPageOrigin
                sngTop = ((lngRow - 1) * m_picHeight) + ((lngRow - 1) * m_ySep) + m_sngMarginTop - printableTopPageOrigin
                ' Picture caption
                If bEval And ((lngIndex Mod 10) = 0) Then
                    ' When bEval is set, every image whose index is a multiple of 10 gets the text
                    ' in its cell instead of the picture.
                    clsGraphics.DrawPrinterText(e.Graphics, "Eval Version", m_fontLabel, System.Drawing.Brushes.Black, CSng(sngLeft + 0.05), CSng(sngTop + 0.05), bPreview)
                Else
                    strTemp = strPicture
                    ' If Dir finds a file with the same base name and PS_EDIT_EXTENSION, that file
                    ' is drawn instead. strTemp keeps the first name so the caption still shows
                    ' the original file.
                    If Len(Dir(GetOnlyFoldername(strPicture) & FieldRetrieve(GetOnlyFilename(strPicture), ".", 1) & PS_EDIT_EXTENSION)) Then
                        strPicture = GetOnlyFoldername(strPicture) & FieldRetrieve(GetOnlyFilename(strPicture), ".", 1) & PS_EDIT_EXTENSION
                    End If
                    clsGraphics.StretchPrinterPicture(e.Graphics, strPicture, sngLeft, sngTop, m_picWidth, m_picHeight, m_sngQuality, False, False)

                    strPicture = strTemp
                End If

                If m_bPrintDates Then
                    strCaption = GetOnlyFilename(strPicture) & " - " & strDate
                Else
                    strCaption = GetOnlyFilename(strPicture)
                End If

                ' The caption is measured for centring or right alignment and then drawn just
                ' under the picture, inside the m_ySep gap.
                p_fSize = clsGraphics.MeasurePrinterText(e.Graphics, strCaption, m_fontLabel, bPreview)
                Select Case m_lngAlign
                    Case 0 'left
                        sngCaptionLeft = sngLeft
                    Case 1 'center
                        ' Example: a 2.4 inch cell and a 1.0 inch caption start 0.7 inch in; a
                        ' caption wider than the cell starts left of the cell.
                        sngCaptionLeft = sngLeft + ((m_picWidth - p_fSize.Width) / 2)
                    Case 2 'right
                        sngCaptionLeft = sngLeft + m_picWidth - p_fSize.Width
                End Select

                clsGraphics.DrawPrinterText(e.Graphics, strCaption, m_fontLabel, m_brushLabel, sngCaptionLeft, sngTop + m_picHeight, bPreview)

            End If
            lngCol = lngCol + 1
        Next lngIndex

        '**************
        'print the header
        '**************

        YHeader = CSng(m_sngMarginTop - m_sngHeaderFontHeight - printableTopPageOrigin - 0.05)
        ' The header's top sits its font height plus 0.05 inch above the top margin line, so it is
        ' drawn inside the margin.
        strFormat = m_strHeaderString
        strFormat = FieldReplace(strFormat, "<FOLDER>", m_strPath)
        strFormat = FieldReplace(strFormat, "<DATE_RANGE>", strStartDate & " to " & strEndDate)
        strFormat = FieldReplace(strFormat, "<PAGE>", "Page " & m_lngCurrentPage & " of " & m_lngPageCount)
        strFormat = FieldReplace(strFormat, "<PAGENUM>", m_lngCurrentPage)

        lngPageOffset = InStr(strFormat, "<PAGENUM+", CompareMethod.Binary)
        If lngPageOffset > 0 Then
            lngPageOffset = Val(FieldRetrieve(Mid(strFormat, lngPageOffset + 9), ">", 1))
        End If
        ' Example: "<PAGENUM+10>" on page 3 reads offset 10 from the text after the 9 characters
        ' of "<PAGENUM+"; "<PAGENUM" becomes "13", giving "13+10>", and then "+10>" is removed.
        ' "<PAGENUM>" was already replaced above, so it is not touched here.
        strFormat = FieldReplace(strFormat, "<PAGENUM", m_lngCurrentPage + lngPageOffset)
        strFormat = FieldReplace(strFormat, "+" & lngPageOffset & ">", Nothing)

        ' Left-aligned Header
        strResult = FieldRetrieve(strFormat, strSep, 1)
        ' Field 1 before strSep is the left part, field 2 the centre and field 3 the right; an
        ' empty part is not drawn.
        If Len(strResult) Then
            clsGraphics.DrawPrinterText(e.Graphics, strResult, m_fontHeader, m_brushHeader, m_sngMarginLeft - printableLeftPageOrigin, YHeader, bPreview)
        End If

        ' Center-aligned Header
        strResult = FieldRetrieve(strFormat, strSep, 2)
        If Len(strResult) Then
            p_fSize = clsGraphics.MeasurePrinterText(e.Graphics, strResult, m_fontHeader, bPreview)
            ' Centres within the margins. Example: an 8.5 inch page, 0.5 margins and 2 inch text
            ' give (8.5 - 1 - 2) / 2 + 0.5 = 3.25 inches, less the printable edge.
            clsGraphics.DrawPrinterText(e.Graphics, strResult, m_fontHeader, m_brushHeader, ((pageWidth - m_sngMarginRight - m_sngMarginLeft - p_fSize.Width) / 2) + m_sngMarginLeft - printableLeftPageOrigin, YHeader, bPreview)
        End If

        ' Right-aligned Header
        strResult = FieldRetrieve(strFormat, strSep, 3)
        If Len(strResult) Then
            p_fSize = clsGraphics.MeasurePrinterText(e.Graphics, strResult, m_fontHeader, bPreview)
            clsGraphics.DrawPrinterText(e.Graphics, strResult, m_fontHeader, m_brushHeader, pageWidth - m_sngMarginRight - printableLeftPageOrigin - p_fSize.Width, YHeader, bPreview)
        End If

        '***********
        'print footer
        '***********

        YFooter = CSng(pageHeight - printableTopPageOrigin - m_sngMarginBottom - m_sngFooterFontHeight + 0.06)
        ' The footer normally sits just above the bottom margin. If that would fall into the
        ' non-printable bottom strip, it is raised to stay printable. Example: a 0.1 inch margin
        ' over a 0.2 inch strip is pulled up.
        If YFooter > pageHeight - printableBottomMargin - printableTopPageOrigin - m_sngFooterFontHeight - 0.06 Then YFooter = CSng(pageHeight - printableBottomMargin - printableTopPageOrigin - m_sngFooterFontHeight - 0.06)

        ' The same placeholders, page offset and three-part split as the header apply to the
        ' footer.
        strFormat = m_strFooterString
        strFormat = FieldReplace(strFormat, "<FOLDER>", m_strPath)
        strFormat = FieldReplace(strFormat, "<DATE_RANGE>", strStartDate & " to " & strEndDate)
        strFormat = FieldReplace(strFormat, "<PAGE>", "Page " & m_lngCurrentPage & " of " & m_lngPageCount)
        strFormat = FieldReplace(strFormat, "<PAGENUM>", m_lngCurrentPage)

        lngPageOffset = InStr(strFormat, "<PAGENUM+", CompareMethod.Binary)
        If lngPageOffset > 0 Then
            lngPageOffset = Val(FieldRetrieve(Mid(strFormat, lngPageOffset + 9), ">", 1))
        End If
        strFormat = FieldReplace(strFormat, "<PAGENUM", m_lngCurrentPage + lngPageOffset)
        strFormat = FieldReplace(strFormat, "+" & lngPageOffset & ">", Nothing)

        ' Left-aligned Footer
        strResult = FieldRetrieve(strFormat, strSep, 1)
        If Len(strResult) Then
            clsGraphics.DrawPrinterText(e.Graphics, strResult, m_fontFooter, m_brushFooter, m_sngMarginLeft - printableLeftPageOrigin, YFooter, bPreview)
        End If

        ' Center-aligned Footer
        strResult = FieldRetrieve(strFormat, strSep, 2)
        If Len(strResult) Then
            p_fSize = clsGraphics.MeasurePrinterText(e.Graphics, strResult, m_fontFooter, bPreview)
            clsGraphics.DrawPrinterText(e.Graphics, strResult, m_fontFooter, m_brushFooter, ((pageWidth - m_sngMarginRight - m_sngMarginLeft - p_fSize.Width) / 2) + m_sngMarginLeft - printableLeftPageOrigin, YFooter, bPreview)
        End If

        ' Right-aligned Footer
        strResult = FieldRetrieve(strFormat, strSep, 3)
        If Len(strResult) Then
            p_fSize = clsGraphics.MeasurePrinterText(e.Graphics, strResult, m_fontFooter, bPreview)
            clsGraphics.DrawPrinterText(e.Graphics, strResult, m_fontFooter, m_brushFooter, pageWidth - m_sngMarginRight - printableLeftPageOrigin - p_fSize.Width, YFooter, bPreview)
        End If

        ' The cancel check comes after the header and footer, so an aborted page is still finished
        ' before the job stops.
        If m_bCancelCurrentAction Then
            'In this event, the user aborted.
            e.Cancel = True
        Else
            e.Cancel = False
        End If

        ' Stops at m_lngLastPage, not m_lngPageCount, so a chosen range ends early.
        If m_lngCurrentPage < m_lngLastPage Then
            'more pages follow, move on to the next one
            e.HasMorePages = True
            m_lngCurrentPage = m_lngCurrentPage + 1
        Else
            'everything has been drawn
            e.HasMorePages = False
        End If

    End Sub

    ''' <summary>
    ''' Runs before the first page of each job, so preview and print each start again at their
    ''' first page and get fonts and brushes before PrintPage uses them.
    ''' </summary>
    Private Sub PrintDoc_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDoc.BeginPrint
        ' Without a chosen range the job covers every page.
        m_lngFirstPage = 1
        m_lngLastPage = m_lngPageCount
        If PrintDoc.PrinterSettings.PrintRange = PrintRange.SomePages Then
            ' Both ends are passed through Min with m_lngPageCount, so a range past the end is cut
            ' back to the last page.
            m_lngFirstPage = Min(PrintDoc.PrinterSettings.FromPage, m_lngPageCount)
            m_lngLastPage = Min(PrintDoc.PrinterSettings.ToPage, m_lngPageCount)
        End If
        m_lngCurrentPage = m_lngFirstPage

        ' The last job's fonts and brushes are released here, once its document is finished.
        If m_fontLabel IsNot Nothing Then
            ' All six objects are created together below, so checking the label font is enough to
            ' know the others exist.
            m_fontLabel.Dispose()
            m_brushLabel.Dispose()
            m_fontHeader.Dispose()
            m_brushHeader.Dispose()
            m_fontFooter.Dispose()
            m_brushFooter.Dispose()
        End If

        'Typically in the .NET print system, you setup your fonts now, dynamic headers and footers.
        m_fontLabel = New Font(My.Settings.LabelFontName, CSng(My.Settings.LabelFontSize), CType(My.Settings.LabelFontStyle, FontStyle))
        ' Each font is built from its name, size and style number in settings; the number is cast
        ' to FontStyle, so flag combinations such as bold plus italic carry over.
        m_brushLabel = New SolidBrush(My.Settings.LabelFontColor)

        m_fontHeader = New Font(My.Settings.HeaderFontName, CSng(My.Settings.HeaderFontSize), CType(My.Settings.HeaderFontStyle, FontStyle))
        m_brushHeader = New SolidBrush(My.Settings.HeaderFontColor)

        m_fontFooter = New Font(My.Settings.FooterFontName, CSng(My.Settings.FooterFontSize), CType(My.Settings.FooterFontStyle, FontStyle))
        m_brushFooter = New SolidBrush(My.Settings.FooterFontColor)
    End Sub

    Private Sub PrintDoc_QueryPageSettings(sender As Object, e As Printing.QueryPageSettingsEventArgs) Handles PrintDoc.QueryPageSettings
        ' Runs before every page, so pages after the first also keep the job margins.
        e.PageSettings.Margins = m_margins
    End Sub

End Class
