Imports System.Drawing
Imports System.IO
Imports System.Linq

''' <summary>
''' Printing: thumbnail proof sheets, Print Selected, the printer choices. Prints go to the PDF
''' printer queue; its pages are read back as text (pdftotext) and as pictures at 20 dots to the
''' inch (pdftoppm).
''' </summary>
Public Class PrintTests
    ''' <summary>The colours of the photos made for the tests, one each.</summary>
    Private Shared ReadOnly Palette As Color() = {Color.Red, Color.Lime, Color.Blue, Color.Yellow, Color.Cyan, Color.Magenta, Color.Orange,
                                                 Color.Purple, Color.Teal, Color.Olive, Color.Navy, Color.Maroon, Color.Gray}

    <Fact>
    Public Sub ThumbnailPrintsTheFolderAsProofSheetsWithEveryTenthPhotoAsEvalVersion()
        Dim folder As String = Coloured("sheet", 13)
        ' Sort index 2 is Filename, so cells follow photo01 to photo13; across index 1 gives
        ' twelve to a sheet, so 13 photos make 2 pages.
        Dim counts As String = Thumbnails(folder, 1, 0, Sub(f) f.cmbThumbSort.SelectedIndex = 2)
        Assert.Equal("13 2", counts)
        Dim pdf As String = Printed(Sub(f) f.btnThumbnail.PerformClick(), "The Thumbnails completed successfully.")(0)

        ' A4 with 0.5 in margins, 3 across and 4 down: columns 2.47 in apart, rows about 2.67 in.
        Assert.Equal(2, Pages(pdf))
        Dim page As Bitmap = Picture(pdf, 1)
        For i As Integer = 0 To 11
            ' Samples near the top left of each cell's photo: for i = 4, column 1 and row 1, it
            ' reads 1.67 + 2.465 = 4.135 in across and 1.73 + 2.66 = 4.39 in down.
            Dim at As Color = Pixel(page, 1.67 + (i Mod 3) * 2.465, 1.73 + (i \ 3) * 2.66)
            ' Cell 9 holds the tenth photo, which the evaluation version leaves blank (the Eval
            ' Version text is checked below), so white is expected there.
            Assert.True(Near(at, If(i = 9, Color.White, Palette(i))), "cell " & i & ": " & at.ToString())
        Next
        Dim text As String = Words(pdf, 1)
        ' The caption pairs the file name with its last-write date in the current culture's short
        ' date format.
        Assert.Contains("photo01.jpg - " & Format(File.GetLastWriteTime(folder & "/photo01.jpg"), "Short Date"), text)
        Assert.Contains("Eval Version", text)
        page = Picture(pdf, 2)
        ' The 13th photo is alone on page 2: its first cell is Gray and the next cell is empty.
        Assert.True(Near(Pixel(page, 1.67, 1.73), Palette(12)))
        Assert.True(Near(Pixel(page, 4.13, 1.73), Color.White))
    End Sub

    <Fact>
    Public Sub PrintSelectedPrintsThePhotosAtTheChosenSizeWithBorderAndDates()
        Dim folder As String = Coloured("prints", 4)
        ' Size index 2 is the 4x6 (3) layout of three to a page, so four photos give two pages.
        Dim shown As String = PrintScreen(folder, 2, Sub(f)
                                                         f.txtPrintBorder.Text = "0.25"
                                                         f.chkPrintDates.Checked = True
                                                     End Sub)
        Assert.Equal("Page Count: 2", shown)
        Dim pdf As String = Printed(Sub(f) f.btnPrint.PerformClick(), "The Print completed successfully.")(0)

        ' 4x6 (3): two upright 4x6 in cells side by side and a turned one below them, centred on A4,
        ' each photo inside a white border. The photos come in the order of the preview.
        Assert.Equal(2, Pages(pdf))
        Dim page As Bitmap = Picture(pdf, 1)
        ' Middles of the two upright cells and of the turned one below; Which maps each to its
        ' palette index, or -1.
        Dim seen As New List(Of Integer) From {Which(Pixel(page, 2.13, 3.85)), Which(Pixel(page, 6.13, 3.85)), Which(Pixel(page, 4.13, 8.85))}
        ' The 8 × 10 in block of cells is centred on A4 (8.27 × 11.69 in) from 0.135, 0.845; these
        ' three points lie 0.065 to 0.155 in inside a cell edge, within the 0.25 in border, so
        ' they must be white.
        Assert.True(Near(Pixel(page, 0.2, 3.85), Color.White) AndAlso Near(Pixel(page, 2.13, 1.0), Color.White) AndAlso Near(Pixel(page, 1.25, 7.0), Color.White))
        page = Picture(pdf, 2)
        seen.Add(Which(Pixel(page, 2.13, 3.85)))
        ' Sorting drops the order, so this checks that each of the four photos is printed once
        ' across the two pages.
        seen.Sort()
        Assert.Equal({0, 1, 2, 3}, seen)
        ' Page 2 holds only the fourth photo, leaving its second cell empty.
        Assert.True(Near(Pixel(page, 6.13, 3.85), Color.White))
        ' With print dates on, a short date must appear in page 1's text.
        Assert.Contains(Format(File.GetLastWriteTime(folder & "/photo04.jpg"), "Short Date"), Words(pdf, 1))
    End Sub

    <Fact>
    Public Sub PrintSelectedCropsPhotosOfAnotherShapeToFillTheirCellsAboutTheirCentres()
        Dim folder As String = Photos.Folder("shapes")
        ' Makes a tall red photo and a wide blue one, each with an 80 × 80 lime square at its
        ' exact centre.
        For Each shape As Size In {New Size(300, 800), New Size(800, 300)}
            Using bmp As New Bitmap(shape.Width, shape.Height), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(If(shape.Width < shape.Height, Color.Red, Color.Blue))
                g.FillRectangle(Brushes.Lime, shape.Width \ 2 - 40, shape.Height \ 2 - 40, 80, 80)
                bmp.Save(Path.Combine(folder, shape.Width & "x" & shape.Height & ".jpg"), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        ' Each photo is cropped to its cell about its centre, the wide one turned: its middle (lime)
        ' at the middle of the cell and its background (red, blue) in every corner.
        For Each size As Integer In {5, 0}
            ' Size index 5 is the 8x10 layout and 0 the wallet layout, as the branches below place
            ' them.
            PrintScreen(folder, size, Sub(f) f.chkPrintDates.Checked = False)
            Dim pdf As String = Printed(Sub(f) f.btnPrint.PerformClick(), "The Print completed successfully.")(0)
            Dim seen As New List(Of String)
            ' A4 is 8.27 × 11.69 in, so an 8 × 10 cell centred on it starts at (8.27 − 8) / 2 =
            ' 0.135 and (11.69 − 10) / 2 = 0.845.
            If size = 5 Then ' 8x10: one 8 x 10 in cell a page, centred on A4
                seen.Add(Cell(Picture(pdf, 1), 0.135, 0.845, 8, 10))
                seen.Add(Cell(Picture(pdf, 2), 0.135, 0.845, 8, 10))
            Else ' Wallet: 2 x 3 in cells, three across, centred
                Dim page As Bitmap = Picture(pdf, 1)
                ' Three 2 in cells across span 6 in, so the first starts at (8.27 − 6) / 2 = 1.135
                ' and the next 2 in further on.
                seen.Add(Cell(page, 1.135, 1.345, 2, 3))
                seen.Add(Cell(page, 3.135, 1.345, 2, 3))
            End If
            ' Sorted because which photo lands first is not checked; lime (1) in the middle with
            ' red (0) or blue (2) in all four corners means a centred crop that fills the cell.
            seen.Sort()
            Assert.Equal({"1 0 0 0 0", "1 2 2 2 2"}, seen)
        Next
    End Sub

    <Fact>
    Public Sub TheConfigScreenListsTheInstalledPrintersAndTheChoicesAreKept()
        ' The printers the system reports, which the combo box must list in the same order.
        Dim installed As New List(Of String)
        For Each printer As String In Printing.PrinterSettings.InstalledPrinters
            installed.Add(printer)
        Next
        Dim settings = PhotoShield.My.MySettings.Default
        Dim shown = App.OnUi(Function(f)
                                 App.Click(f.ToolStrip1.Items(7))
                                 Dim listed As New List(Of String)
                                 For Each item As Object In f.cmbSelectPrinter.Items
                                     listed.Add(CStr(item))
                                 Next
                                 ' Clearing both settings and deselecting first makes choosing PDF
                                 ' a real change, so whatever the selection handlers write shows
                                 ' up in chosen.
                                 settings.PrinterNameThumbs = ""
                                 settings.PrinterNamePrints = ""
                                 f.cmbSelectPrinterThumb.SelectedIndex = -1
                                 f.cmbSelectPrinter.SelectedIndex = -1
                                 f.cmbSelectPrinterThumb.SelectedIndex = f.cmbSelectPrinterThumb.Items.IndexOf("PDF")
                                 f.cmbSelectPrinter.SelectedIndex = f.cmbSelectPrinter.Items.IndexOf("PDF")
                                 Dim chosen As String = settings.PrinterNameThumbs & " " & settings.PrinterNamePrints
                                 ' The thumbnail combo is emptied just before the restart, so
                                 ' showing PDF afterwards must come from what the restart reads
                                 ' back, not from the combo's earlier state.
                                 f.cmbSelectPrinterThumb.SelectedIndex = -1
                                 Restart(f)
                                 Return New Object() {listed, chosen, f.cmbSelectPrinterThumb.Text & " " & f.cmbSelectPrinter.Text}
                             End Function)
        Assert.Equal(installed, shown(0))
        ' The PDF queue these tests print to must be among the installed printers.
        Assert.Contains("PDF", installed)
        Assert.Equal("PDF PDF", shown(1))
        Assert.Equal("PDF PDF", shown(2))
    End Sub

    <Fact>
    Public Sub TheThumbnailSortIsKeptAsTheIndexChosen()
        Dim kept = App.OnUi(Function(f)
                                ' Items(3) is the Thumbnail screen, as Thumbnails also uses it.
                                App.Click(f.ToolStrip1.Items(3))
                                f.cmbThumbSort.SelectedIndex = 2
                                Restart(f)
                                Return PhotoShield.My.MySettings.Default.Sort & " " & f.cmbThumbSort.Text
                            End Function)
        ' The setting holds the index 2, and after the restart the combo shows Filename at that
        ' index.
        Assert.Equal("2 Filename", kept)
    End Sub

    <Fact>
    Public Sub PageCountsFollowAcrossAndDownAndEachSubFolderPrintsOnItsOwnSheets()
        Dim folder As String = Coloured("counted", 9)
        ' Three more photos in a sub folder, counted only when sub folders are included.
        Coloured(Path.Combine("counted", "sub"), 3)
        ' Index 0 across and 0 down fits eight to a page (the header test's date ranges show
        ' photos 1 to 8, then 9), so 9 photos need 2 pages; either larger index fits all 9 on one.
        Assert.Equal("9 2", Thumbnails(folder, 0, 0, Sub(f) Return))
        Assert.Equal("9 1", Thumbnails(folder, 1, 0, Sub(f) Return))
        Assert.Equal("9 1", Thumbnails(folder, 0, 1, Sub(f) Return))
        ' With sub folders there are 12 photos, and each folder starts its own sheet: one page for
        ' the 9 and one for the 3.
        Assert.Equal("12 2", Thumbnails(folder, 1, 0, Sub(f) f.chkSubFolders.Checked = True))
        ' Two PDFs are expected, one per folder, in write order so the main folder's comes first.
        Dim pdfs As String() = Printed(Sub(f) f.btnThumbnail.PerformClick(), "The Thumbnails completed successfully.", 2)
        Assert.Equal({1, 1}, {Pages(pdfs(0)), Pages(pdfs(1))})
        Assert.Contains("photo09.jpg", Words(pdfs(0), 1))
        ' The header's <FOLDER> puts the sub folder's path on its page, and photo04 exists only in
        ' the main folder.
        Assert.Contains("sub", Words(pdfs(1), 1))
        Assert.DoesNotContain("photo04.jpg", Words(pdfs(1), 1))
        ' Unticked again so later tests see only the main folder.
        App.OnUi(Function(f) f.chkSubFolders.Checked = False)
    End Sub

    <Fact>
    Public Sub HeaderAndFooterTagsAreFilledInOnEachPage()
        Dim folder As String = Coloured("tags", 9)
        Dim days(8) As String
        For i As Integer = 0 To 8
            ' Gives photo i + 1 a write date i days after the first, so each page's date range is
            ' known; days holds those dates as the program formats them.
            File.SetLastWriteTime(Path.Combine(folder, "photo" & (i + 1).ToString("00") & ".jpg"), #3/1/2021#.AddDays(i))
            days(i) = Format(#3/1/2021#.AddDays(i), "Short Date")
        Next
        Thumbnails(folder, 0, 0, Sub(f)
                                     f.cmbThumbSort.SelectedIndex = 1
                                     ' Fields are split by |; the first two text lines of a page
                                     ' are the folder and the page tag, and the last line is the
                                     ' footer.
                                     f.txtThumbHeader.Text = "<FOLDER>|<PAGE>|"
                                     f.txtThumbFooter.Text = "<DATE_RANGE>|<PAGENUM>|<PAGENUM+10>"
                                 End Sub)
        Dim pdf As String = Printed(Sub(f) f.btnThumbnail.PerformClick(), "The Thumbnails completed successfully.")(0)
        For n As Integer = 1 To 2
            ' pdftotext ends a page with a form feed; splitting on it and on line feeds, with
            ' empty entries dropped, leaves only lines that hold text.
            Dim lines As String() = Words(pdf, n).Split({vbLf, vbFormFeed}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal({folder, "Page " & n & " of 2"}, {lines(0).Trim(), lines(1).Trim()})
            ' Page n holds photos 8n − 7 to 8n but none past the ninth: page 2's range runs from
            ' days(8) to days(Math.Min(15, 8)) = days(8), with PAGENUM 2 and PAGENUM+10 as 12.
            Assert.Equal({days(8 * n - 8), "to", days(Math.Min(8 * n - 1, 8)), CStr(n), CStr(n + 10)}, lines(lines.Length - 1).Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
        Next
    End Sub

    <Fact>
    Public Sub MarginsOutsideTheRangeOrBelowThePrintersNonPrintableMarginAreRefused()
        Dim folder As String = Coloured("margins", 1)
        ' A top margin of 2.5 is out of range and must be refused with the range message.
        Thumbnails(folder, 0, 0, Sub(f) f.txtMarginTop.Text = "2.5")
        ' Posted so OnUi returns and App.Answer can read and close the message from this thread.
        App.OnUi(Function(f) f.BeginInvoke(Sub() f.btnThumbnail.PerformClick()))
        Assert.StartsWith("The value entered must be a valid number between 0.00 and 2.00.", App.Answer("OK"))
        ' A printer that cannot print the outer 12 points (1/6 in) of a Letter page.
        Run("lpadmin", "-p PhotoShieldMargins -v cups-pdf:/ -m drv:///sample.drv/generic.ppd -E")
        Dim settings = PhotoShield.My.MySettings.Default
        Try
            ' The test queue is chosen in the settings before Thumbnails sets up the screen.
            settings.PrinterNameThumbs = "PhotoShieldMargins"
            Thumbnails(folder, 0, 0, Sub(f)
                                         ' Top and bottom at 0.1 in are below the queue's 12-point
                                         ' edge, 12 / 72 = 0.1667 in, shown as 0.17; the left
                                         ' margin at 0.5 in is above it.
                                         f.txtMarginTop.Text = "0.1"
                                         f.txtMarginLeft.Text = "0.5"
                                         f.txtMarginBottom.Text = "0.1"
                                         f.BeginInvoke(Sub() f.btnThumbnail.PerformClick())
                                     End Sub)
            ' One message per margin that is too small, top then bottom; none for the left, which
            ' App.Answer("OK", 2) returning Nothing confirms.
            Assert.Equal("The minimum top margin is 0.17 in.", App.Answer("OK"))
            Assert.Equal("The minimum bottom margin is 0.17 in.", App.Answer("OK"))
            Assert.Null(App.Answer("OK", 2))
            ' The refused margins are raised to the minimum, and the left one stays as entered.
            Assert.Equal("0.17 0.17 0.5", App.OnUi(Function(f) f.txtMarginTop.Text & " " & f.txtMarginBottom.Text & " " & f.txtMarginLeft.Text))
        Finally
            ' Restored whatever happened: the PDF queue chosen again, the test queue removed and
            ' the margins back at 0.5.
            settings.PrinterNameThumbs = "PDF"
            Run("lpadmin", "-x PhotoShieldMargins")
            App.OnUi(Function(f)
                         f.txtMarginTop.Text = "0.5"
                         f.txtMarginBottom.Text = "0.5"
                         Return True
                     End Function)
        End Try
    End Sub

    <Fact>
    Public Sub WithShowPrintDialogBoxThePrinterIsAskedFirst()
        Dim folder As String = Coloured("dialog", 2)
        ' Thumbnails unticks the print dialog first, and the extra action ticks it again for this
        ' job.
        Thumbnails(folder, 0, 0, Sub(f) f.chkShowPrintDialog.Checked = True)
        Dim dir As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_PRINTS")
        ' With dialog True, Printed clicks OK in the print dialog and checks that it showed PDF.
        Dim pdf As String = Printed(Sub(f) f.btnThumbnail.PerformClick(), "The Thumbnails completed successfully.", 1, True)(0)
        Assert.Equal(1, Pages(pdf))
        ' Pages 2 to 2 of a sheet of two pages print that page alone.
        Thumbnails(Coloured("range", 13), 1, 0, Sub(f)
                                                    f.cmbThumbSort.SelectedIndex = 2
                                                    f.chkShowPrintDialog.Checked = True
                                                End Sub)
        ' Page 2 is typed into the range, so the single printed page must start with the 13th
        ' photo, as page 2 of this sheet does.
        pdf = Printed(Sub(f) f.btnThumbnail.PerformClick(), "The Thumbnails completed successfully.", 1, True, 2)(0)
        Assert.Equal(1, Pages(pdf))
        Assert.True(Near(Pixel(Picture(pdf, 1), 1.67, 1.73), Palette(12)))
        ' Counts every file in the queue's folder, so a cancelled print must add none.
        Dim before As Integer = Directory.GetFiles(dir).Length
        PrintScreen(folder, 2, Sub(f) f.chkShowPrintDialog.Checked = True)
        App.OnUi(Function(f) f.BeginInvoke(Sub() f.btnPrint.PerformClick()))
        Assert.Equal("PDF", PrintDialog("Cancel"))
        ' Cancel ends the job without the completion message.
        Assert.Null(App.Answer("OK", 3))
        Assert.Equal(before, Directory.GetFiles(dir).Length)
        App.OnUi(Function(f) f.chkShowPrintDialog.Checked = False)
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsThePagesAndPrintsNothing()
        Dim folder As String = Coloured("preview", 13)
        Dim dir As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_PRINTS")
        ' No file may reach the queue's folder while only previewing.
        Dim before As Integer = Directory.GetFiles(dir).Length
        Thumbnails(folder, 1, 0, Sub(f)
                                     f.cmbThumbSort.SelectedIndex = 2
                                     f.chkThumbPrintPreview.Checked = True
                                     ' Posted so OnUi returns and Previewed can pick up the
                                     ' preview dialog.
                                     f.BeginInvoke(Sub() f.btnThumbnail.PerformClick())
                                 End Sub)
        Dim pages As Bitmap() = Previewed()
        Assert.Equal("The Thumbnails completed successfully.", App.Answer("OK"))
        Assert.Equal(2, pages.Length)
        Assert.True(Near(Pixel(pages(0), 1.67, 1.73), Palette(0)))
        ' Cell 4 is column 1, row 1: 4.13 in across and 1.73 + 2.66 in down, where the Cyan fifth
        ' photo is.
        Assert.True(Near(Pixel(pages(0), 4.13, 1.73 + 2.66), Palette(4)))
        Assert.True(Near(Pixel(pages(1), 1.67, 1.73), Palette(12)))

        PrintScreen(folder, 5, Sub(f)
                                   f.chkPrintPrintPreview.Checked = True
                                   f.BeginInvoke(Sub() f.btnPrint.PerformClick())
                               End Sub)
        pages = Previewed()
        Assert.Equal("The Print completed successfully.", App.Answer("OK"))
        ' The 8x10 layout puts one photo on each page, so 13 photos give 13 previewed pages.
        Assert.Equal(13, pages.Length)
        ' 4.13, 5.85 is the middle of the 8 × 10 cell at 0.135, 0.845; a palette colour there
        ' shows that a photo fills it.
        Assert.NotEqual(-1, Which(Pixel(pages(0), 4.13, 5.85)))
        Assert.Equal(before, Directory.GetFiles(dir).Length)
        App.OnUi(Function(f)
                     f.chkThumbPrintPreview.Checked = False
                     f.chkPrintPrintPreview.Checked = False
                     Return True
                 End Function)
    End Sub

    ''' <summary>Makes a folder of n photos, 400 x 300, each of one colour of the palette.</summary>
    Private Shared Function Coloured(name As String, n As Integer) As String
        Dim folder As String = Photos.Folder(name)
        ' An n above the 13 palette colours would run past the end of Palette.
        For i As Integer = 0 To n - 1
            Using bmp As New Bitmap(400, 300), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Palette(i))
                ' Names run photo01 upward with two digits, so name order matches palette order.
                bmp.Save(Path.Combine(folder, "photo" & (i + 1).ToString("00") & ".jpg"), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        Return folder
    End Function

    ''' <summary>
    ''' Sets up the Thumbnail screen for folder with the advanced settings shown, Best quality and
    ''' no dialog or preview, across and down by index; gives "picture-count page-count".
    ''' </summary>
    Private Shared Function Thumbnails(folder As String, across As Integer, down As Integer, more As Action(Of PhotoShield.frmMain)) As String
        Return App.OnUi(Function(f)
                            ' Items(7) opens the Config screen, where the advanced settings and
                            ' print dialog are set, before Items(3) opens the Thumbnail screen.
                            App.Click(f.ToolStrip1.Items(7))
                            f.chkAdvanced.Checked = True
                            f.chkShowPrintDialog.Checked = False
                            App.Click(f.ToolStrip1.Items(3))
                            f.chkThumbPrintPreview.Checked = False
                            f.chkSubFolders.Checked = False
                            ' Quality index 3 is Best.
                            f.cmbThumbQuality.SelectedIndex = 3
                            ' Header and footer are reset on every call because other tests change
                            ' them.
                            f.txtThumbHeader.Text = "|<FOLDER>|"
                            f.txtThumbFooter.Text = "<DATE_RANGE>||<PAGE>"
                            f.txtThumbnailFolder.Text = folder
                            f.cmbThumbAcross.SelectedIndex = across
                            f.cmbThumbDown.SelectedIndex = down
                            ' Runs last, so the caller's changes win over these defaults and the
                            ' counts read next reflect them.
                            more(f)
                            Return f.lblPictureCount.Text & " " & f.lblThmbPageCount.Text
                        End Function)
    End Function

    ''' <summary>
    ''' Clicks (through click) as a user does, says OK to the print dialog where there is one,
    ''' answers the message that ends the job, and gives the PDFs that the printer queue wrote for
    ''' it, the first first.
    ''' </summary>
    Private Shared Function Printed(click As Action(Of PhotoShield.frmMain), message As String, Optional count As Integer = 1, Optional dialog As Boolean = False, Optional page As Integer = 0) As String()
        Dim dir As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_PRINTS")
        ' Files already there are ignored, so only PDFs from this job count.
        Dim before As New List(Of String)(Directory.GetFiles(dir))
        ' The click is posted so OnUi returns at once; any print dialog and the closing message it
        ' raises are then answered from the test thread.
        App.OnUi(Function(f) f.BeginInvoke(Sub() click(f)))
        If dialog Then Assert.Equal("PDF", PrintDialog("OK", page))
        ' Allows up to 60 for the completion message.
        Assert.Equal(message, App.Answer("OK", 60))
        Dim pdfs As New List(Of String)
        ' Polls until exactly count new PDFs have at least one page; Pages gives 0 for a file
        ' pdfinfo cannot read yet, so half-written files are passed over.
        Wait(Function()
                 pdfs.Clear()
                 For Each file As String In Directory.GetFiles(dir, "*.pdf")
                     If Not before.Contains(file) AndAlso Pages(file) > 0 Then pdfs.Add(file)
                 Next
                 Return pdfs.Count = count
             End Function)
        ' Oldest first, so with several files the first one written comes first.
        pdfs.Sort(Function(x, y) IO.File.GetLastWriteTime(x).CompareTo(IO.File.GetLastWriteTime(y)))
        Return pdfs.ToArray()
    End Function

    ''' <summary>
    ''' Shows folder on the Print/Edit screen with no print dialog, waits for its previews, selects
    ''' them all and sets the size by index and a 0.1 in border; gives the page count shown.
    ''' </summary>
    Private Shared Function PrintScreen(folder As String, size As Integer, more As Action(Of PhotoShield.frmMain)) As String
        ' A load still running keeps the screen on the folder it shows.
        CatalogTests.Loaded(Function(f) f.PreviewPanel1)
        App.OnUi(Function(f)
                     ' Items(7) is Config, where the dialog is turned off and the folder set;
                     ' Items(5) then opens the Print/Edit screen.
                     App.Click(f.ToolStrip1.Items(7))
                     f.chkShowPrintDialog.Checked = False
                     f.txtPrintFolder.Text = folder
                     App.Click(f.ToolStrip1.Items(5))
                     Return True
                 End Function)
        ' Waits until the preview shows this folder, has finished loading and holds at least one
        ' thumbnail, so Select All takes every photo.
        Wait(Function() App.OnUi(Function(f) f.PreviewPanel1.Folder = folder AndAlso Not f.PreviewPanel1.Busy AndAlso f.PreviewPanel1.ThumbCount > 0))
        Return App.OnUi(Function(f)
                            f.btnSelectAllPrint.PerformClick()
                            f.cmbPrintSize.SelectedIndex = size
                            f.txtPrintBorder.Text = "0.1"
                            f.chkPrintDates.Checked = False
                            f.chkPrintPrintPreview.Checked = False
                            ' Runs after the defaults, so the caller's border, dates or preview
                            ' win, and the page count is read after them.
                            more(f)
                            Return f.txtPageCountPrint.Text
                        End Function)
    End Function

    ''' <summary>What the preview shows, the program's own preview dialog, which is then closed.</summary>
    Private Shared Function Previewed() As Bitmap()
        ' Waits up to 30 for the program's preview dialog.
        Dim box As PrintPreviewDialog = App.Dialog(Of PrintPreviewDialog)(30)
        Dim shown As Printing.PreviewPageInfo() = Nothing
        Wait(Function()
                 ' Reads the preview control's private page_infos field by reflection; it stays
                 ' Nothing until the pages are drawn.
                 shown = CType(box.Invoke(Function() GetType(PrintPreviewControl).GetField("page_infos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box.PrintPreviewControl)), Printing.PreviewPageInfo())
                 Return shown IsNot Nothing
             End Function)
        Return CType(box.Invoke(Function()
                                    ' Each page is copied into a new Bitmap before Close, so the
                                    ' pictures no longer depend on the dialog once it is gone.
                                    Dim pages As Bitmap() = Array.ConvertAll(shown, Function(p) New Bitmap(p.Image))
                                    box.Close()
                                    ' Pixel turns inches into pixels by the bitmap's resolution,
                                    ' so this gives 96 to the inch.
                                    For Each page As Bitmap In pages
                                        page.SetResolution(96, 96) ' as the preview's graphics drew them
                                    Next
                                    Return pages
                                End Function), Bitmap())
    End Function

    ''' <summary>
    ''' Waits for the print dialog, chooses page to page where page is given, clicks its button and
    ''' gives the printer it showed.
    ''' </summary>
    Private Shared Function PrintDialog(button As String, Optional page As Integer = 0) As String
        ' Finds the visible form whose type is named DialogForm, waiting up to 30.
        Dim box As Form = App.WaitFor(Function() App.FindForm(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible), 30)
        Return CStr(box.Invoke(Function()
                                   Dim controls As New List(Of Control)({box})
                                   Dim printer As String = Nothing
                                   ' Breadth-first walk: each visited control appends its
                                   ' children, and the loop ends when the index reaches the end of
                                   ' the growing list.
                                   For i As Integer = 0 To Integer.MaxValue
                                       If i = controls.Count Then Exit For
                                       controls.AddRange(controls(i).Controls.Cast(Of Control)())
                                       ' The first ComboBox met holds the printer name that is
                                       ' returned.
                                       If printer Is Nothing AndAlso TypeOf controls(i) Is ComboBox Then printer = controls(i).Text
                                   Next
                                   If page > 0 Then
                                       ' Pa&ges is the radio button's text with its access-key
                                       ' ampersand.
                                       Dim pages As RadioButton = controls.OfType(Of RadioButton)().First(Function(r) r.Text = "Pa&ges")
                                       pages.Checked = True
                                       ' Every text box sharing the radio's parent gets page, so
                                       ' the range reads page to page, for example 2 to 2.
                                       For Each range As TextBox In pages.Parent.Controls.OfType(Of TextBox)()
                                           range.Text = CStr(page)
                                       Next
                                   End If
                                   ' The button is found by its text, OK or Cancel.
                                   controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
                                   Return printer
                               End Function))
    End Function

    ''' <summary>What the program does when it closes (it saves its settings) and then starts.</summary>
    Private Shared Sub Restart(f As PhotoShield.frmMain)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' OnFormClosing is raised by reflection with a user close, which runs the form's closing
        ' handlers without closing it.
        GetType(Form).GetMethod("OnFormClosing", flags).Invoke(f, {New FormClosingEventArgs(CloseReason.UserClosing, False)})
        ' clsMain is read by reflection and UpdateUI is called on it late-bound, standing for the
        ' start.
        GetType(PhotoShield.frmMain).GetField("clsMain", flags).GetValue(f).UpdateUI()
    End Sub

    Private Shared Sub Wait(done As Func(Of Boolean))
        ' 150 tries 200 ms apart, about 30 s, then one last check that fails with timed out.
        For t As Integer = 1 To 150
            If done() Then Return
            Threading.Thread.Sleep(200)
        Next
        Assert.True(done(), "timed out")
    End Sub

    Private Shared Function Pages(pdf As String) As Integer
        ' The path is quoted so file names with spaces pass as one argument.
        Dim info As String = Run("pdfinfo", """" & pdf & """")
        ' Val reads the number that follows Pages:, and output without that line, as for a file
        ' still being written, counts as 0 pages.
        Return CInt(If(info.Contains("Pages:"), Val(Mid(info, InStr(info, "Pages:") + 6)), 0))
    End Function

    ''' <summary>The text of page n.</summary>
    Private Shared Function Words(pdf As String, n As Integer) As String
        ' Page n alone, with its layout kept, written to standard output (-).
        Return Run("pdftotext", "-layout -f " & n & " -l " & n & " """ & pdf & """ -")
    End Function

    ''' <summary>Page n at 20 dots to the inch.</summary>
    Private Shared Function Picture(pdf As String, n As Integer) As Bitmap
        ' GetTempFileName creates an empty file whose name serves as the root; with -singlefile
        ' pdftoppm writes root.png, so both files are deleted afterwards.
        Dim png As String = Path.GetTempFileName()
        Run("pdftoppm", "-png -r 20 -singlefile -f " & n & " -l " & n & " """ & pdf & """ """ & png & """")
        Using file As New Bitmap(png & ".png")
            ' Copied so the PNG is no longer held open once the Using ends and can be deleted.
            Picture = New Bitmap(file)
            ' Pixel turns inches into pixels by this resolution, 20 per inch.
            Picture.SetResolution(20, 20)
        End Using
        IO.File.Delete(png & ".png")
        IO.File.Delete(png)
    End Function

    ''' <summary>
    ''' The palette indexes at the middle and near the four corners of the photo in the cell x, y,
    ''' w, h (inches, inside the 0.1 in border).
    ''' </summary>
    Private Shared Function Cell(page As Bitmap, x As Double, y As Double, w As Double, h As Double) As String
        Dim at = Function(px As Double, py As Double) Which(Pixel(page, px, py)).ToString()
        ' Middle first, then the four points 0.3 in in from each corner, past the 0.1 in border;
        ' for example "1 0 0 0 0" for a lime centre on red.
        Return Join({at(x + w / 2, y + h / 2), at(x + 0.3, y + 0.3), at(x + w - 0.3, y + 0.3), at(x + 0.3, y + h - 0.3), at(x + w - 0.3, y + h - 0.3)})
    End Function

    ''' <summary>The colour at x, y inches on a page.</summary>
    Private Shared Function Pixel(page As Bitmap, x As Double, y As Double) As Color
        ' CInt rounds, so 1.67 in at 20 per inch is 33.4, pixel 33.
        Return page.GetPixel(CInt(x * page.HorizontalResolution), CInt(y * page.VerticalResolution))
    End Function

    ''' <summary>The index of the palette colour c is near, or -1.</summary>
    Private Shared Function Which(c As Color) As Integer
        ' Takes the first palette entry within Near, so order in Palette decides a tie.
        Return Array.FindIndex(Palette, Function(p) Near(c, p))
    End Function

    Private Shared Function Near(c As Color, expected As Color) As Boolean
        ' Each channel must be less than 50 from the expected one, which leaves room for JPEG and
        ' rasterising drift.
        Return Math.Abs(CInt(c.R) - expected.R) < 50 AndAlso Math.Abs(CInt(c.G) - expected.G) < 50 AndAlso Math.Abs(CInt(c.B) - expected.B) < 50
    End Function

    Private Shared Function Run(cmd As String, args As String) As String
        ' Runs without the shell and captures standard output, which is all that is returned.
        Using p As Diagnostics.Process = Diagnostics.Process.Start(New ProcessStartInfo(cmd, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            ' Output is read to the end before WaitForExit so a full pipe cannot stall the tool.
            Dim out As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return out
        End Using
    End Function
End Class
