' CMain sits between the main form and the worker classes. Each Do… method checks the form's
' input, shows the status-strip progress bar, disables the screen's panel and the toolbar, hands
' the work to CBurn, CMedia, CThumbnail, CPrint, CEmail or CWeb, and then restores the form.
' Worker progress events come back through the Handles methods into one shared bar. The class also
' copies options between My.Settings and the controls, binds the Event, Person, Keyword and Place
' tables to list boxes and grids and writes grid edits back, and builds the catalogue find query.
' New runs first, then Init, which needs the form and must fill the combo boxes (PopulateLists)
' before UpdateUI selects indexes in them. The global gAutoStart flag, set only by DoAutoStart,
' makes each step skip its prompts and leave its panel disabled, so the chain can run unattended.
Imports System.Collections.Specialized

Public Class CMain

    ''' <summary>
    ''' The form that every method reads and writes. Only Init sets it, so any call made before Init
    ''' fails on Nothing.
    ''' </summary>
    Private fMain As frmMain

    Private clsBurn As CBurn
    ''' <summary>
    ''' The five workers declared WithEvents are clsMedia, clsThumbnail, clsPrint, clsEmail and
    ''' clsWeb. Their progress events reach the handlers below; clsBurn and clsCatalog raise nothing
    ''' that this class handles.
    ''' </summary>
    Private WithEvents clsMedia As CMedia
    Private WithEvents clsThumbnail As CThumbnail
    Private clsCatalog As CCatalog
    Private WithEvents clsPrint As CPrint
    Private WithEvents clsEmail As CEmail
    Private WithEvents clsWeb As CWeb

    ''' <summary>
    ''' Set by Init and by the CancelCurrentAction property. That property also forwards the same
    ''' value to each worker.
    ''' </summary>
    Private m_bCancelCurrentAction As Boolean
    ''' <summary>
    ''' A semicolon-separated list of file patterns. It is passed to SetSourceFolder, UpdateCatalog
    ''' and the preview panels. UpdateUI and UpdateConfig keep it in step with cmbImageMask index 0
    ''' to 5.
    ''' </summary>
    Private m_Mask As String
    ''' <summary>
    ''' Takes one of 0, 0.05, 0.15 or 0.25, one value per cmbThumbQuality index, and is passed to
    ''' CThumbnail.DoPrint.
    ''' </summary>
    Private m_Quality As Single

    Private strFiles() As FileDetail
    Private strCurrentPath As String

    Private m_lngMaxFiles As Integer

    ''' <summary>
    ''' 245 rows, one per index that GetPhotoInfo passes to ReadComment. Column 0 holds the label
    ''' shown to the user. Column 1 holds a type code stored as text: 1 means a date string to
    ''' reformat, and 4 or 5 means a two-element integer array printed as "a/b". InitExif fills the
    ''' table, and ShowExif hands it to frmExif.
    ''' </summary>
    Private arrComments(244, 1) As String

    ''' <summary>
    ''' The dataset shared by the Manage Lists grids and the catalogue list boxes. ListRowChanged
    ''' writes its edits back through the four adapters below.
    ''' </summary>
    Private ds As PhotoShieldDataSet
    Private eBs As BindingSource
    Private eTa As PhotoShieldDataSetTableAdapters.EventTableAdapter
    Private pBs As BindingSource
    Private pTa As PhotoShieldDataSetTableAdapters.PersonTableAdapter
    Private kBs As BindingSource
    Private kTa As PhotoShieldDataSetTableAdapters.KeywordTableAdapter
    Private plBs As BindingSource
    Private plTa As PhotoShieldDataSetTableAdapters.PlaceTableAdapter

    Private Structure FileDetail
        Public FileName As String
        Public bPicLoaded As Boolean
        Public bmpThumb As Integer
        Public bSelected As Boolean
    End Structure

    ''' <summary>
    ''' The defaults match mask index 0 and quality index 1 until UpdateUI reads the saved settings.
    ''' The dataset and adapters are created here but filled only in PopulateLists, because filling
    ''' binds them to form controls that exist only after Init.
    ''' </summary>
    Public Sub New()

        m_Mask = "*.jpg; *.jpeg; *.tif; *.tiff; *.bmp; *.gif; *.png"
        m_Quality = 0.05
        ds = New PhotoShieldDataSet
        eBs = New BindingSource
        eTa = New PhotoShieldDataSetTableAdapters.EventTableAdapter
        pBs = New BindingSource
        pTa = New PhotoShieldDataSetTableAdapters.PersonTableAdapter
        kBs = New BindingSource
        kTa = New PhotoShieldDataSetTableAdapters.KeywordTableAdapter
        plBs = New BindingSource
        plTa = New PhotoShieldDataSetTableAdapters.PlaceTableAdapter

        ' The label table must be ready before GetPhotoInfo or ShowExif runs, and neither checks
        ' for it.
        InitExif()

    End Sub

    ''' <summary>
    ''' Returns False only when the licence check has set the serial to "[Expired]", and it does so
    ''' before any worker exists. The order of the remaining steps matters: PopulateLists adds the
    ''' combo items that UpdateUI then selects by index, and CBurn needs the burner control on the
    ''' form.
    ''' </summary>
    Public Function Init(ByRef f As frmMain) As Boolean

        fMain = f

        m_bCancelCurrentAction = False
        ' Cleared so that prompts, notifications and panel re-enabling behave interactively until
        ' DoAutoStart sets it.
        gAutoStart = False
        ValidateLicenseFile()

        ' ValidateLicenseFile is the only method that writes this sentinel.
        If strSerialNumber = "[Expired]" Then
            Return False
        End If

        ' The evaluation notice and the upgrade button are only ever shown here, never hidden, so
        ' a licence entered later does not remove them in this method.
        If bEval Then
            fMain.btnUpgrade.Visible = True
            fMain.lblEvalNotice.Visible = True
            fMain.lblEval.Visible = True
        End If

        With My.Application.Info
            ' Concatenating "" turns the version into plain text for the label.
            fMain.lblHelpVersion.Text = .Version.ToString & ""
            fMain.lblHelpSerialNumber.Text = strSerialNumber
            fMain.lblHelpCopyright.Text = .Copyright
            fMain.lblHelpTrademark.Text = .Trademark
        End With

        ' clsMedia is created before PopulateLists and UpdateUI; every other worker is created
        ' after them.
        clsMedia = New CMedia

        ' Populate lists
        PopulateLists()

        ' Update the UI
        UpdateUI()

        ' CBurn wraps the burner control on the form, but ValidateBurn and DoBurn also call that
        ' control directly.
        clsBurn = New CBurn(fMain.AxMCDBurner2)
        clsThumbnail = New CThumbnail
        clsCatalog = New CCatalog
        clsPrint = New CPrint
        clsEmail = New CEmail
        clsWeb = New CWeb

        Return True

    End Function

    ''' <summary>
    ''' Binds the four list tables and fills every fixed combo box. Items are appended without
    ''' clearing, so a second call would list each choice twice. The position of each combo item
    ''' carries meaning elsewhere: UpdateUI and UpdateConfig store indexes, DoEdit and CPrint read
    ''' the print-size index, and DoCatalogAction switches on the action index.
    ''' </summary>
    Private Sub PopulateLists()

        ' The events list box gets its own BindingSource (bs), so its current row moves
        ' independently of the events grid. People, keywords and places each share one
        ' BindingSource between list and grid, so moving in one moves the other.
        Dim bs As New BindingSource
        Dim eTaList As New PhotoShieldDataSetTableAdapters.EventTableAdapter
        Dim i As Integer

        eBs.DataMember = "Event"
        eBs.DataSource = ds

        ' ClearBeforeFill empties the table before loading, so a later Fill replaces the rows
        ' instead of adding copies.
        eTa.ClearBeforeFill = True
        eTa.Fill(ds._Event)

        bs.DataMember = "Event"
        bs.DataSource = ds
        eTaList.ClearBeforeFill = True
        eTaList.Fill(ds._Event)

        fMain.lstEvents.DisplayMember = "EventName"
        fMain.lstEvents.ValueMember = "EventID"
        fMain.lstEvents.DataSource = bs

        fMain.dgvEvents.DataSource = eBs
        ' These column names must match the dataset's columns; looking up a name the grid lacks
        ' returns Nothing, and the property access then throws.
        fMain.dgvEvents.Columns("EventID").Visible = False
        fMain.dgvEvents.Columns("Description").Visible = False
        fMain.dgvEvents.Columns("EventName").HeaderText = "Event Name"
        fMain.dgvEvents.Columns("EventName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        pBs.DataMember = "Person"
        pBs.DataSource = ds

        pTa.ClearBeforeFill = True
        pTa.Fill(ds.Person)

        fMain.lstPeople.DisplayMember = "PersonName"
        fMain.lstPeople.ValueMember = "PersonID"
        fMain.lstPeople.DataSource = pBs

        fMain.dgvPeople.DataSource = pBs
        fMain.dgvPeople.Columns("PersonID").Visible = False
        fMain.dgvPeople.Columns("Description").Visible = False
        fMain.dgvPeople.Columns("PersonName").HeaderText = "Person Name"
        fMain.dgvPeople.Columns("PersonName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        kBs.DataMember = "Keyword"
        kBs.DataSource = ds

        kTa.ClearBeforeFill = True
        kTa.Fill(ds.Keyword)

        fMain.lstKeywords.DisplayMember = "KeywordName"
        fMain.lstKeywords.ValueMember = "KeywordID"
        fMain.lstKeywords.DataSource = kBs

        fMain.dgvKeywords.DataSource = kBs
        fMain.dgvKeywords.Columns("KeywordID").Visible = False
        fMain.dgvKeywords.Columns("Description").Visible = False
        fMain.dgvKeywords.Columns("KeywordName").HeaderText = "Keyword Name"
        fMain.dgvKeywords.Columns("KeywordName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        plBs.DataMember = "Place"
        plBs.DataSource = ds

        plTa.ClearBeforeFill = True
        plTa.Fill(ds.Place)

        fMain.lstPlaces.DisplayMember = "PlaceName"
        fMain.lstPlaces.ValueMember = "PlaceID"
        fMain.lstPlaces.DataSource = plBs

        fMain.dgvPlaces.DataSource = plBs
        fMain.dgvPlaces.Columns("PlaceID").Visible = False
        fMain.dgvPlaces.Columns("Description").Visible = False
        fMain.dgvPlaces.Columns("PlaceName").HeaderText = "Place Name"
        fMain.dgvPlaces.Columns("PlaceName").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' The handlers are attached only after all four tables are filled, so the initial loading
        ' does not call ListRowChanged. From here on, every add, change or delete made in a grid
        ' does.
        For Each tbl As DataTable In New DataTable() {ds._Event, ds.Person, ds.Keyword, ds.Place}
            AddHandler tbl.RowChanged, AddressOf ListRowChanged
            AddHandler tbl.RowDeleted, AddressOf ListRowChanged
        Next

        ' Leaves the four list boxes with nothing selected after binding, so no event, person,
        ' keyword or place is picked before the user chooses one.
        CatalogClear()

        ' Values 2 to 6, so the stored AcrossIndex is the value minus 2 (index 1 means 3 across).
        ' cmbThumbDown below works the same way, starting from 4.
        fMain.cmbThumbAcross.Items.Add("2")
        fMain.cmbThumbAcross.Items.Add("3")
        fMain.cmbThumbAcross.Items.Add("4")
        fMain.cmbThumbAcross.Items.Add("5")
        fMain.cmbThumbAcross.Items.Add("6")

        fMain.cmbThumbDown.Items.Add("4")
        fMain.cmbThumbDown.Items.Add("5")
        fMain.cmbThumbDown.Items.Add("6")
        fMain.cmbThumbDown.Items.Add("7")
        fMain.cmbThumbDown.Items.Add("8")

        fMain.cmbThumbSort.Items.Add("None")
        fMain.cmbThumbSort.Items.Add("Date")
        fMain.cmbThumbSort.Items.Add("Filename")

        fMain.cmbThumbAlign.Items.Add("Left")
        fMain.cmbThumbAlign.Items.Add("Center")
        fMain.cmbThumbAlign.Items.Add("Right")

        ' The digit in parentheses is the number of prints per page, which UpdatePrintPageCnt
        ' reads. The index order 0 to 5 is the one DoEdit maps to paper sizes; both 4x6 entries
        ' use the same size there.
        fMain.cmbPrintSize.Items.Add("Wallet (9)")
        fMain.cmbPrintSize.Items.Add("3x5 (4)")
        fMain.cmbPrintSize.Items.Add("4x6 (3)")
        fMain.cmbPrintSize.Items.Add("4x6 (2)")
        fMain.cmbPrintSize.Items.Add("5x7 (2)")
        fMain.cmbPrintSize.Items.Add("8x10 (1)")

        ' The selected index, not the text, is what DoEmail passes to CEmail.
        fMain.cmbEmailSize.Items.Add("160x120")
        fMain.cmbEmailSize.Items.Add("320x240")
        fMain.cmbEmailSize.Items.Add("640x480")
        fMain.cmbEmailSize.Items.Add("800x600")
        fMain.cmbEmailSize.Items.Add("1024x768")
        fMain.cmbEmailSize.Items.Add("Actual Size")

        ' DoWeb passes the indexes of this combo and the next two to CWeb.
        fMain.cmbWebThumbSize.Items.Add("60x45")
        fMain.cmbWebThumbSize.Items.Add("80x60")
        fMain.cmbWebThumbSize.Items.Add("120x90")
        fMain.cmbWebThumbSize.Items.Add("160x120")
        fMain.cmbWebThumbSize.Items.Add("320x240")

        fMain.cmbWebFullSize.Items.Add("None")
        fMain.cmbWebFullSize.Items.Add("160x120")
        fMain.cmbWebFullSize.Items.Add("320x240")
        fMain.cmbWebFullSize.Items.Add("640x480")
        fMain.cmbWebFullSize.Items.Add("800x600")
        fMain.cmbWebFullSize.Items.Add("1024x768")
        fMain.cmbWebFullSize.Items.Add("Actual Size")

        fMain.cmbWebAcross.Items.Add("1")
        fMain.cmbWebAcross.Items.Add("2")
        fMain.cmbWebAcross.Items.Add("3")
        fMain.cmbWebAcross.Items.Add("4")
        fMain.cmbWebAcross.Items.Add("5")
        fMain.cmbWebAcross.Items.Add("6")
        fMain.cmbWebAcross.Items.Add("7")
        fMain.cmbWebAcross.Items.Add("8")
        fMain.cmbWebAcross.Items.Add("9")
        fMain.cmbWebAcross.Items.Add("10")
        fMain.cmbWebAcross.Items.Add("11")
        fMain.cmbWebAcross.Items.Add("12")

        ' The order must match the Select Case in UpdateUI and UpdateConfig: index 0 selects every
        ' pattern, and 1 to 5 select one family each.
        fMain.cmbImageMask.Items.Add("(All Photos)")
        fMain.cmbImageMask.Items.Add("*.jpg; *.jpeg")
        fMain.cmbImageMask.Items.Add("*.tif; *.tiff")
        fMain.cmbImageMask.Items.Add("*.bmp")
        fMain.cmbImageMask.Items.Add("*.gif")
        fMain.cmbImageMask.Items.Add("*.png")

        ' This order matches the quality values 0, 0.05, 0.15 and 0.25 used in UpdateUI,
        ' UpdateConfig and DoThumbnails.
        fMain.cmbThumbQuality.Items.Add("Low")
        fMain.cmbThumbQuality.Items.Add("Normal")
        fMain.cmbThumbQuality.Items.Add("Good")
        fMain.cmbThumbQuality.Items.Add("Best")

        fMain.cmbThumbnailSize.Items.Add("Large")
        fMain.cmbThumbnailSize.Items.Add("Normal")
        fMain.cmbThumbnailSize.Items.Add("Small")

        ' DoCatalogAction switches on this index: 0 Burn, 1 Thumbnail, 2 Print, 3 Share, 4 Copy.
        fMain.cmbAction.Items.Add("Burn")
        fMain.cmbAction.Items.Add("Thumbnail")
        fMain.cmbAction.Items.Add("Print")
        fMain.cmbAction.Items.Add("Share")
        fMain.cmbAction.Items.Add("Copy")

        ' Both printer combos get the same installed-printer list in the same order. UpdateUI
        ' later selects entries by name, not position.
        For i = 0 To Drawing.Printing.PrinterSettings.InstalledPrinters.Count - 1
            Dim s As String = Drawing.Printing.PrinterSettings.InstalledPrinters(i)
            fMain.cmbSelectPrinterThumb.Items.Add(s)
            fMain.cmbSelectPrinter.Items.Add(s)
        Next

    End Sub

    ''' <summary>
    ''' Stores the key in My.Settings and re-runs the licence check. It returns True exactly when
    ''' bEval ends up False, so a key that decodes but keeps evaluation state returns False. The
    ''' settings are not saved to disk here.
    ''' </summary>
    Public Function UpdateLicense(ByVal strLicense As String) As Boolean

        Dim blnValid As Boolean = False

        With My.Settings
            .License = strLicense
        End With
        ValidateLicenseFile()
        ' The value returned is the inverse of this flag.
        blnValid = bEval ' If ValidateLicenseFile returns a valid code, then bEval = False

        Return Not blnValid

    End Function

    ''' <summary>
    ''' Starts from the evaluation defaults on every call, so clearing the stored key reverts the
    ''' program to evaluation. An empty key skips decoding entirely. DecodeLicenseKey supplies the
    ''' serial and the product value through its arguments.
    ''' </summary>
    Private Sub ValidateLicenseFile()

        Dim lic As CLicense
        Dim SnapProduct As CLicense.PribeRoProducts

        bEval = True
        strSerialNumber = "[Evaluation Version]"


        If Len(My.Settings.License) > 0 Then
            lic = New CLicense
            If lic.DecodeLicenseKey(My.Settings.License, strSerialNumber, SnapProduct) Then
                ' A decoded key whose serial equals this literal is accepted only before the fixed
                ' cutoff date. After that date the serial becomes "[Expired]", which makes Init
                ' return False. Any other decoded serial clears bEval.
                If strSerialNumber = "00000000" And Now >= DateSerial(2007, 6, 1) Then
                    strSerialNumber = "[Expired]"
                Else
                    bEval = False
                End If
                ' Checked after the serial, so a key for this product value stays in evaluation
                ' mode even when its serial was accepted.
                If SnapProduct = CLicense.PribeRoProducts.ThumbPrint Then
                    bEval = True
                End If
            Else
                ' When decoding fails, the evaluation text is put back and bEval stays True.
                strSerialNumber = "[Evaluation Version]"
            End If
            lic = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Clears the combo first, so repeated calls do not stack entries. GetBurners fills the array
    ''' through its argument. When it returns False, only the warning is shown and the combo stays
    ''' empty, so ValidateBurn later stops on SelectedIndex -1.
    ''' </summary>
    Public Sub PopulateBurners()

        Dim burners() As String
        Dim i As Integer

        fMain.cmbBurnerDevice.Items.Clear()

        If clsBurn.GetBurners(burners) Then
            For i = 0 To UBound(burners)
                fMain.cmbBurnerDevice.Items.Add(burners(i))
            Next
        Else
            MsgBox("No supported CD or DVD burning devices were found. You must use an external burning software package to complete this step.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing when the user cancels. Callers test Len, which gives 0 for Nothing.
    ''' Len(strStartFolder) is used as a Boolean, so an empty start folder leaves the dialog's own
    ''' default path.
    ''' </summary>
    Public Function BrowseFolder(ByVal strStartFolder As String) As String

        Dim dlgFolder As FolderBrowserDialog
        Dim strRetFolder As String = Nothing

        dlgFolder = New FolderBrowserDialog
        With dlgFolder
            .Description = "Select Folder"
            .ShowNewFolderButton = True
            If Len(strStartFolder) Then .SelectedPath = strStartFolder
            If .ShowDialog(fMain) = DialogResult.OK Then
                strRetFolder = .SelectedPath
            End If
        End With

        Return strRetFolder

    End Function

    Public Function GetMediaInfo() As String
        Return clsBurn.GetMediaInfo
    End Function

    ''' <summary>
    ''' Builds the label the same way DoBurn does, so the finalized disc carries the same name as
    ''' its sessions. For example, label "Trip" with disk number "3" gives "Trip3". Val keeps only
    ''' the leading number, so "3a" also gives 3.
    ''' </summary>
    Public Sub FinalizeMedia()

        Dim lngResp As Long
        Dim strMediaLabel As String

        lngResp = MsgBox("Are you sure you want to Finalize this media? You will not be able to write to this media again.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
        If lngResp = MsgBoxResult.Yes Then

            strMediaLabel = fMain.txtMediaLabel.Text
            If fMain.chkAppend.Checked Then
                strMediaLabel &= CStr(Val(fMain.txtAppendDiskNo.Text))
            End If

            clsBurn.FinalizeDisk(strMediaLabel)

        End If

    End Sub

    ''' <summary>
    ''' Returns the burner's own check on device index i and warns when it fails. The index is
    ''' expected to follow the combo order filled by PopulateBurners.
    ''' </summary>
    Public Function SelectBurner(ByVal i As Integer) As Boolean

        If clsBurn.SelectBurner(i) = False Then
            MsgBox("The selected device is not a burner device, please select a device that is a burner.", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks run in a fixed order and the first failure returns: a device must be chosen, the disk
    ''' number must be numeric even when appending is off, the medium must be writable, and the
    ''' drive must be ready. The last two read the burner control on the form directly. DoAutoStart
    ''' calls this before any step runs.
    ''' </summary>
    Private Function ValidateBurn() As Boolean

        If fMain.cmbBurnerDevice.SelectedIndex = -1 Then
            MsgBox("You must select a valid burner device.", MsgBoxStyle.Information)
            fMain.cmbBurnerDevice.Focus()
            Return False
        End If

        If Not IsNumeric(fMain.txtAppendDiskNo.Text) Then
            MsgBox("The Disk Number must be numeric.", MsgBoxStyle.Information)
            fMain.txtAppendDiskNo.Focus()
            Return False
        End If

        If fMain.AxMCDBurner2.Writable = False Then
            MsgBox("The media in the selected drive is not writable or the drive does not contain any media yet, please insert media that is writable and select the device again.", MsgBoxStyle.Information)
            Return False
        End If

        If fMain.AxMCDBurner2.TestUnitReady = False Then
            MsgBox("The burner is not ready, please try again later.", MsgBoxStyle.Information)
            Return False
        End If

        Return True

    End Function

    Public Function DoBurn() As Boolean

        ' Local variables
        Dim strMediaLabel As String
        Dim strSessionLabel As String

        strSessionLabel = ""
        ' Dir with the Directory attribute returns "" for a missing path. QUERY_FOLDER is the
        ' folder text DoCatalogAction sets when the files come from a catalogue selection through
        ' clsBurn.SetFiles. In that case the user names a folder on the disc instead, and the name
        ' travels as the session label.
        If Len(fMain.txtBurnFolder.Text) = 0 Or Dir(fMain.txtBurnFolder.Text, FileAttribute.Directory) = "" Then
            If fMain.txtBurnFolder.Text = QUERY_FOLDER Then
                strSessionLabel = InputBox("Please enter the name of the folder where you want the selected files to be burned:")
                ' InputBox returns "" when cancelled, so leaving returns False before the progress
                ' bar or panel has been touched.
                If strSessionLabel.Length = 0 Then
                    Return False
                End If
            Else
                MsgBox("You must select a valid folder.", MsgBoxStyle.Information)
                fMain.txtBurnFolder.Focus()
                Return False
            End If
        End If

        If ValidateBurn() = False Then
            Return False
        End If

        fMain.StatusStrip1.Items.Item("ProgressText").Text = "Preparing media..."
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = True
        fMain.StatusStrip1.Items.Item("Progress").Visible = True

        ' From here on, every exit except a started burn re-enables Panel3 and hides the progress
        ' bar.
        EnableForm(False, fMain.Panel3)

        strMediaLabel = fMain.txtMediaLabel.Text
        If fMain.chkAppend.Checked Then
            strMediaLabel &= CStr(Val(fMain.txtAppendDiskNo.Text))
        End If

        ' Negative results name a failure and only show a message. Zero or any positive value
        ' counts as ready and starts the burn.
        Select Case clsBurn.PrepareMedia(fMain.txtBurnFolder.Text, strMediaLabel, strSessionLabel)
            Case -2
                MsgBox("The media in the selected drive is not writable or the drive does not contain any media yet, please insert media that is writable and select the device again.", MsgBoxStyle.Information)
            Case -3
                MsgBox("The burner is not ready, please try again later.", MsgBoxStyle.Information)
            Case -4
                MsgBox("Error locking the media, please try again later.", MsgBoxStyle.Information)
            Case -5
                MsgBox("The evaluation version of PhotoShield does not allow you to write multiple sessions to the same disk. Please purchase the full version to enable this feature.", MsgBoxStyle.Information)
            Case -6
                MsgBox("Error importing sessions from the media, please try again later.", MsgBoxStyle.Information)
            Case -7
                MsgBox("Error inserting files on the media, please try again later.", MsgBoxStyle.Information)
            Case -8
                MsgBox("Error creating folders on the media, please try again later.", MsgBoxStyle.Information)
            Case -9
                MsgBox("Error inserting folders on the media, please try again later.", MsgBoxStyle.Information)
            Case -1
                ' A full medium advances the disk number when appending, so the next disc gets the
                ' next label ("3" becomes "4"). The medium is unlocked and ejected for the swap.
                MsgBox("There is not enough room on the current media. Please put new media into the burner, and try again.", MsgBoxStyle.Information)
                If fMain.chkAppend.Checked Then
                    fMain.txtAppendDiskNo.Text = CStr(Val(fMain.txtAppendDiskNo.Text) + 1)
                End If
                fMain.StatusStrip1.Items.Item("Progress").Visible = False
                fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
                fMain.AxMCDBurner2.UnlockMedium()
                'Open DVD/CD tray
                fMain.AxMCDBurner2.EjectMedium()
            Case Else
                ' Burn returns once writing has started. Timer1 is turned on, and True is returned
                ' with Panel3 still disabled and the progress bar still showing; this method never
                ' undoes them on that path.
                If fMain.AxMCDBurner2.Burn Then
                    fMain.StatusStrip1.Items.Item("ProgressText").Text = "Burning..."
                    fMain.Timer1.Enabled = True
                    Return True
                Else
                    MsgBox("Error burning!", MsgBoxStyle.Critical)
                    fMain.StatusStrip1.Items.Item("Progress").Visible = False
                    fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
                    fMain.AxMCDBurner2.UnlockMedium()
                    fMain.AxMCDBurner2.EjectMedium()
                End If
        End Select

        ' Reached by every failure case of the Select above.
        fMain.StatusStrip1.Items.Item("Progress").Visible = False
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
        EnableForm(True, fMain.Panel3)

        Return False

    End Function

    ''' <summary>
    ''' Disables the toolbar together with the panel, so the user cannot switch screens while a job
    ''' runs.
    ''' </summary>
    Public Sub EnableForm(ByVal bEnabled As Boolean, ByRef p As Panel)

        p.Enabled = bEnabled
        fMain.ToolStrip1.Enabled = bEnabled

    End Sub

    ''' <summary>
    ''' A removable source must be an existing folder. A TWAIN source only needs text that starts
    ''' with "*". After either, the base folder must exist and, when "Other" naming is chosen, its
    ''' text must not be empty. Each failure focuses the offending box and returns False.
    ''' </summary>
    Private Function ValidateDownload() As Boolean

        If fMain.optRemovable.Checked Then
            ' Source DirectoryInfo must be a valid path
            If Len(fMain.txtDownloadFolder.Text) = 0 Or Dir(fMain.txtDownloadFolder.Text, FileAttribute.Directory) = "" Then
                MsgBox("You must select a valid Photo Source folder.", MsgBoxStyle.Information)
                fMain.txtDownloadFolder.Focus()
                Return False
            End If
        Else
            If Left(fMain.txtDownloadFolder.Text, 1) <> "*" Then
                MsgBox("You must first select a valid TWAIN compatible device.", MsgBoxStyle.Information)
                fMain.txtDownloadFolder.Focus()
                Return False
            End If
        End If

        ' Base DirectoryInfo must be a valid path
        If Len(fMain.txtBaseFolder.Text) = 0 Or Dir(fMain.txtBaseFolder.Text, FileAttribute.Directory) = "" Then
            MsgBox("You must select a valid Base Photo Folder.", MsgBoxStyle.Information)
            fMain.txtBaseFolder.Focus()
            Return False
        End If

        ' Check option value only if the "other" option is selected
        If fMain.optBaseOther.Checked Then
            If Len(fMain.txtBaseOther.Text) = 0 Then
                MsgBox("You must enter a value in the Other textbox.", MsgBoxStyle.Information)
                fMain.txtBaseOther.Focus()
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Validates, counts the source images, builds the destination name, copies, updates the
    ''' catalogue, and optionally cleans up the source. Each later step runs only if the earlier
    ''' ones succeeded. The new folder is then handed to the other tabs and to My.Settings.Folder
    ''' whatever the result.
    ''' </summary>
    Public Function DoDownload() As Boolean

        Dim bSuccess As Boolean = False
        Dim strBaseName As String

        If Not ValidateDownload() Then Return False

        ' SetSourceFolder also sets the source that CopyFolder, LatestFileDate and DeleteFiles
        ' read later, and it returns the count of matching files. Zero or less means nothing to
        ' copy. This runs before any UI change, so nothing has to be undone.
        If clsMedia.SetSourceFolder(fMain.txtDownloadFolder.Text, m_Mask, 0) <= 0 Then
            MsgBox("The folder that you selected does not contain any images to download, please select a valid folder.", MsgBoxStyle.Information)
            fMain.txtDownloadFolder.Focus()
            Return False
        End If

        fMain.StatusStrip1.Items.Item("ProgressText").Text = "Downloading..."
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = True
        fMain.StatusStrip1.Items.Item("Progress").Visible = True

        EnableForm(False, fMain.Panel2)

        ' The trailing backslash is normalized before the folder name is added. With base
        ' "D:\Photos\" and Other text "Party", the result is "D:\Photos\Party"; with the append
        ' box checked and text " beach", it becomes "D:\Photos\Party beach". No separator is added
        ' before the appended text.
        strBaseName = fMain.txtBaseFolder.Text
        If Right(strBaseName, 1) = "\" Then
            strBaseName = Left(strBaseName, Len(strBaseName) - 1)
        End If
        strBaseName &= "\"

        ' Repeats a ValidateDownload check. Here the progress bar and panel have already changed,
        ' so the failure path has to restore them itself.
        If fMain.optBaseOther.Checked Then
            If Len(fMain.txtBaseOther.Text) Then
                strBaseName &= fMain.txtBaseOther.Text
            Else
                MsgBox("You must enter a value in the Other textbox.", MsgBoxStyle.Information)
                fMain.StatusStrip1.Items.Item("Progress").Visible = False
                fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
                EnableForm(True, fMain.Panel2)
                fMain.txtBaseOther.Focus()
                Return False
            End If
        Else
            If fMain.optBaseLatest.Checked Then
                ' Names the folder from clsMedia.LatestFileDate in yyyy-MM-dd form. The source set
                ' above must already be in place for this value.
                strBaseName &= Format(clsMedia.LatestFileDate, "yyyy-MM-dd")
            Else
                strBaseName &= Format(Now, "yyyy-MM-dd")
            End If
        End If

        If fMain.chkAppendDesc.Checked Then
            strBaseName &= fMain.txtBaseAppend.Text
        End If

        ' Copies the source set above into strBaseName. Progress arrives through the CopyProgress
        ' handler.
        bSuccess = clsMedia.CopyFolder(strBaseName)

        If bSuccess Then
            fMain.StatusStrip1.Items.Item("ProgressText").Text = "Catalog Update..."
            ' The catalogue update scans the new folder with the same mask used for the copy.
            bSuccess = clsMedia.UpdateCatalog(strBaseName, m_Mask)
        End If

        ' DoCleanup's result becomes the overall result. Outside auto start, it re-enables Panel2
        ' itself as well.
        If bSuccess And fMain.chkCleanup.Checked Then
            bSuccess = DoCleanup()
        End If

        ' Update the application form default
        My.Settings.Folder = strBaseName
        ' Update all other folder text boxes with the new base folder
        fMain.txtBurnFolder.Text = strBaseName
        ' Together with the two assignments above, these run whether or not the copy succeeded, so
        ' the Burn, Thumbnail, Print and Share tabs point at the new folder name after a failure
        ' too.
        fMain.txtThumbnailFolder.Text = strBaseName
        fMain.txtPrintFolder.Text = strBaseName
        fMain.txtShareFolder.Text = strBaseName

        ' Under auto start, the panel stays disabled and the bar stays visible; DoAutoStart
        ' re-enables every panel at the end.
        If gAutoStart = False Then
            fMain.StatusStrip1.Items.Item("Progress").Visible = False
            fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
            EnableForm(True, fMain.Panel2)
        End If

        ' DoAutoStart sets Notify to False for the run, so this message appears only in
        ' interactive use.
        If bSuccess Then
            If My.Settings.Notify = True Then
                MsgBox("The Download completed successfully.", MsgBoxStyle.Information)
            End If
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' The value must lie between the bar's Minimum and Maximum, or setting it throws. The same
    ''' holds for the other progress handlers below.
    ''' </summary>
    Private Sub clsMedia_CopyProgress(ByVal lngPercentCompleted As Integer) Handles clsMedia.CopyProgress

        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = lngPercentCompleted

    End Sub

    ''' <summary>
    ''' Forwards the flag to each worker created in Init. clsBurn and clsCatalog do not receive it.
    ''' Setting the property before Init throws, because the workers are still Nothing.
    ''' </summary>
    Public WriteOnly Property CancelCurrentAction() As Boolean
        Set(ByVal value As Boolean)
            m_bCancelCurrentAction = value
            clsMedia.CancelCurrentAction = value
            clsThumbnail.CancelCurrentAction = value
            clsPrint.CancelCurrentAction = value
            clsEmail.CancelCurrentAction = value
            clsWeb.CancelCurrentAction = value
        End Set
    End Property

    ''' <summary>
    ''' Deletes the images matching the mask from the download folder. Interactively the user must
    ''' confirm twice; under auto start both prompts are skipped, because DoAutoStart asked once up
    ''' front. It returns False for an invalid folder, a first "No", or no matching files. Otherwise
    ''' it returns True, even when the second answer was No and nothing was deleted.
    ''' </summary>
    Public Function DoCleanup() As Boolean

        Dim lngResp As Long
        Dim strFolder As String = fMain.txtDownloadFolder.Text

        ' Checked before any UI change, so returning needs no cleanup.
        If Len(strFolder) = 0 Or Dir(strFolder, FileAttribute.Directory) = "" Then
            MsgBox("You must select a valid folder.", MsgBoxStyle.Information)
            fMain.txtDownloadFolder.Focus()
            Return False
        End If

        If gAutoStart = False Then
            lngResp = MsgBox("You have selected the Cleanup feature to remove the photos from your digital camera or camera media. This will remove the original master digital images. Are you sure you want to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            If lngResp = MsgBoxResult.No Then
                Return False
            End If
        End If

        fMain.StatusStrip1.Items.Item("ProgressText").Text = "Cleanup..."
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = True
        fMain.StatusStrip1.Items.Item("Progress").Visible = True

        EnableForm(False, fMain.Panel2)

        ' "D:\Card\" becomes "D:\Card" before the source is set.
        If Right(strFolder, 1) = "\" Then
            strFolder = Left(strFolder, Len(strFolder) - 1)
        End If

        ' DeleteFiles acts on the source set by this call, so it must run right before the delete.
        If clsMedia.SetSourceFolder(strFolder, m_Mask, 0) <= 0 Then
            MsgBox("The folder that you selected does not contain any images to cleanup, please select a valid folder.", MsgBoxStyle.Information)
            fMain.StatusStrip1.Items.Item("Progress").Visible = False
            fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
            EnableForm(True, fMain.Panel2)
            fMain.txtDownloadFolder.Focus()
            Return False
        End If

        ' Defaults to Yes, so under auto start the delete proceeds without a prompt.
        lngResp = MsgBoxResult.Yes
        If gAutoStart = False Then
            lngResp = MsgBox("Are you sure you want to delete all of the images? If you select 'Yes' then all of the images will be deleted. Also note: Formating the media may be a better way to cleanup the media.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
        End If

        If lngResp = MsgBoxResult.Yes Then
            clsMedia.DeleteFiles()
        End If

        If gAutoStart = False Then
            fMain.StatusStrip1.Items.Item("Progress").Visible = False
            fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
            EnableForm(True, fMain.Panel2)
        End If

        Return True

    End Function

    ''' <summary>
    ''' The folder must exist unless it is QUERY_FOLDER; in that case the files are the catalogue
    ''' selection DoCatalogAction stored in clsThumbnail.m_files. Each margin must be numeric and
    ''' between 0 and 2 inches, and not below the printer's non-printable margin. Only then are the
    ''' folder and, optionally, its subfolders printed, stopping at the first failure.
    ''' </summary>
    Public Function DoThumbnails() As Boolean

        Dim bSuccess As Boolean = False
        Dim strFolder As String = fMain.txtThumbnailFolder.Text

        ' For strings, VB treats "" = Nothing as True, so this test matches the "" tests used
        ' elsewhere.
        If Len(strFolder) = 0 Or Dir(strFolder, FileAttribute.Directory) = Nothing Then
            If strFolder <> QUERY_FOLDER Then
                MsgBox("You must select a valid folder.", MsgBoxStyle.Information)
                fMain.txtThumbnailFolder.Focus()
                Return False
            End If
        End If

        ' Margin verification
        If Not IsNumeric(fMain.txtMarginTop.Text) Or Val(fMain.txtMarginTop.Text) < 0 Or Val(fMain.txtMarginTop.Text) > 2 Then
            MsgBox("The value entered must be a valid number between 0.00 and 2.00. Please re-enter the value or click the Cancel button to restore your previous setting.", MsgBoxStyle.Exclamation)
            fMain.txtMarginTop.Focus()
            Return False
        End If

        ' Like the top-margin check above, each box is checked in turn and the first bad one
        ' returns. Or evaluates every part, but Val of non-numeric text gives 0, so nothing
        ' throws.
        If Not IsNumeric(fMain.txtMarginBottom.Text) Or Val(fMain.txtMarginBottom.Text) < 0 Or Val(fMain.txtMarginBottom.Text) > 2 Then
            MsgBox("The value entered must be a valid number between 0.00 and 2.00. Please re-enter the value or click the Cancel button to restore your previous setting.", MsgBoxStyle.Exclamation)
            fMain.txtMarginBottom.Focus()
            Return False
        End If

        If Not IsNumeric(fMain.txtMarginLeft.Text) Or Val(fMain.txtMarginLeft.Text) < 0 Or Val(fMain.txtMarginLeft.Text) > 2 Then
            MsgBox("The value entered must be a valid number between 0.00 and 2.00. Please re-enter the value or click the Cancel button to restore your previous setting.", MsgBoxStyle.Exclamation)
            fMain.txtMarginLeft.Focus()
            Return False
        End If

        If Not IsNumeric(fMain.txtMarginRight.Text) Or Val(fMain.txtMarginRight.Text) < 0 Or Val(fMain.txtMarginRight.Text) > 2 Then
            MsgBox("The value entered must be a valid number between 0.00 and 2.00. Please re-enter the value or click the Cancel button to restore your previous setting.", MsgBoxStyle.Exclamation)
            fMain.txtMarginRight.Focus()
            Return False
        End If

        ' Margin < non-printable area of printer?
        Dim bResetMargin As Boolean = False
        ' Built from the saved PrinterNameThumbs setting, not the combo's current text. The
        ' minimum margins are therefore those of the printer last stored by UpdateConfig.
        Dim clsPrinterInfo As CPrinterInfo = New CPrinterInfo(My.Settings.PrinterNameThumbs)

        ' All four sides are checked before returning, so several boxes can be raised at once. For
        ' example, a top margin of 0.1 against a non-printable 0.25 shows a message, sets the box
        ' to "0.25", and stops the run, so the user sees the corrected values first.
        If Val(fMain.txtMarginTop.Text) < clsPrinterInfo.NonPrintableTopMargin Then
            MsgBox("The minimum top margin is " & Format(clsPrinterInfo.NonPrintableTopMargin, "0.00") & " in.", MsgBoxStyle.Exclamation)
            fMain.txtMarginTop.Text = Format(clsPrinterInfo.NonPrintableTopMargin, "0.00")
            fMain.txtMarginTop.Focus()
            bResetMargin = True
        End If

        If Val(fMain.txtMarginBottom.Text) < clsPrinterInfo.NonPrintableBottomMargin Then
            MsgBox("The minimum bottom margin is " & Format(clsPrinterInfo.NonPrintableBottomMargin, "0.00") & " in.", MsgBoxStyle.Exclamation)
            fMain.txtMarginBottom.Text = Format(clsPrinterInfo.NonPrintableBottomMargin, "0.00")
            fMain.txtMarginBottom.Focus()
            bResetMargin = True
        End If

        If Val(fMain.txtMarginLeft.Text) < clsPrinterInfo.NonPrintableLeftMargin Then
            MsgBox("The minimum left margin is " & Format(clsPrinterInfo.NonPrintableLeftMargin, "0.00") & " in.", MsgBoxStyle.Exclamation)
            fMain.txtMarginLeft.Text = Format(clsPrinterInfo.NonPrintableLeftMargin, "0.00")
            fMain.txtMarginLeft.Focus()
            bResetMargin = True
        End If

        If Val(fMain.txtMarginRight.Text) < clsPrinterInfo.NonPrintableRightMargin Then
            MsgBox("The minimum right margin is " & Format(clsPrinterInfo.NonPrintableRightMargin, "0.00") & " in.", MsgBoxStyle.Exclamation)
            fMain.txtMarginRight.Text = Format(clsPrinterInfo.NonPrintableRightMargin, "0.00")
            fMain.txtMarginRight.Focus()
            bResetMargin = True
        End If

        ' Returns before the progress bar or panel change, so nothing needs restoring.
        If bResetMargin = True Then
            Return False
        End If

        fMain.StatusStrip1.Items.Item("ProgressText").Text = "Printing..."
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = True
        fMain.StatusStrip1.Items.Item("Progress").Visible = True

        EnableForm(False, fMain.Panel4)

        ' The quality chosen on the screen now: UpdateConfig stores it only when the program closes.
        m_Quality = Choose(fMain.cmbThumbQuality.SelectedIndex + 1, 0, 0.05, 0.15, 0.25)
        ' With no quality selected (-1), Choose(0, …) returns Nothing, which becomes 0 in
        ' m_Quality, the same as Low.
        bSuccess = clsThumbnail.DoPrint(strFolder, m_Mask, m_Quality, fMain)

        ' Subfolders are printed only after the main folder succeeds, taking paths from
        ' fMain.SubFolders. The loop stops at the first failure, and bSuccess holds the last
        ' result.
        If bSuccess And (fMain.chkSubFolders.Checked) Then
            If Not fMain.SubFolders Is Nothing Then
                For i As Integer = 0 To UBound(fMain.SubFolders)
                    strFolder = fMain.SubFolders(i)
                    bSuccess = clsThumbnail.DoPrint(strFolder, m_Mask, m_Quality, fMain)
                    If Not bSuccess Then
                        Exit For
                    End If
                Next
            End If
        End If

        If gAutoStart = False Then
            fMain.StatusStrip1.Items.Item("Progress").Visible = False
            fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
            EnableForm(True, fMain.Panel4)
        End If

        If bSuccess Then
            If My.Settings.Notify = True Then
                MsgBox("The Thumbnails completed successfully.", MsgBoxStyle.Information)
            End If
            bSuccess = True
        End If

        Return bSuccess

    End Function

    ''' <summary>
    ''' These four handlers share one progress bar, so only the job that is running should raise
    ''' progress.
    ''' </summary>
    Private Sub clsThumbnail_PrintProgress(ByVal lngPercentCompleted As Integer) Handles clsThumbnail.PrintProgress
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = lngPercentCompleted
    End Sub

    Private Sub clsPrint_PrintProgress(ByVal lngPercentCompleted As Integer) Handles clsPrint.PrintProgress
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = lngPercentCompleted
    End Sub

    Private Sub clsEmail_EmailProgress(ByVal lngPercentCompleted As Integer) Handles clsEmail.EmailProgress
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = lngPercentCompleted
    End Sub

    Private Sub clsWeb_WebProgress(ByVal lngPercentCompleted As Integer) Handles clsWeb.WebProgress
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = lngPercentCompleted
    End Sub

    ''' <summary>
    ''' Takes the selection on the Print screen (PreviewPanel1), turns the print-size index into a
    ''' height and width in inches, and opens the editor modally. The local strFiles hides the class
    ''' field of the same name.
    ''' </summary>
    Public Sub DoEdit()

        Dim strFiles() As String
        Dim lngWidth As Single
        Dim lngHeight As Single
        Dim lngCnt As Integer

        ' SelectedImages fills the array through its argument and returns how many it put there.
        lngCnt = fMain.PreviewPanel1.SelectedImages(strFiles)
        If lngCnt = 0 Then
            MsgBox("You must first select thumbnails before starting the editor.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Sizes are in portrait order, height before width: index 4 ("5x7 (2)") gives height 7 and
        ' width 5. Indexes 2 and 3 both mean 4x6; -1 (nothing chosen) stops with a message.
        Select Case fMain.cmbPrintSize.SelectedIndex
            Case 0 ' Wallet
                lngHeight = 3.0
                lngWidth = 2.0
            Case 1 ' 3x5
                lngHeight = 5.0
                lngWidth = 3.5
            Case 2, 3 ' 4x6
                lngHeight = 6.0
                lngWidth = 4.0
            Case 4 ' 5x7
                lngHeight = 7.0
                lngWidth = 5.0
            Case 5 ' 8x10
                lngHeight = 10.0
                lngWidth = 8.0
            Case Else
                MsgBox("You must first select a Print Size before starting the editor.", MsgBoxStyle.Information)
                fMain.cmbPrintSize.Focus()
                Exit Sub
        End Select

        Dim fEditor As frmEditor = New frmEditor
        fEditor.Register(strFiles, lngHeight, lngWidth)

        ' A form shown with ShowDialog is not disposed when it closes, so the explicit Dispose
        ' below releases it.
        fEditor.ShowDialog(fMain)

        fEditor.Dispose()

    End Sub

    ''' <summary>
    ''' Reloads the preview only when the panel is idle, shows a different folder, and the folder
    ''' text is not QUERY_FOLDER, so a catalogue selection loaded by DoCatalogAction is not
    ''' replaced. The count label is updated on every call; the progress bar shown here is not
    ''' hidden in this method.
    ''' </summary>
    Public Sub RefreshPrintPreview()

        If Not fMain.PreviewPanel1.Busy And fMain.PreviewPanel1.Folder <> fMain.txtPrintFolder.Text And fMain.txtPrintFolder.Text <> QUERY_FOLDER Then
            DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
            fMain.StatusStrip1.Items.Item("Progress").Visible = True
            fMain.PreviewPanel1.Init(fMain.txtPrintFolder.Text, m_Mask, False, My.Settings.ShowExif, False)
        End If

        fMain.StatusStrip1.Items.Item("SelectedCount").Text = "Selected Count: " & fMain.PreviewPanel1.SelectedThumbCount.ToString & " of " & fMain.PreviewPanel1.ThumbCount.ToString

    End Sub

    Public Sub RefreshSharePreview()

        If Not fMain.PreviewPanel3.Busy And fMain.PreviewPanel3.Folder <> fMain.txtShareFolder.Text And fMain.txtShareFolder.Text <> QUERY_FOLDER Then
            DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
            fMain.StatusStrip1.Items.Item("Progress").Visible = True
            fMain.PreviewPanel3.Init(fMain.txtShareFolder.Text, m_Mask, False, My.Settings.ShowExif, False)
        End If

        fMain.StatusStrip1.Items.Item("SelectedCount").Text = "Selected Count: " & fMain.PreviewPanel3.SelectedThumbCount.ToString & " of " & fMain.PreviewPanel3.ThumbCount.ToString

    End Sub

    ''' <summary>
    ''' The catalogue preview is filled only by DoCatalogFind, so this only refreshes the count.
    ''' </summary>
    Public Sub RefreshCatalogPreview()

        fMain.StatusStrip1.Items.Item("SelectedCount").Text = "Selected Count: " & fMain.PreviewPanel2.SelectedThumbCount.ToString & " of " & fMain.PreviewPanel2.ThumbCount.ToString

    End Sub

    ''' <summary>
    ''' Builds a text block with the image size and resolution, followed by one "label - value" line
    ''' for each tag enabled in ExifProperties. On Error Resume Next stays active for the whole
    ''' function, so a failing line is skipped. When loading fails, the function leaves before any
    ''' assignment and returns Nothing.
    ''' </summary>
    Public Function GetPhotoInfo(ByVal strFileName As String) As String

        Dim data As StringCollection
        Dim i As Integer
        Dim j As Integer
        Dim vValue As Object = Nothing
        Dim strTemp As String

        ' Item i of this collection switches tag i on when Val of its text is non-zero. The loop
        ' needs the collection to reach index 244.
        data = My.Settings.ExifProperties

        On Error Resume Next

        fMain.AxLEAD1.Load(strFileName, 0, 0, 1)
        ' A file the control cannot load has no details of its own to show.
        If Err.Number Then Exit Function
        GetPhotoInfo &= "Dimensions - " & fMain.AxLEAD1.BitmapWidth & " x " & fMain.AxLEAD1.BitmapHeight & vbCrLf
        GetPhotoInfo &= "Resolution - " & CInt(fMain.AxLEAD1.BitmapXRes) & " x " & CInt(fMain.AxLEAD1.BitmapYRes) & vbCrLf
        GetPhotoInfo &= "Color depth - " & CInt(fMain.AxLEAD1.BitmapBits) & vbCrLf

        ' The bound 244 matches the upper bound of arrComments.
        For i = 0 To 244

            If Val(data.Item(i)) Then

                vValue = fMain.AxLEAD1.ReadComment(strFileName, 1, CShort(i))

                ' vbArray Or vbByte is a byte array, and vbArray Or vbLong an array of 64-bit
                ' integers.
                Select Case VarType(vValue)
                    Case vbEmpty, vbNull
                    Case vbInteger
                        ' Integer and Long values are printed as they are, whatever their type
                        ' code.
                        GetPhotoInfo &= arrComments(i, 0) & " - " & vValue & vbCrLf
                    Case vbLong
                        GetPhotoInfo &= arrComments(i, 0) & " - " & vValue & vbCrLf
                    Case vbString
                        ' The stored code is text, and VB converts it for this comparison with 1.
                        ' Code 1 marks date strings, which ConvertDate parses and Format rewrites
                        ' in the "MMM d, yyyy h:mm:ss tt" pattern.
                        If arrComments(i, 1) = 1 Then
                            strTemp = Format(ConvertDate(CStr(vValue)), "MMM d, yyyy h:mm:ss tt")
                            GetPhotoInfo &= arrComments(i, 0) & " - " & strTemp & vbCrLf
                        Else
                            ' Other strings are printed unless they contain only spaces.
                            If Len(Trim(CStr(vValue))) Then
                                GetPhotoInfo &= arrComments(i, 0) & " - " & vValue & vbCrLf
                            End If
                        End If
                    Case vbArray Or vbByte
                        ' Wide char
                        strTemp = Nothing
                        ' Byte values 32 to 255 become characters, and nulls and control codes are
                        ' dropped, so the bytes 0, 72, 0, 105 give "Hi". An array with nothing
                        ' printable adds no line.
                        For j = 0 To UBound(vValue)
                            If vValue(j) > 31 And vValue(j) < 256 Then
                                strTemp &= Chr(vValue(j))
                            End If
                        Next
                        If Len(strTemp) Then
                            GetPhotoInfo &= arrComments(i, 0) & " - " & strTemp & vbCrLf
                        End If
                    Case vbArray Or vbLong
                        ' Document data type
                        strTemp = Nothing
                        ' Only type codes 4 and 5 are printed, as the first and second element, so
                        ' 1 and 250 give "1/250". Integer arrays with any other code add nothing.
                        If arrComments(i, 1) = 4 Or arrComments(i, 1) = 5 Then
                            GetPhotoInfo &= arrComments(i, 0) & " - " & CStr(vValue(0)) & "/" & CStr(vValue(1)) & vbCrLf
                        End If
                End Select

            End If

        Next i

        ' Trim removes only spaces, so the text still ends with the vbCrLf of the last line. Mid
        ' then cuts those two characters: "…480" & vbCrLf becomes "…480".
        GetPhotoInfo = Trim(GetPhotoInfo)
        If Len(GetPhotoInfo) > 0 Then
            GetPhotoInfo = Mid(GetPhotoInfo, 1, Len(GetPhotoInfo) - 2)
        End If

    End Function

    ''' <summary>
    ''' Copies the saved settings into the controls and recomputes m_Mask and m_Quality with the
    ''' same tables UpdateConfig uses. It must run after PopulateLists, because assigning a
    ''' SelectedIndex beyond a combo's item count throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Sub UpdateUI()

        Dim i As Integer
        Dim s As String

        ' A Mask outside 0 to 5 leaves m_Mask as it was, but the SelectedIndex assignment below
        ' would then throw.
        Select Case My.Settings.Mask
            Case 0 : m_Mask = "*.jpg; *.jpeg; *.tif; *.tiff; *.bmp; *.gif; *.png"
            Case 1 : m_Mask = "*.jpg; *.jpeg"
            Case 2 : m_Mask = "*.tif; *.tiff"
            Case 3 : m_Mask = "*.bmp"
            Case 4 : m_Mask = "*.gif"
            Case 5 : m_Mask = "*.png"
        End Select
        fMain.cmbImageMask.SelectedIndex = My.Settings.Mask

        ' Select the printers
        s = My.Settings.PrinterNameThumbs
        For i = 0 To fMain.cmbSelectPrinterThumb.Items.Count - 1
            If fMain.cmbSelectPrinterThumb.Items.Item(i) = s Then
                ' Only the first matching name is selected, and only when it is not already
                ' selected.
                If fMain.cmbSelectPrinterThumb.SelectedIndex <> i Then fMain.cmbSelectPrinterThumb.SelectedIndex = i
                Exit For
            End If
        Next
        ' If the saved name is not installed, the system default printer is used: a new
        ' PrintDocument's settings name that printer.
        If fMain.cmbSelectPrinterThumb.SelectedIndex = -1 Then
            Dim prt As Drawing.Printing.PrintDocument
            prt = New Drawing.Printing.PrintDocument
            s = prt.PrinterSettings.PrinterName
            For i = 0 To fMain.cmbSelectPrinterThumb.Items.Count - 1
                If fMain.cmbSelectPrinterThumb.Items.Item(i) = s Then
                    fMain.cmbSelectPrinterThumb.SelectedIndex = i
                    Exit For
                End If
            Next
        End If
        ' When neither name matches, the combo stays unselected and the problem is only logged.
        If fMain.cmbSelectPrinterThumb.SelectedIndex = -1 Then
            WriteLog(LogType.lInfo, "clsConfig.UpdateUI - Error: No printer selected")
        End If

        s = My.Settings.PrinterNamePrints
        For i = 0 To fMain.cmbSelectPrinter.Items.Count - 1
            If fMain.cmbSelectPrinter.Items.Item(i) = s Then
                If fMain.cmbSelectPrinter.SelectedIndex <> i Then fMain.cmbSelectPrinter.SelectedIndex = i
                Exit For
            End If
        Next
        If fMain.cmbSelectPrinter.SelectedIndex = -1 Then
            Dim prt As Drawing.Printing.PrintDocument
            prt = New Drawing.Printing.PrintDocument
            s = prt.PrinterSettings.PrinterName
            For i = 0 To fMain.cmbSelectPrinter.Items.Count - 1
                If fMain.cmbSelectPrinter.Items.Item(i) = s Then
                    fMain.cmbSelectPrinter.SelectedIndex = i
                    Exit For
                End If
            Next
        End If
        If fMain.cmbSelectPrinter.SelectedIndex = -1 Then
            WriteLog(LogType.lInfo, "clsConfig.UpdateUI - Error: No printer selected")
        End If

        fMain.chkShowPrintDialog.Checked = My.Settings.ShowPrintDialog
        fMain.chkLowMemMode.Checked = My.Settings.PrinterLowMem

        ' AutoStart holds "0"/"1" flags by position: 0 download, 1 burn, 2 thumbnail, 3 print, the
        ' same positions UpdateConfig and DoAutoStart use. A "0" leaves a box as it is; it is
        ' never cleared here.
        If My.Settings.AutoStart(0) = "1" Then
            fMain.chkAutoDownload.Checked = True
        End If
        If My.Settings.AutoStart(1) = "1" Then
            fMain.chkAutoBurn.Checked = True
        End If
        If My.Settings.AutoStart(2) = "1" Then
            fMain.chkAutoThumbnail.Checked = True
        End If
        If My.Settings.AutoStart(3) = "1" Then
            fMain.chkAutoPrint.Checked = True
        End If

        fMain.chkNotify.Checked = My.Settings.Notify
        fMain.chkShowExif.Checked = My.Settings.ShowExif
        fMain.cmbThumbnailSize.SelectedIndex = My.Settings.ThumbnailSize

        fMain.chkAdvanced.Checked = My.Settings.Advanced

        ' Download tab
        fMain.txtDownloadFolder.Text = My.Settings.DownloadFolder
        fMain.txtBaseFolder.Text = My.Settings.BasePhotoFolder

        ' 1 selects the removable source and any other value selects TWAIN; UpdateConfig writes 1
        ' or 2.
        If My.Settings.OptionFolderName = 1 Then
            fMain.optRemovable.Checked = True
        Else
            fMain.optTWAIN.Checked = True
        End If

        fMain.chkAppendDesc.Checked = My.Settings.Append
        fMain.txtBaseAppend.Text = My.Settings.AppendDescription
        fMain.txtBaseOther.Text = My.Settings.DownloadOther

        ' 1 means the latest file date, 2 means today, and anything else means the "Other" text;
        ' UpdateConfig writes 3 for "Other".
        If My.Settings.DownloadSource = 1 Then
            fMain.optBaseLatest.Checked = True
        ElseIf My.Settings.DownloadSource = 2 Then
            fMain.optBaseToday.Checked = True
        Else
            fMain.optBaseOther.Checked = True
        End If

        fMain.chkCleanup.Checked = My.Settings.Cleanup

        ' Burn Group
        fMain.txtBurnFolder.Text = My.Settings.BurnFolder
        fMain.txtMediaLabel.Text = My.Settings.BurnLabel
        fMain.chkAppend.Checked = My.Settings.AppendDiskNumber
        fMain.txtAppendDiskNo.Text = CStr(My.Settings.DiskNumber)

        ' Thumbnail
        fMain.txtThumbnailFolder.Text = My.Settings.ThumbnailFolder

        fMain.cmbThumbAcross.SelectedIndex = My.Settings.AcrossIndex
        fMain.cmbThumbDown.SelectedIndex = My.Settings.DownIndex
        fMain.chkThumbDates.Checked = My.Settings.PrintDates

        fMain.txtMarginTop.Text = My.Settings.MarginTop.ToString
        fMain.txtMarginBottom.Text = My.Settings.MarginBottom.ToString
        fMain.txtMarginLeft.Text = My.Settings.MarginLeft.ToString
        fMain.txtMarginRight.Text = My.Settings.MarginRight.ToString

        fMain.cmbThumbSort.SelectedIndex = My.Settings.Sort
        fMain.cmbThumbAlign.SelectedIndex = My.Settings.LabelAlignIndex
        fMain.txtThumbHeader.Text = My.Settings.HeaderString
        fMain.txtThumbFooter.Text = My.Settings.FooterString

        ' The same quality table as UpdateConfig and DoThumbnails; a value outside 0 to 3 keeps
        ' the previous m_Quality.
        Select Case My.Settings.Quality
            Case 0 : m_Quality = 0
            Case 1 : m_Quality = 0.05
            Case 2 : m_Quality = 0.15
            Case 3 : m_Quality = 0.25
        End Select
        fMain.cmbThumbQuality.SelectedIndex = My.Settings.Quality

        fMain.txtPrintFolder.Text = My.Settings.PrintFolder
        fMain.cmbPrintSize.SelectedIndex = My.Settings.PrintSizeIndex
        fMain.chkPrintDates.Checked = My.Settings.PrintPrintDates
        fMain.txtPrintBorder.Text = My.Settings.Border.ToString

        fMain.txtShareFolder.Text = My.Settings.ShareFolder
        fMain.cmbEmailSize.SelectedIndex = My.Settings.EmailSizeIndex
        fMain.txtEmailTo.Text = My.Settings.EmailTo
        fMain.txtEmailSubject.Text = My.Settings.EmailSubject

        fMain.cmbWebThumbSize.SelectedIndex = My.Settings.WebThumbIndex
        fMain.cmbWebFullSize.SelectedIndex = My.Settings.WebFullIndex
        fMain.cmbWebAcross.SelectedIndex = My.Settings.WebAcrossIndex

    End Sub

    ''' <summary>
    ''' The reverse of UpdateUI. The options shown on every screen are always written, and the
    ''' per-tab fields only when UpdateAll is True. Folder boxes holding QUERY_FOLDER are skipped,
    ''' so a catalogue selection never replaces a stored folder. Nothing is saved to disk here.
    ''' </summary>
    Public Sub UpdateConfig(ByVal UpdateAll As Boolean)

        ' The index is stored as it is, so -1 (nothing chosen) is stored too and leaves m_Mask
        ' unchanged.
        My.Settings.Mask = fMain.cmbImageMask.SelectedIndex
        Select Case fMain.cmbImageMask.SelectedIndex
            Case 0 : m_Mask = "*.jpg; *.jpeg; *.tif; *.tiff; *.bmp; *.gif; *.png"
            Case 1 : m_Mask = "*.jpg; *.jpeg"
            Case 2 : m_Mask = "*.tif; *.tiff"
            Case 3 : m_Mask = "*.bmp"
            Case 4 : m_Mask = "*.gif"
            Case 5 : m_Mask = "*.png"
        End Select

        ' The combo's Text is stored, so an empty name is stored when nothing is selected.
        My.Settings.PrinterNameThumbs = fMain.cmbSelectPrinterThumb.Text
        My.Settings.PrinterNamePrints = fMain.cmbSelectPrinter.Text

        My.Settings.ShowPrintDialog = fMain.chkShowPrintDialog.Checked
        My.Settings.PrinterLowMem = fMain.chkLowMemMode.Checked

        ' All four flags are reset before the checked ones are set, so the stored string always
        ' matches the boxes.
        My.Settings.AutoStart(0) = "0"
        My.Settings.AutoStart(1) = "0"
        My.Settings.AutoStart(2) = "0"
        My.Settings.AutoStart(3) = "0"

        If fMain.chkAutoDownload.Checked Then
            My.Settings.AutoStart(0) = "1"
        End If
        If fMain.chkAutoBurn.Checked Then
            My.Settings.AutoStart(1) = "1"
        End If
        If fMain.chkAutoThumbnail.Checked Then
            My.Settings.AutoStart(2) = "1"
        End If
        If fMain.chkAutoPrint.Checked Then
            My.Settings.AutoStart(3) = "1"
        End If
        My.Settings.Notify = fMain.chkNotify.Checked
        My.Settings.ShowExif = fMain.chkShowExif.Checked
        My.Settings.ThumbnailSize = fMain.cmbThumbnailSize.SelectedIndex

        My.Settings.Advanced = fMain.chkAdvanced.Checked

        If UpdateAll Then
            ' Download tab
            My.Settings.DownloadFolder = fMain.txtDownloadFolder.Text
            My.Settings.BasePhotoFolder = fMain.txtBaseFolder.Text

            If fMain.optRemovable.Checked Then
                My.Settings.OptionFolderName = 1
            Else
                My.Settings.OptionFolderName = 2
            End If

            My.Settings.Append = fMain.chkAppendDesc.Checked
            My.Settings.AppendDescription = fMain.txtBaseAppend.Text
            My.Settings.DownloadOther = fMain.txtBaseOther.Text

            ' Three separate tests; if no option is checked, the stored DownloadSource stays as it
            ' was.
            If fMain.optBaseLatest.Checked Then
                My.Settings.DownloadSource = 1
            End If

            If fMain.optBaseToday.Checked Then
                My.Settings.DownloadSource = 2
            End If

            If fMain.optBaseOther.Checked Then
                My.Settings.DownloadSource = 3
            End If

            My.Settings.Cleanup = fMain.chkCleanup.Checked

            ' Burn Group
            If fMain.txtBurnFolder.Text <> QUERY_FOLDER Then
                My.Settings.BurnFolder = fMain.txtBurnFolder.Text
            End If
            My.Settings.Burner = fMain.cmbBurnerDevice.SelectedIndex
            My.Settings.BurnLabel = fMain.txtMediaLabel.Text
            My.Settings.AppendDiskNumber = fMain.chkAppend.Checked
            ' CInt(Val(…)) turns "3a" into 3 and "" into 0.
            My.Settings.DiskNumber = CInt(Val(fMain.txtAppendDiskNo.Text))

            ' Thumbnail
            If fMain.txtThumbnailFolder.Text <> QUERY_FOLDER Then
                My.Settings.ThumbnailFolder = fMain.txtThumbnailFolder.Text
            End If

            My.Settings.AcrossIndex = fMain.cmbThumbAcross.SelectedIndex
            My.Settings.DownIndex = fMain.cmbThumbDown.SelectedIndex
            My.Settings.PrintDates = fMain.chkThumbDates.Checked

            My.Settings.MarginTop = CSng(Val(fMain.txtMarginTop.Text))
            My.Settings.MarginBottom = CSng(Val(fMain.txtMarginBottom.Text))
            My.Settings.MarginLeft = CSng(Val(fMain.txtMarginLeft.Text))
            My.Settings.MarginRight = CSng(Val(fMain.txtMarginRight.Text))

            My.Settings.Sort = fMain.cmbThumbSort.SelectedIndex
            My.Settings.LabelAlignIndex = fMain.cmbThumbAlign.SelectedIndex
            My.Settings.HeaderString = fMain.txtThumbHeader.Text
            My.Settings.FooterString = fMain.txtThumbFooter.Text

            My.Settings.Quality = fMain.cmbThumbQuality.SelectedIndex
            Select Case My.Settings.Quality
                Case 0 : m_Quality = 0
                Case 1 : m_Quality = 0.05
                Case 2 : m_Quality = 0.15
                Case 3 : m_Quality = 0.25
            End Select

            ' Print
            If fMain.txtPrintFolder.Text <> QUERY_FOLDER Then
                My.Settings.PrintFolder = fMain.txtPrintFolder.Text
            End If
            My.Settings.PrintSizeIndex = fMain.cmbPrintSize.SelectedIndex
            My.Settings.PrintPrintDates = fMain.chkPrintDates.Checked
            My.Settings.Border = CSng(Val(fMain.txtPrintBorder.Text))

            ' Share
            If fMain.txtShareFolder.Text <> QUERY_FOLDER Then
                My.Settings.ShareFolder = fMain.txtShareFolder.Text
            End If
            My.Settings.EmailSizeIndex = fMain.cmbEmailSize.SelectedIndex
            My.Settings.EmailTo = fMain.txtEmailTo.Text
            My.Settings.EmailSubject = fMain.txtEmailSubject.Text

            ' Web
            My.Settings.WebThumbIndex = fMain.cmbWebThumbSize.SelectedIndex
            My.Settings.WebFullIndex = fMain.cmbWebFullSize.SelectedIndex
            My.Settings.WebAcrossIndex = fMain.cmbWebAcross.SelectedIndex
        End If

    End Sub

    ''' <summary>
    ''' For a real folder, the count comes from clsMedia.SetSourceFolder, which also replaces
    ''' clsMedia's current source set. DoDownload and DoCleanup set it again themselves right before
    ''' use. QUERY_FOLDER counts the catalogue selection held in clsThumbnail.m_files; any other
    ''' missing folder counts 0.
    ''' </summary>
    Public Function GetThumbCnt(ByVal strFolder As String) As Integer

        Dim lngFiles As Integer = 0

        If Len(strFolder) = 0 Or Dir(strFolder, FileAttribute.Directory) = "" Then
            If strFolder = QUERY_FOLDER Then
                Return clsThumbnail.m_files.Length
            End If
            Return 0
        End If

        clsMedia.SetSourceFolder(strFolder, m_Mask, 0)
        lngFiles = clsMedia.FileCnt

        Return lngFiles

    End Function

    Public Sub UpdatePreviewCounts(ByVal index As Integer)
    End Sub

    ''' <summary>
    ''' Reads the single digit after "(" in the print-size text, so "Wallet (9)" gives 9 per page.
    ''' Pages are Int((n - 1) / per) + 1: 10 selected at 9 per page gives Int(1) + 1 = 2, and 9
    ''' selected gives 1. Only one digit is read, so each per-page count in the list must be a
    ''' single digit.
    ''' </summary>
    Public Sub UpdatePrintPageCnt(ByVal SelectedPics As Integer)

        Dim iOpenParen As Integer
        Dim lngPicsPerPage As Integer
        Dim lngPageCnt As Integer

        ' Determine Page Count
        iOpenParen = InStr(fMain.cmbPrintSize.Text, "(")
        lngPicsPerPage = CInt(Val(Mid(fMain.cmbPrintSize.Text, iOpenParen + 1, 1)))
        lngPageCnt = CInt(((Int((SelectedPics - 1) / lngPicsPerPage)) + 1))
        ' Zero selected pictures is forced to 0 pages.
        If SelectedPics = 0 Then
            lngPageCnt = 0
        End If

        fMain.txtPageCountPrint.Text = "Page Count: " & lngPageCnt.ToString

    End Sub

    ''' <summary>
    ''' CurrentScreen 4 is the catalogue (PreviewPanel2), 5 is Print (PreviewPanel1) and 6 is Share
    ''' (PreviewPanel3); on any other screen nothing happens.
    ''' </summary>
    Public Sub SelectThumbs(ByVal bSelect As Boolean)

        Select Case fMain.CurrentScreen
            Case 6
                If bSelect Then
                    fMain.PreviewPanel3.SelectAll()
                Else
                    fMain.PreviewPanel3.SelectNone()
                End If
            Case 5
                If bSelect Then
                    fMain.PreviewPanel1.SelectAll()
                Else
                    fMain.PreviewPanel1.SelectNone()
                End If
            Case 4
                If bSelect Then
                    fMain.PreviewPanel2.SelectAll()
                Else
                    fMain.PreviewPanel2.SelectNone()
                End If
        End Select

    End Sub

    Public Sub PreviewSelect(ByVal bSelect As Boolean)

    End Sub

    ''' <summary>
    ''' The border must be between 0 and 0.5 inches. bPrintAll takes every image in the Print folder
    ''' instead of the selection, which is how DoAutoStart calls it. The size index, date flag,
    ''' border and preview flag are passed straight to CPrint.
    ''' </summary>
    Public Function DoPrint(ByVal bPrintAll As Boolean) As Boolean

        Dim bRes As Boolean
        Dim lngFiles As Integer
        Dim strFiles() As String

        If Not IsNumeric(fMain.txtPrintBorder.Text) Or Val(fMain.txtPrintBorder.Text) < 0 Or Val(fMain.txtPrintBorder.Text) > 0.5 Then
            MsgBox("The border value entered must be a valid number between 0.00 and 0.50. Please re-enter the value and try printing again.", MsgBoxStyle.Exclamation)
            fMain.txtPrintBorder.Focus()
            Return False
        End If

        If bPrintAll Then
            lngFiles = fMain.PreviewPanel1.SelectAllImagesFromFolder(strFiles)
        Else
            lngFiles = fMain.PreviewPanel1.SelectedImages(strFiles)
        End If

        If lngFiles = 0 Then
            MsgBox("You must first select thumbnails before printing.", MsgBoxStyle.Information)
            Return False
        End If

        fMain.StatusStrip1.Items.Item("ProgressText").Text = "Printing..."
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = True
        fMain.StatusStrip1.Items.Item("Progress").Visible = True

        EnableForm(False, fMain.Panel6)

        bRes = clsPrint.DoPrint(strFiles, fMain.cmbPrintSize.SelectedIndex, fMain.chkPrintDates.Checked, CSng(Val(fMain.txtPrintBorder.Text)), fMain.chkPrintPrintPreview.Checked)

        If gAutoStart = False Then
            fMain.StatusStrip1.Items.Item("Progress").Visible = False
            fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
            EnableForm(True, fMain.Panel6)
        End If

        If bRes Then
            If My.Settings.Notify Then
                MsgBox("The Print completed successfully.", MsgBoxStyle.Information)
            End If
        End If

        Return bRes

    End Function

    ''' <summary>
    ''' Writes the shared bar like the Handles methods above, but can be called directly.
    ''' </summary>
    Public Sub PrintProgress(ByVal i As Integer)
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = i
    End Sub

    ''' <summary>
    ''' Requires the "MAPI" value under the Windows Messaging Subsystem key to be "1", a selection
    ''' on the Share screen, and at least one address. It then creates an application Temp folder
    ''' and passes the window handle, files, folder, address, subject and size index to CEmail.
    ''' </summary>
    Public Function DoEmail() As Boolean

        Dim strFiles() As String
        Dim bRes As Boolean
        Dim lngFiles As Integer
        Dim vValue As Object
        Dim strMAPI As String

        ' GetValue returns the "0" default when the value is missing and Nothing when the key
        ' itself is missing; CStr of Nothing is "". Either way the test below refuses.
        vValue = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows Messaging Subsystem", "MAPI", "0")
        strMAPI = CStr(vValue)
        If strMAPI <> "1" Then
            MsgBox("This feature only works if you have a MAPI enabled email client installed like Outlook, Outlook Express.", MsgBoxStyle.Exclamation)
            Return False
        End If

        lngFiles = fMain.PreviewPanel3.SelectedImages(strFiles)
        If lngFiles = 0 Then
            MsgBox("You must select at least one photo to email first.", MsgBoxStyle.Exclamation)
            Return False
        End If

        If Len(fMain.txtEmailTo.Text) = 0 Then
            MsgBox("You must enter at least one email address first.", MsgBoxStyle.Exclamation)
            fMain.txtEmailTo.Focus()
            Return False
        End If

        Dim strFolder As String
        strFolder = APP_PATH & "Temp"
        ' An existing Temp folder makes MkDir raise an error, which is ignored; On Error GoTo 0
        ' then turns normal error handling back on.
        On Error Resume Next
        MkDir(strFolder)
        On Error GoTo 0

        fMain.StatusStrip1.Items.Item("ProgressText").Text = "Emailing..."
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = True
        fMain.StatusStrip1.Items.Item("Progress").Visible = True

        EnableForm(False, fMain.Panel7)

        bRes = clsEmail.DoEmail(fMain.Handle.ToInt32, strFiles, strFolder, fMain.txtEmailTo.Text, fMain.txtEmailSubject.Text, fMain.cmbEmailSize.SelectedIndex)

        If gAutoStart = False Then
            fMain.StatusStrip1.Items.Item("Progress").Visible = False
            fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
            EnableForm(True, fMain.Panel7)
        End If

        If bRes Then
            If My.Settings.Notify Then
                MsgBox("The Email completed successfully.", MsgBoxStyle.Information)
            End If
        End If

        Return bRes

    End Function

    ''' <summary>
    ''' Requires a Share selection, a template.html in the application folder, and an empty target
    ''' folder. CWeb then builds the site there from the selection and the three web combo indexes,
    ''' and the shell opens the resulting index.html.
    ''' </summary>
    Public Function DoWeb() As Boolean

        Dim strFiles() As String
        Dim lngFiles As Integer
        Dim bRes As Boolean

        lngFiles = fMain.PreviewPanel3.SelectedImages(strFiles)
        If lngFiles = 0 Then
            MsgBox("You must select at least one photo first.", MsgBoxStyle.Exclamation)
            Return False
        End If

        Dim strAppFolder As String
        Dim lngFileCnt As Integer
        Dim strFileName As String
        Dim strDir As String

        strAppFolder = APP_PATH

        If Dir(strAppFolder & "template.html") = Nothing Then
            MsgBox("The '" & "Template.html" & "' file must be located in the application folder before starting this process. Please add the template file to the '" & strAppFolder & "' folder, and try again.", MsgBoxStyle.Exclamation)
            Return False
        End If

        MsgBox("Please select an empty folder for the web site files. This folder will contain the index web page, thumbnail photo images, and full size photo images for the web site.", MsgBoxStyle.Information)
        strDir = BrowseFolder(strAppFolder)
        If Len(strDir) = 0 Then
            Return False
        End If

        ' MUST be an empty folder
        lngFileCnt = 0
        ' With the Normal attribute, Dir lists ordinary files but not subfolders, so a folder that
        ' holds only subfolders still counts as empty. Dir() with no argument continues the same
        ' listing.
        strFileName = Dir(strDir & "\*.*", FileAttribute.Normal)
        Do While strFileName <> Nothing
            lngFileCnt += 1
            strFileName = Dir()
        Loop
        If lngFileCnt <> 0 Then
            MsgBox("The folder that you have selected contains files. You must select an empty folder. Please try again.", MsgBoxStyle.Exclamation)
            Return False
        End If

        fMain.StatusStrip1.Items.Item("ProgressText").Text = "Web..."
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = True
        fMain.StatusStrip1.Items.Item("Progress").Visible = True

        EnableForm(False, fMain.Panel7)

        bRes = clsWeb.DoWeb(strFiles, strDir, fMain.cmbWebThumbSize.SelectedIndex, fMain.cmbWebFullSize.SelectedIndex, fMain.cmbWebAcross.SelectedIndex)

        If gAutoStart = False Then
            fMain.StatusStrip1.Items.Item("Progress").Visible = False
            fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
            EnableForm(True, fMain.Panel7)
        End If

        If bRes Then
            If My.Settings.Notify Then
                MsgBox("The Web completed successfully.", MsgBoxStyle.Information)
            End If
        End If

        ' The shell opens index.html with its default program; this line runs whatever bRes is.
        Process.Start(strDir & "\index.html")

        Return bRes

    End Function

    ''' <summary>
    ''' Validates every enabled step up front and asks once for confirmation. It then sets
    ''' gAutoStart and turns Notify off, so each step skips its prompts and leaves its panel
    ''' disabled. Enabled steps run in a fixed order: download, burn, thumbnails, print. The first
    ''' failure jumps to exit_sub, and both exits restore Notify.
    ''' </summary>
    Public Sub DoAutoStart()

        Dim bNotify As Boolean
        Dim j As Integer
        Dim s As String
        Dim strMsg As String

        bNotify = My.Settings.Notify

        ' Validate all screens
        If Not ValidateDownload() Then
            ' HandleToolbar switches screens by number: 0 Home, 1 Download, 2 Burn, 3 Thumbnail, 5
            ' Print, 6 Share, as used in this class.
            fMain.HandleToolbar(1)
            Exit Sub
        End If
        ' This single warning takes the place of the two DoCleanup prompts that gAutoStart skips.
        If fMain.chkCleanup.Checked Then
            If MsgBox("You have selected the option to automatically remove the photos from your digital camera or camera media. This will remove the original master digital images. Are you sure you want to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        If My.Settings.AutoStart(1) = "1" Then
            fMain.PopulateBurners()
            If Not ValidateBurn() Then
                fMain.HandleToolbar(2)
                Exit Sub
            End If
        End If

        ' Prompt the user to see if they are ready
        strMsg = "Before the Auto Start begins, please make sure you have completed these tasks:" & vbCrLf & vbCrLf
        ' j numbers only the items included. With download and print enabled, the list reads "1.
        ' Connect your camera…" then "2. Check your printer…".
        j = 0
        If My.Settings.AutoStart(0) = "1" Then
            j += 1
            strMsg &= "    " & j.ToString & ". Connect your camera or media to your computer." & vbCrLf
        End If
        If My.Settings.AutoStart(1) = "1" Then
            j += 1
            strMsg &= "    " & j.ToString & ". Insert the appropriate media in your burner device." & vbCrLf
        End If
        If My.Settings.AutoStart(2) = "1" Or My.Settings.AutoStart(3) = "1" Then
            j += 1
            strMsg &= "    " & j.ToString & ". Check your printer for paper." & vbCrLf
        End If
        strMsg &= vbCrLf & "Are you ready to begin the Auto Start feature?"
        If MsgBox(strMsg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Notify was saved in bNotify at the start, and both exit paths put it back. The change is
        ' made only in memory.
        My.Settings.Notify = False
        gAutoStart = True

        If My.Settings.AutoStart(0) = "1" Then
            fMain.HandleToolbar(1)
            If Not DoDownload() Then
                s = "Download"
                GoTo exit_sub
            End If
        End If
        ' DoEvents lets the form repaint and handle clicks between steps, including a cancel.
        Application.DoEvents()

        If My.Settings.AutoStart(1) = "1" Then
            fMain.HandleToolbar(2)
            ' DoBurn returns True once writing starts, so the thumbnail and print steps run while
            ' the disc is still being written.
            If Not DoBurn() Then
                s = "Burn"
                GoTo exit_sub
            End If
        End If
        Application.DoEvents()

        If My.Settings.AutoStart(2) = "1" Then
            fMain.HandleToolbar(3)
            If Not DoThumbnails() Then
                s = "Thumbnail"
                GoTo exit_sub
            End If
        End If
        Application.DoEvents()

        If My.Settings.AutoStart(3) = "1" Then
            fMain.HandleToolbar(5)
            ' True prints every image in the Print folder, not just the selection.
            If Not DoPrint(True) Then
                s = "Print"
                GoTo exit_sub
            End If
        End If
        Application.DoEvents()

        gAutoStart = False
        My.Settings.Notify = bNotify

        MsgBox("All of the Auto Start steps have completed successfully.", MsgBoxStyle.Information)

        ' Timer1 is switched on by DoBurn when a burn starts. While it stays on, the burn screen
        ' is shown, Panel3 and the toolbar stay disabled, and the progress bar stays visible.
        If fMain.Timer1.Enabled Then
            EnableForm(True, fMain.Panel1)
            EnableForm(True, fMain.Panel2)
            EnableForm(True, fMain.Panel4)
            EnableForm(True, fMain.Panel5)
            EnableForm(True, fMain.Panel6)
            EnableForm(True, fMain.Panel7)
            EnableForm(True, fMain.Panel8)
            EnableForm(True, fMain.Panel9)
            fMain.ToolStrip1.Enabled = False
            fMain.HandleToolbar(2)
            fMain.StatusStrip1.Items.Item("ProgressText").Visible = True
            fMain.StatusStrip1.Items.Item("Progress").Visible = True

        Else
            ' Return to Home screen
            fMain.StatusStrip1.Items.Item("Progress").Visible = False
            fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
            EnableForm(True, fMain.Panel1)
            EnableForm(True, fMain.Panel2)
            EnableForm(True, fMain.Panel3)
            EnableForm(True, fMain.Panel4)
            EnableForm(True, fMain.Panel5)
            EnableForm(True, fMain.Panel6)
            EnableForm(True, fMain.Panel7)
            EnableForm(True, fMain.Panel8)
            EnableForm(True, fMain.Panel9)
            fMain.HandleToolbar(0)
        End If

        Exit Sub
' Reached through GoTo with s naming the failed step. It clears gAutoStart, restores Notify, and
' re-enables every panel, including Panel3.
exit_sub:

        gAutoStart = False
        My.Settings.Notify = bNotify

        fMain.StatusStrip1.Items.Item("Progress").Visible = False
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
        EnableForm(True, fMain.Panel1)
        EnableForm(True, fMain.Panel2)
        EnableForm(True, fMain.Panel3)
        EnableForm(True, fMain.Panel4)
        EnableForm(True, fMain.Panel5)
        EnableForm(True, fMain.Panel6)
        EnableForm(True, fMain.Panel7)
        EnableForm(True, fMain.Panel8)
        EnableForm(True, fMain.Panel9)

        MsgBox("An error occurred in the '" & s & "' screen, or you canceled the processing. The remaining steps will not be completed.", MsgBoxStyle.Exclamation)

    End Sub

    ''' <summary>
    ''' Shows the Share screen's selection in a modal slide show, then closes and disposes the form,
    ''' since ShowDialog does not dispose it.
    ''' </summary>
    Public Sub DoSlideShow()

        Dim strFiles() As String
        Dim lngFiles As Integer
        Dim fForm As frmSlideShow

        lngFiles = fMain.PreviewPanel3.SelectedImages(strFiles)
        If lngFiles = 0 Then
            MsgBox("You must first select thumbnails before viewing the slide show.", MsgBoxStyle.Information)
            Exit Sub
        End If

        fForm = New frmSlideShow(strFiles)
        fForm.ShowDialog()
        fForm.Close()
        fForm.Dispose()
        fForm = Nothing

    End Sub

    ''' <summary>
    ''' Every type code is first set to "0", so an index not listed has code 0 and a Nothing label.
    ''' GetPhotoInfo prints a Nothing label as an empty string. The codes are stored as text because
    ''' the table is a String array.
    ''' </summary>
    Private Sub InitExif()

        Dim i As Integer

        For i = 0 To 244 : arrComments(i, 1) = CType(0, String) : Next

        'Index    Bits Loc Name
        'i = 0    8 127 exifArtist
        arrComments(0, 0) = "Artist"
        'i = 1    8 128 exifCopyright
        arrComments(1, 0) = "Copyright"
        'i = 2    8  39 exifDateTime
        arrComments(2, 0) = "Date time" : arrComments(2, 1) = CType(1, String)
        'i = 3    8 116 exifDescription
        arrComments(3, 0) = "Description"
        'i = 4    8  60 exifHost
        arrComments(4, 0) = "Host"
        'i = 5    8  62 exifMake
        arrComments(5, 0) = "Make"
        'i = 6    8  63 exifModel
        arrComments(6, 0) = "Model"
        'i = 7    8 125 exifDocname
        arrComments(7, 0) = "Doc name"
        'i = 8    8 126 exifPagename
        arrComments(8, 0) = "Page name"
        'i = 9    8  61 exifSoftware
        arrComments(9, 0) = "Software"
        'i = 21   8   1 exifExifVersion
        arrComments(21, 0) = "Exif version"
        'i = 38   8   6 exifTimeExt
        arrComments(38, 0) = "Time ext"
        'i = 22   9   5 exifOrigDate
        arrComments(22, 0) = "Orig date" : arrComments(22, 1) = CType(1, String)
        'i = 39   9   8 exifOrigDateExt
        arrComments(39, 0) = "Orig date ext"
        'i = 23   9(not saved out, just used for backward compat)
        arrComments(23, 0) = "Dig date" : arrComments(23, 1) = CType(1, String)
        'i = 40   9   9 exifDigDateExt
        arrComments(40, 0) = "Dig date ext"
        'i = 24   8 4,5 exifShutter (integers)
        arrComments(24, 0) = "Shutter" : arrComments(24, 1) = CType(4, String)
        'i = 25   8 7,8 exifAperture (integers)
        arrComments(25, 0) = "Aperture" : arrComments(25, 1) = CType(5, String)
        'i = 26   8 9,10 exifBrightness (integers)
        arrComments(26, 0) = "Brightness" : arrComments(26, 1) = CType(4, String)
        'i = 27   8 11,12 exifExposure (integers)
        arrComments(27, 0) = "Exposure" : arrComments(27, 1) = CType(4, String)
        'i = 28   8 15,16 exifMaxAperture (integers)
        arrComments(28, 0) = "Max aperture" : arrComments(28, 1) = CType(5, String)
        'i = 29   8 13,14 exifSubjectDist (integers)
        arrComments(29, 0) = "Subject dist" : arrComments(29, 1) = CType(5, String)
        'i = 30   8  17 exifMetering
        arrComments(30, 0) = "Metering" : arrComments(30, 1) = CType(2, String)
        'i = 31   8  18 exifWhiteBal
        arrComments(31, 0) = "Light src" : arrComments(31, 1) = CType(2, String)
        'i = 32   8  19 exifFlash
        arrComments(32, 0) = "Flash" : arrComments(32, 1) = CType(2, String)
        'i = 33   8  20,21 exifFocalLen (integers)
        arrComments(33, 0) = "Focal len" : arrComments(33, 1) = CType(5, String)
        'i = 34   8 31,32 exifExpTime (integers)
        arrComments(34, 0) = "Exp time" : arrComments(34, 1) = CType(5, String)
        'i = 35   8 33,34 exifFStop (integers)
        arrComments(35, 0) = "F stop" : arrComments(35, 1) = CType(5, String)
        'i = 36   8 36 exifMakerNote
        arrComments(36, 0) = "Maker note"
        'i = 37   8 37 exifUserComment
        arrComments(37, 0) = "User comment"
        'i = 158  8  67 exifFlashPixVersion
        arrComments(158, 0) = "FlashPix"
        'i = 159  8  91 exifColorSpace
        arrComments(159, 0) = "Color space" : arrComments(159, 1) = CType(2, String)
        'i = 160  8  68 exifExpProgram
        arrComments(160, 0) = "Exp prgrm" : arrComments(160, 1) = CType(2, String)
        'i = 161  8  70 exifSpectSensitivity
        arrComments(161, 0) = "Spect sens"
        'i = 162  8  76 exifISOSpeed
        arrComments(162, 0) = "ISO" : arrComments(162, 1) = CType(2, String)
        'i = 163  8  78 exifOptoElectricCoefficient
        arrComments(163, 0) = "Optoelect coef"
        'i = 164  8  92 exifSoundFile
        arrComments(164, 0) = "Audio file"
        'i = 165  8 93,94 exifFlashEnergy
        arrComments(165, 0) = "Flash energy" : arrComments(165, 1) = CType(5, String)
        'i = 166  8  95 exifSpatialFrequency
        arrComments(166, 0) = "Spatial freq"
        'i = 167  8  96 exifFocalPlaneXRes
        arrComments(167, 0) = "Focal plane X res" : arrComments(167, 1) = CType(2, String)
        'i = 168  8  97 exifFocalPlaneYRes
        arrComments(168, 0) = "Focal plane Y res" : arrComments(168, 1) = CType(2, String)
        'i = 169  8  98 exifSubjectLoc
        arrComments(169, 0) = "Subject loc" : arrComments(169, 1) = CType(2, String)
        'i = 170  8  99 exifExposureIndex
        arrComments(170, 0) = "Exp ind" : arrComments(170, 1) = CType(2, String)
        'i = 171  8 100 exifSensingMethod
        arrComments(171, 0) = "Sensing" : arrComments(171, 1) = CType(2, String)
        'i = 172  8 102 exifFileSource
        arrComments(172, 0) = "File source" : arrComments(172, 1) = CType(2, String)
        'i = 173  8 103 exifSceneType
        arrComments(173, 0) = "Scene type"
        'i = 174  8 104 exifCFAPattern
        arrComments(174, 0) = "CFA pat"
        'i = 227  8 89,90 exifSubjectArea (integers)
        arrComments(227, 0) = "Sub area" : arrComments(227, 1) = CType(6, String)
        'i = 228  8 83 exifCustomRendered
        arrComments(228, 0) = "Cust rend" : arrComments(228, 1) = CType(2, String)
        'i = 229  8 82 exifExposureMode
        arrComments(229, 0) = "Exp mode" : arrComments(229, 1) = CType(2, String)
        'i = 230  8 84 exifWhiteBalance
        arrComments(230, 0) = "White bal" : arrComments(230, 1) = CType(2, String)
        'i = 231  8 85 exifDigitalZoom
        arrComments(231, 0) = "Dig zoom" : arrComments(231, 1) = CType(5, String)
        'i = 232  8 86 exifFocalLen35
        arrComments(232, 0) = "Foc len 35" : arrComments(232, 1) = CType(2, String)
        'i = 233  8 87 exifSceneCapture
        arrComments(233, 0) = "Scene capture" : arrComments(233, 1) = CType(2, String)
        'i = 234  8 88 exifGainControl
        arrComments(234, 0) = "Gain" : arrComments(234, 1) = CType(2, String)
        'i = 235  8 89 exifContrast
        arrComments(235, 0) = "Contrast" : arrComments(235, 1) = CType(2, String)
        'i = 236  8 90 exifSaturation
        arrComments(236, 0) = "Saturation" : arrComments(236, 1) = CType(2, String)
        'i = 237  8 91 exifSharpness
        arrComments(237, 0) = "Sharpness" : arrComments(237, 1) = CType(2, String)
        'i = 239  8 91 exifSubDistRange
        arrComments(239, 0) = "Sub dist rng" : arrComments(239, 1) = CType(2, String)
        'i = 240  8 146 exifImageUniqueID - type 2 for write, but written as 3
        arrComments(240, 0) = "ID"

    End Sub

    ''' <summary>
    ''' Passes the whole label and type-code table to frmExif and disposes the form after the modal
    ''' dialog closes.
    ''' </summary>
    Public Sub ShowExif()

        Dim FExif As frmExif

        FExif = New frmExif(arrComments)

        FExif.ShowDialog()
        FExif.Dispose()

    End Sub

    ''' <summary>
    ''' Builds its own dataset and adapters (the locals hide the class fields), so the dialog's
    ''' lists, including Folders, are fresh copies apart from the main screen's lists. On OK it
    ''' builds a SQL query: values chosen within one category are combined with IN (any of them),
    ''' and categories are joined with AND. The resulting full paths are loaded into the catalogue
    ''' preview.
    ''' </summary>
    Public Sub DoCatalogFind()

        Dim strFiles() As String
        Dim i, j As Integer
        Dim strSQL As String
        Dim strFROM As String
        Dim strTable As String
        Dim strWHERE As String
        Dim strWHEREReport As String
        Dim strTitle As String
        Dim rvEvent As DataRowView
        Dim rvFolder As DataRowView
        Dim rvKeyword As DataRowView
        Dim rvPerson As DataRowView
        Dim rvPlace As DataRowView
        Dim dArt As OleDb.OleDbDataAdapter
        Dim dsArt As DataSet

        Dim ds As PhotoShieldDataSet
        Dim eBs As BindingSource
        Dim eTa As PhotoShieldDataSetTableAdapters.EventTableAdapter
        Dim pBs As BindingSource
        Dim pTa As PhotoShieldDataSetTableAdapters.PersonTableAdapter
        Dim kBs As BindingSource
        Dim kTa As PhotoShieldDataSetTableAdapters.KeywordTableAdapter
        Dim plBs As BindingSource
        Dim plTa As PhotoShieldDataSetTableAdapters.PlaceTableAdapter
        Dim fBs As BindingSource
        Dim fTa As PhotoShieldDataSetTableAdapters.FolderTableAdapter

        ds = New PhotoShieldDataSet
        eBs = New BindingSource
        eTa = New PhotoShieldDataSetTableAdapters.EventTableAdapter
        pBs = New BindingSource
        pTa = New PhotoShieldDataSetTableAdapters.PersonTableAdapter
        kBs = New BindingSource
        kTa = New PhotoShieldDataSetTableAdapters.KeywordTableAdapter
        plBs = New BindingSource
        plTa = New PhotoShieldDataSetTableAdapters.PlaceTableAdapter
        fBs = New BindingSource
        fTa = New PhotoShieldDataSetTableAdapters.FolderTableAdapter

        Dim Find As frmFind

        Find = New frmFind

        eBs.DataMember = "Event"
        eBs.DataSource = ds

        eTa.ClearBeforeFill = True
        eTa.Fill(ds._Event)

        Find.lstEvents.DisplayMember = "EventName"
        Find.lstEvents.ValueMember = "EventID"
        Find.lstEvents.DataSource = eBs

        pBs.DataMember = "Person"
        pBs.DataSource = ds


        pTa.ClearBeforeFill = True
        pTa.Fill(ds.Person)

        Find.lstPeople.DisplayMember = "PersonName"
        Find.lstPeople.ValueMember = "PersonID"
        Find.lstPeople.DataSource = pBs

        kBs.DataMember = "Keyword"
        kBs.DataSource = ds

        kTa.ClearBeforeFill = True
        kTa.Fill(ds.Keyword)

        Find.lstKeywords.DisplayMember = "KeywordName"
        Find.lstKeywords.ValueMember = "KeywordID"
        Find.lstKeywords.DataSource = kBs

        plBs.DataMember = "Place"
        plBs.DataSource = ds


        plTa.ClearBeforeFill = True
        plTa.Fill(ds.Place)

        Find.lstPlaces.DisplayMember = "PlaceName"
        Find.lstPlaces.ValueMember = "PlaceID"
        Find.lstPlaces.DataSource = plBs

        fBs.DataMember = "Folder"
        fBs.DataSource = ds


        fTa.ClearBeforeFill = True
        fTa.Fill(ds.Folder)

        Find.lstFolders.DisplayMember = "FolderName"
        Find.lstFolders.ValueMember = "FolderID"
        Find.lstFolders.DataSource = fBs

        ' Show as modal
        Find.ShowDialog(fMain)

        If Find.OK Then

            ' DISTINCTROW keeps one row per photo when the joins repeat it. FullFileName joins
            ' folder and file with "\", and + concatenates text in this SQL.
            strFROM = "SELECT DISTINCTROW Photo.PhotoID, Photo.FolderID, [Folder.FolderName]+'\'+[Photo.FileName] AS FullFileName FROM "
            strTable = "(Folder INNER JOIN Photo ON Folder.FolderID = Photo.FolderID)"

            ' i counts the conditions added so far, so " AND " is written only before the second
            ' and later ones. strWHEREReport collects the readable title.
            i = 0 : strWHERE = " WHERE " : strWHEREReport = ""

            If Find.lstFolders.SelectedItems.Count > 0 Then

                strWHERE &= "Photo.FolderID In ("

                If strWHEREReport.Length > 0 Then strWHEREReport &= " - "
                strWHEREReport &= "Folders: "

                For Each rvFolder In Find.lstFolders.SelectedItems
                    strWHERE &= rvFolder("FolderID").ToString & ", "
                    strWHEREReport &= rvFolder("FolderName") & ", "
                Next
                ' Remove cuts the trailing ", ": "Photo.FolderID In (3, 7, " becomes
                ' "Photo.FolderID In (3, 7", and ") " then closes the list.
                strWHERE = strWHERE.Remove(Len(strWHERE) - 2)
                strWHEREReport = strWHEREReport.Remove(Len(strWHEREReport) - 2)
                strWHERE &= ") "
                i += 1
            End If

            If Find.lstEvents.SelectedItems.Count > 0 Then

                ' Each extra table wraps the joins built so far in parentheses before adding the
                ' next INNER JOIN, since this SQL nests a chain of joins in parentheses. With
                ' events chosen, the text becomes "((Folder INNER JOIN Photo ON …)) INNER JOIN
                ' PhotoEvent ON …".
                strTable = "(" & strTable & ")"
                strTable &= " INNER JOIN PhotoEvent ON Photo.PhotoID = PhotoEvent.PhotoID "

                If i > 0 Then strWHERE &= " AND "
                strWHERE &= "PhotoEvent.EventID In ("

                If strWHEREReport.Length > 0 Then strWHEREReport &= " - "
                strWHEREReport &= "Events: "

                For Each rvEvent In Find.lstEvents.SelectedItems
                    strWHERE &= rvEvent("EventID").ToString & ", "
                    strWHEREReport &= rvEvent("EventName") & ", "
                Next
                strWHERE = strWHERE.Remove(Len(strWHERE) - 2)
                strWHEREReport = strWHEREReport.Remove(Len(strWHEREReport) - 2)
                strWHERE &= ") "
                i += 1
            End If

            If Find.lstKeywords.SelectedItems.Count > 0 Then

                strTable = "(" & strTable & ")"
                strTable &= " INNER JOIN PhotoKeyword ON Photo.PhotoID = PhotoKeyword.PhotoID "

                If i > 0 Then strWHERE &= " AND "
                strWHERE &= "PhotoKeyword.KeywordID In ("

                If strWHEREReport.Length > 0 Then strWHEREReport &= " - "
                strWHEREReport &= "Keywords: "

                For Each rvKeyword In Find.lstKeywords.SelectedItems
                    strWHERE &= rvKeyword("KeywordID").ToString & ", "
                    strWHEREReport &= rvKeyword("KeywordName") & ", "
                Next
                strWHERE = strWHERE.Remove(Len(strWHERE) - 2)
                strWHEREReport = strWHEREReport.Remove(Len(strWHEREReport) - 2)
                strWHERE &= ") "
                i += 1

            End If

            If Find.lstPeople.SelectedItems.Count > 0 Then

                strTable = "(" & strTable & ")"
                strTable &= " INNER JOIN PhotoPerson ON Photo.PhotoID = PhotoPerson.PhotoID "

                If i > 0 Then strWHERE &= " AND "
                strWHERE &= "PhotoPerson.PersonID In ("

                If strWHEREReport.Length > 0 Then strWHEREReport &= " - "
                strWHEREReport &= "People: "

                For Each rvPerson In Find.lstPeople.SelectedItems
                    strWHERE &= rvPerson("PersonID").ToString & ", "
                    strWHEREReport &= rvPerson("PersonName") & ", "
                Next
                strWHERE = strWHERE.Remove(Len(strWHERE) - 2)
                strWHEREReport = strWHEREReport.Remove(Len(strWHEREReport) - 2)
                strWHERE &= ") "
                i += 1

            End If

            If Find.lstPlaces.SelectedItems.Count > 0 Then

                strTable = "(" & strTable & ")"
                strTable &= " INNER JOIN PhotoPlace ON Photo.PhotoID = PhotoPlace.PhotoID "

                If i > 0 Then strWHERE &= " AND "
                strWHERE &= "PhotoPlace.PlaceID In ("

                If strWHEREReport.Length > 0 Then strWHEREReport &= " - "
                strWHEREReport &= "Places: "

                For Each rvPlace In Find.lstPlaces.SelectedItems
                    strWHERE &= rvPlace("PlaceID").ToString & ", "
                    strWHEREReport &= rvPlace("PlaceName") & ", "
                Next
                strWHERE = strWHERE.Remove(Len(strWHERE) - 2)
                strWHEREReport = strWHEREReport.Remove(Len(strWHEREReport) - 2)
                strWHERE &= ") "
                i += 1

            End If

            If Find.chkSelectDate.Checked Then
                If i > 0 Then strWHERE &= " AND "
                ' Both bounds are cut to midnight by .Date and written as # literals by QuoteDate,
                ' the same in every culture. The upper bound is the midnight after the end date,
                ' so photos taken during the end date are found.
                strWHERE &= " Photo.FileDate >= " & QuoteDate(Find.dtpStart.Value.Date) & " AND Photo.FileDate < " & QuoteDate(Find.dtpEnd.Value.Date.AddDays(1))
                If strWHEREReport.Length > 0 Then
                    ' The date range is put in front of the report built so far, and a description
                    ' is later put in front of that.
                    strWHEREReport = "Date Range: '" & Find.dtpStart.Value.Date.ToString & "' to '" & Find.dtpEnd.Value.Date.ToString & "' - " & strWHEREReport
                Else
                    strWHEREReport = "Date Range: '" & Find.dtpStart.Value.Date.ToString & "' to '" & Find.dtpEnd.Value.Date.ToString & "'"
                End If
                i += 1
            End If

            If Find.txtDescription.Text.Length > 0 Then
                If i > 0 Then strWHERE &= " AND "
                ' The description adds a condition without incrementing i; its value is bound to
                ' the ? placeholder below.
                strWHERE &= " Photo.Description LIKE ?"
                If strWHEREReport.Length > 0 Then
                    strWHEREReport = "Description: '" & Find.txtDescription.Text.Trim & "' - " & strWHEREReport
                Else
                    strWHEREReport = "Description: '" & Find.txtDescription.Text.Trim & "'"
                End If
            End If

            ' The title is written to the form before the check below, so it changes even when the
            ' search is skipped.
            strSQL = strFROM & strTable & strWHERE & ";"
            strTitle = "Photos with " & strWHEREReport
            Me.fMain.txtCatalogFindDesc.Text = strTitle

            ' The search is skipped only when nothing at all was chosen. A description alone
            ' leaves i at 0 but lengthens strWHERE, so the search still runs.
            If i = 0 And strWHERE.Trim = "WHERE" Then
                ' Skip the find
                Find.Dispose()
                Exit Sub
            End If

            ' The adapter opens and closes its own connection during Fill. OLE DB binds the single
            ' ? by position, and the trimmed text is wrapped in wildcards, so "beach" becomes
            ' "%beach%".
            dArt = New OleDb.OleDbDataAdapter(strSQL, My.Settings.PhotoShieldConnectionString)
            If Find.txtDescription.Text.Length > 0 Then
                dArt.SelectCommand.Parameters.AddWithValue("Description", "%" & Find.txtDescription.Text.Trim & "%")
            End If
            dsArt = New DataSet
            dArt.Fill(dsArt)

            ' With no rows found, ReDim strFiles(-1) gives an empty array, so the preview shows
            ' nothing.
            ReDim strFiles(dsArt.Tables(0).Rows.Count - 1)
            For j = 0 To dsArt.Tables(0).Rows.Count - 1
                strFiles(j) = CStr(dsArt.Tables(0).Rows(j).Item("FullFileName"))
            Next

            ' The count label is reset to 0 selected out of the new total.
            fMain.PreviewPanel2.Init(strFiles, True, My.Settings.ShowExif, False)
            fMain.StatusStrip1.Items.Item("SelectedCount").Text = "Selected Count: 0 of " & fMain.PreviewPanel2.ThumbCount.ToString

        End If

        Find.Dispose()

    End Sub

    ''' <summary>
    ''' For each photo selected in the catalogue preview, it writes the description (when one is
    ''' typed) and inserts one link row for each selected event, keyword, person and place. The ID
    ''' is taken from the first column of each selected row.
    ''' </summary>
    Public Sub CatalogAssign()

        Dim rScan As DataRowView
        Dim lngPhotoID As Integer
        Dim lngEventID As Integer
        Dim lngKeywordID As Integer
        Dim lngPersonID As Integer
        Dim lngPlaceID As Integer
        Dim r As PhotoShieldDataSet.PhotoDataTable
        Dim t1 As PhotoShieldDataSetTableAdapters.PhotoTableAdapter
        Dim t2 As PhotoShieldDataSetTableAdapters.PhotoEventTableAdapter
        Dim t3 As PhotoShieldDataSetTableAdapters.PhotoKeywordTableAdapter
        Dim t4 As PhotoShieldDataSetTableAdapters.PhotoPersonTableAdapter
        Dim t5 As PhotoShieldDataSetTableAdapters.PhotoPlaceTableAdapter

        Dim rPhotoIDs() As Integer
        ' SelectedPhotoIDs fills the array through its argument and returns the count.
        If fMain.PreviewPanel2.SelectedPhotoIDs(rPhotoIDs) <= 0 Then
            MsgBox("You must first select photos to assign.", MsgBoxStyle.Information)
            Exit Sub
        End If

        t1 = New PhotoShieldDataSetTableAdapters.PhotoTableAdapter
        t2 = New PhotoShieldDataSetTableAdapters.PhotoEventTableAdapter
        t3 = New PhotoShieldDataSetTableAdapters.PhotoKeywordTableAdapter
        t4 = New PhotoShieldDataSetTableAdapters.PhotoPersonTableAdapter
        t5 = New PhotoShieldDataSetTableAdapters.PhotoPlaceTableAdapter

        For Each lngPhotoID In rPhotoIDs

            ' Update the description if there is one
            If fMain.txtCatalogDescription.Text.Length > 0 Then
                ' Once set, On Error Resume Next stays in force for the rest of the procedure, so
                ' a failed read, update or insert (such as a link the table refuses) is skipped
                ' and the loops go on.
                On Error Resume Next
                ' A photo ID with no row makes Rows(0) fail, and that photo's description is then
                ' not written.
                r = t1.GetDataByPhotoID(lngPhotoID)
                r.Rows(0).Item("Description") = fMain.txtCatalogDescription.Text
                t1.Update(r)
            End If

            ' Assign Events
            For Each rScan In fMain.lstEvents.SelectedItems
                lngEventID = CType(rScan.Row.ItemArray(0), Integer)
                On Error Resume Next
                t2.Insert(lngPhotoID, lngEventID)
            Next

            ' Assign keywords
            For Each rScan In fMain.lstKeywords.SelectedItems
                lngKeywordID = CType(rScan.Row.ItemArray(0), Integer)
                On Error Resume Next
                t3.Insert(lngPhotoID, lngKeywordID)
            Next

            ' Assign people
            For Each rScan In fMain.lstPeople.SelectedItems
                lngPersonID = CType(rScan.Row.ItemArray(0), Integer)
                On Error Resume Next
                t4.Insert(lngPhotoID, lngPersonID)
            Next

            ' Assign places
            For Each rScan In fMain.lstPlaces.SelectedItems
                lngPlaceID = CType(rScan.Row.ItemArray(0), Integer)
                On Error Resume Next
                t5.Insert(lngPhotoID, lngPlaceID)
            Next

        Next

    End Sub

    ''' <summary>
    ''' After a confirmation that defaults to No, it clears the description to DBNull and deletes
    ''' every event, keyword, person and place link for each selected photo. The photo rows and the
    ''' image files are not touched.
    ''' </summary>
    Public Sub CatalogRemove()

        Dim lngPhotoID As Integer
        Dim lngResp As Long
        Dim r As PhotoShieldDataSet.PhotoDataTable
        Dim t1 As PhotoShieldDataSetTableAdapters.PhotoTableAdapter
        Dim t2 As PhotoShieldDataSetTableAdapters.PhotoEventTableAdapter
        Dim t3 As PhotoShieldDataSetTableAdapters.PhotoKeywordTableAdapter
        Dim t4 As PhotoShieldDataSetTableAdapters.PhotoPersonTableAdapter
        Dim t5 As PhotoShieldDataSetTableAdapters.PhotoPlaceTableAdapter

        Dim rPhotoIDs() As Integer
        If fMain.PreviewPanel2.SelectedPhotoIDs(rPhotoIDs) <= 0 Then
            MsgBox("You must first select photos to remove.", MsgBoxStyle.Information)
            Exit Sub
        End If

        lngResp = MsgBox("Are you sure you want to remove all properties from the selected photos? If you select Yes, then all of the assigned Descriptions, Events, People, Places, and Keywords will be removed from the selected photos.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2)
        If lngResp = MsgBoxResult.No Then Exit Sub

        t1 = New PhotoShieldDataSetTableAdapters.PhotoTableAdapter
        t2 = New PhotoShieldDataSetTableAdapters.PhotoEventTableAdapter
        t3 = New PhotoShieldDataSetTableAdapters.PhotoKeywordTableAdapter
        t4 = New PhotoShieldDataSetTableAdapters.PhotoPersonTableAdapter
        t5 = New PhotoShieldDataSetTableAdapters.PhotoPlaceTableAdapter

        ' Errors are skipped for every statement in this loop, so each photo is processed even if
        ' another one fails.
        For Each lngPhotoID In rPhotoIDs

            ' Remove everything about the photo
            ' Update the description with NULL
            ' Remove all associations with events, keywords, people, and places
            On Error Resume Next
            r = t1.GetDataByPhotoID(lngPhotoID)
            r.Rows(0).Item("Description") = Convert.DBNull
            t1.Update(r)

            t2.DeleteQueryByPhotoID(lngPhotoID)
            t3.DeleteQueryByPhotoID(lngPhotoID)
            t4.DeleteQueryByPhotoID(lngPhotoID)
            t5.DeleteQueryByPhotoID(lngPhotoID)

        Next

    End Sub

    ''' <summary>
    ''' Writes the entries added, renamed or deleted in the Manage Lists grids to the catalogue. A
    ''' change the catalogue refuses is shown, as the grids show their errors, and taken back.
    ''' </summary>
    Private Sub UpdateLists()
        ' The four tables are written in this order. When one throws, the later ones are not
        ' written on this call. Tables already written have accepted their changes, so
        ' RejectChanges takes back only what is still pending, including the failing table and any
        ' after it.
        Try
            eTa.Update(ds._Event)
            pTa.Update(ds.Person)
            kTa.Update(ds.Keyword)
            plTa.Update(ds.Place)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            ds.RejectChanges()
        End Try
    End Sub

    ''' <summary>
    ''' A list row that a grid has added, changed or deleted is written to the catalogue once the
    ''' change is done.
    ''' </summary>
    Private Sub ListRowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        ' Only Add, Change and Delete pass. The Commit raised when Update accepts rows and the
        ' Rollback raised by RejectChanges are ignored, so writing back does not queue itself
        ' again. BeginInvoke runs UpdateLists after the current grid event has finished. Each
        ' change queues one call, and later calls find nothing pending.
        If e.Action = DataRowAction.Add Or e.Action = DataRowAction.Change Or e.Action = DataRowAction.Delete Then
            fMain.BeginInvoke(New MethodInvoker(AddressOf UpdateLists))
        End If
    End Sub

    Public Sub CatalogClear()

        ' Resets the current index and then every selection, since these list boxes can hold
        ' several selected items.
        fMain.lstEvents.SelectedIndex = -1
        fMain.lstKeywords.SelectedIndex = -1
        fMain.lstPeople.SelectedIndex = -1
        fMain.lstPlaces.SelectedIndex = -1

        fMain.lstEvents.ClearSelected()
        fMain.lstKeywords.ClearSelected()
        fMain.lstPeople.ClearSelected()
        fMain.lstPlaces.ClearSelected()

    End Sub

    ''' <summary>
    ''' Needs a chosen action and a catalogue selection. Burn, Thumbnail, Print and Share each set
    ''' that tab's folder text to QUERY_FOLDER, tint it yellow, switch to the screen and hand it the
    ''' selected files. Copy asks for a target folder and copies through clsMedia.
    ''' </summary>
    Public Sub DoCatalogAction(ByVal iAction As Integer)

        Dim strFiles() As String
        Dim lngFiles As Integer
        Dim strDir As String

        If iAction = -1 Then
            MsgBox("You must first select an Action.", MsgBoxStyle.Information)
            fMain.cmbAction.Focus()
            Exit Sub
        End If

        If fMain.PreviewPanel2.SelectedThumbCount > 0 Then
            ' Perform the action
            Select Case iAction
                Case 0 ' Burn
                    fMain.txtBurnFolder.Text = QUERY_FOLDER
                    fMain.HandleToolbar(2)
                    fMain.txtBurnFolder.BackColor = Drawing.Color.LightYellow
                    lngFiles = fMain.PreviewPanel2.SelectedImages(strFiles)
                    ' DoBurn sees QUERY_FOLDER and asks for a folder name on the disc for these
                    ' files.
                    clsBurn.SetFiles(strFiles)
                Case 1 ' Thumbnail
                    fMain.txtThumbnailFolder.Text = QUERY_FOLDER
                    fMain.txtThumbnailFolder.BackColor = Drawing.Color.LightYellow
                    lngFiles = fMain.PreviewPanel2.SelectedImages(strFiles)
                    ' m_files is the list GetThumbCnt counts, and DoThumbnails prints from it,
                    ' while the folder text is QUERY_FOLDER.
                    clsThumbnail.m_files = strFiles
                    fMain.HandleToolbar(3)
                Case 2 ' Print
                    fMain.txtPrintFolder.Text = QUERY_FOLDER
                    fMain.HandleToolbar(5)
                    fMain.txtPrintFolder.BackColor = Drawing.Color.LightYellow
                    lngFiles = fMain.PreviewPanel2.SelectedImages(strFiles)
                    ' RefreshPrintPreview does not reload while the text is QUERY_FOLDER, so this
                    ' loaded selection stays in the panel.
                    fMain.PreviewPanel1.Init(strFiles, False, My.Settings.ShowExif, True)
                Case 3 ' Share
                    fMain.txtShareFolder.Text = QUERY_FOLDER
                    fMain.HandleToolbar(6)
                    fMain.txtShareFolder.BackColor = Drawing.Color.LightYellow
                    lngFiles = fMain.PreviewPanel2.SelectedImages(strFiles)
                    fMain.PreviewPanel3.Init(strFiles, False, My.Settings.ShowExif, True)
                Case 4 ' Copy
                    MsgBox("Please select a folder (or create a new folder) where you want the selected photos to be copied to.", MsgBoxStyle.Information)
                    strDir = BrowseFolder("")
                    If Len(strDir) Then
                        fMain.StatusStrip1.Items.Item("ProgressText").Text = "Copy..."
                        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
                        fMain.StatusStrip1.Items.Item("ProgressText").Visible = True
                        fMain.StatusStrip1.Items.Item("Progress").Visible = True
                        EnableForm(False, fMain.Panel5)
                        lngFiles = fMain.PreviewPanel2.SelectedImages(strFiles)
                        ' Replaces clsMedia's source set with the selection. The copy's result is
                        ' not checked, and progress arrives through CopyProgress.
                        clsMedia.SetSourceFilesArray(strFiles, 0)
                        clsMedia.CopyFolder(strDir)
                        fMain.StatusStrip1.Items.Item("Progress").Visible = False
                        fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
                        EnableForm(True, fMain.Panel5)
                    End If
            End Select
        Else
            ' Alert the user
            MsgBox("You must first select photos to perform the action on.", MsgBoxStyle.Information)
        End If

    End Sub

    ''' <summary>
    ''' Asks for a root folder, starting at the base photo folder. UpdateCatalog then runs with the
    ''' current mask on each immediate subfolder; images directly in the root are not passed, and
    ''' deeper folders are left to UpdateCatalog. Results are not checked.
    ''' </summary>
    Public Sub DoCatalogSynch()

        Dim strBase As String
        Dim strDir As String

        MsgBox("Please select the root folder that contains the folders and photos you want to scan in to the catalog. This process may take several minutes to complete.", MsgBoxStyle.Information)
        strBase = BrowseFolder(fMain.txtBaseFolder.Text)
        If Len(strBase) = 0 Then Exit Sub

        fMain.StatusStrip1.Items.Item("ProgressText").Text = "Catalog..."
        DirectCast(fMain.StatusStrip1.Items.Item("Progress"), ToolStripProgressBar).Value = 0
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = True
        fMain.StatusStrip1.Items.Item("Progress").Visible = True
        EnableForm(False, fMain.Panel5)

        Dim arrDirs() As String = System.IO.Directory.GetDirectories(strBase)
        For Each strDir In arrDirs
            clsMedia.UpdateCatalog(strDir, m_Mask)
        Next

        fMain.StatusStrip1.Items.Item("Progress").Visible = False
        fMain.StatusStrip1.Items.Item("ProgressText").Visible = False
        EnableForm(True, fMain.Panel5)

    End Sub

End Class
