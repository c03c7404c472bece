' Main form's event handlers, which mostly pass user actions on to clsMain and keep the form's
' labels, status bar and settings in step with them. The global gInitComplete flag is false while
' the constructor runs, and many handlers check it so that changes made during setup do not call
' into clsMain or raise prompts. The setup wizard copies its choices into My.Settings and then
' back into this form's controls. Three preview panels report clicks, progress and completion, and
' those are turned into the "Selected Count" text on the status strip. Tab stops are switched off
' across the whole form and then on again only for the panel passed in.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub picHelpDebugIcon_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelpDebugIcon.DoubleClick
        ' The prompt only raises the level for the current session, because
        ' My.Settings.LoggingLevel is left unchanged.
        If MsgBox("Do you want to enable the debug logging feature for this session?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            gLoggingLevel = LogType.lDebug
            ' Calls WriteLog with -1 and Nothing, just as the constructor does once logging has
            ' been turned on.
            WriteLog(-1, Nothing)
        End If
    End Sub

    Private Sub SetTabStops(ByRef p As System.Windows.Forms.Panel)

        ' Any failure while walking the controls is skipped, so a control that refuses the change
        ' does not stop the rest.
        On Error Resume Next

        ' Ensure all tab stops on main form are turned off
        Dim i As Integer
        For i = 0 To Me.Controls.Count - 1
            ' Every control on the form is turned off first, so after the second loop only the
            ' panel's controls can receive focus by Tab.
            RecursivelySetTabStops(Me.Controls(i), False)
        Next i

        ' Ensure all tab stops in panel are turned on
        For i = 0 To p.Controls.Count - 1
            RecursivelySetTabStops(p.Controls(i), True)
        Next i
    End Sub

    ''' <summary>
    ''' Walks the whole control tree under c depth-first and gives every control the same TabStop
    ''' value b.
    ''' </summary>
    Private Sub RecursivelySetTabStops(ByRef c As System.Windows.Forms.Control, ByVal b As Boolean)
        Dim iTot As Integer
        Dim i As Integer
        ' Call Recursively for containers in containers
        ' or to set the current control tab stop
        If c.TabStop <> b Then
            c.TabStop = b
        End If

        iTot = c.Controls.Count - 1
        For i = 0 To iTot
            If c.Controls(i).TabStop <> b Then
                c.Controls(i).TabStop = b
            End If
            ' The recursion reaches nested containers, for example a GroupBox inside a Panel
            ' inside the form.
            If c.Controls.Count > 0 Then RecursivelySetTabStops(c.Controls(i), b)
        Next i
    End Sub

    Private Sub chkShowExif_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowExif.CheckedChanged
        ' chkShowExif is also handled by ConfigSetting_Changed, so a change both saves the config
        ' and, when checked, shows the EXIF data.
        If chkShowExif.Checked And gInitComplete Then
            clsMain.ShowExif()
        End If
    End Sub

    Private Sub btnAutoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoStart.Click
        clsMain.DoAutoStart()
    End Sub

    Private Sub btnSetupWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetupWizard.Click
        ShowWizard()
    End Sub

    Private Sub ShowWizard()
        Dim dlg As SetupWizard

        dlg = New SetupWizard

        ' Settings are copied only when the wizard returns OK, and a Cancel leaves them untouched.
        If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ' Copy new properties back into the settings.....
            ' The source is a folder, or "*" and the name of the TWAIN (WIA) device.
            If dlg.RadioTWAIN.Checked Then
                optTWAIN.Checked = True
            Else
                optRemovable.Checked = True
            End If
            My.Settings.DownloadFolder = dlg.TextBoxSource.Text

            My.Settings.BasePhotoFolder = dlg.TextBoxBase.Text
            ' Stores the burner's list position, not its name, and -1 means that no burner was
            ' chosen.
            My.Settings.Burner = dlg.ComboBoxBurners.SelectedIndex

            ' ... and into this form's textbox properties...
            txtDownloadFolder.Text = My.Settings.DownloadFolder
            txtBaseFolder.Text = My.Settings.BasePhotoFolder

            If Not dlg.NoBurnerDevices Then
                UpdateActualDownloadFolder()
                PopulateBurners()
                ' Applies the saved index only after the burner list has been refilled, and only
                ' when that list has items.
                If cmbBurnerDevice.Items.Count > 0 Then cmbBurnerDevice.SelectedIndex = My.Settings.Burner
            End If

            ' hide button if settings are OK
            If Len(My.Settings.DownloadFolder) = 0 Or Len(My.Settings.BasePhotoFolder) = 0 Or My.Settings.Burner = -1 Then
                btnSetupWizard.Visible = True
            Else
                btnSetupWizard.Visible = False
            End If
        End If
        ' The dialog is disposed on both OK and Cancel paths.
        dlg.Dispose()

    End Sub


    ' Only accessed through CMain interface
    Public ReadOnly Property SubFolders() As String()
        Get
            ' Returns the arrFolders array itself rather than a copy of it.
            SubFolders = arrFolders
        End Get
    End Property

    Private Sub chkCleanup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCleanup.CheckedChanged
        If gInitComplete And chkCleanup.Checked Then
            ' The prompt appears only when the box becomes checked after startup. Answering No
            ' clears it again, which raises the event once more, but that second call does nothing
            ' because the box is now unchecked.
            If MsgBox("Selecting this option will delete all of your master digital images from the camera media, and you will not be able to recover them. Are you sure you want to continue?", vbYesNo Or vbQuestion) = vbNo Then
                chkCleanup.Checked = False
            End If
        End If
    End Sub

    Private Sub cmbPrintSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPrintSize.SelectedIndexChanged
        ' Gives clsMain the current selection count from the first preview panel so that it can
        ' recount the print pages.
        If gInitComplete Then clsMain.UpdatePrintPageCnt(PreviewPanel1.SelectedThumbCount)
    End Sub

    ''' <summary>
    ''' All three radio buttons share this handler, and it picks the panel by the sender's Name.
    ''' </summary>
    Private Sub optShare_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSlideShow.CheckedChanged, optWeb.CheckedChanged, optEmail.CheckedChanged
        Dim opt As RadioButton = CType(sender, RadioButton)
        Select Case opt.Name
            Case "optEmail"
                ' The event fires for the button being cleared as well as for the one being set,
                ' so the Checked test lets only the newly chosen option bring its panel forward.
                If optEmail.Checked Then PanelShareEmail.BringToFront()
            Case "optWeb"
                If optWeb.Checked Then PanelShareWeb.BringToFront()
            Case "optSlideShow"
                If optSlideShow.Checked Then PanelShareSlideShow.BringToFront()

        End Select

    End Sub

    Private Sub btnSlideShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSlideShow.Click
        clsMain.DoSlideShow()
    End Sub

    ''' <summary>
    ''' Builds the preview of the next download folder from the base folder, the chosen naming
    ''' option and the optional suffix.
    ''' </summary>
    Private Sub UpdateActualDownloadFolder()
        'Update Next Download Folder label
        Dim sName As String

        sName = txtBaseFolder.Text
        ' A trailing backslash is removed and then one is added back, so the result has exactly
        ' one separator whether or not the user typed one.
        If sName.EndsWith("\") Then sName = sName.Remove(Len(sName) - 1, 1)
        sName = sName & "\"
        If optBaseOther.Checked Then
            If Len(txtBaseOther.Text) <> 0 Then
                ' With "Other" selected and its box empty, the path ends at the separator. For
                ' example, a base of "C:\Pics\" with "Trip" and the suffix "_x" gives
                ' "C:\Pics\Trip_x".
                sName = sName & txtBaseOther.Text
            End If
        ElseIf optBaseLatest.Checked Then
            ' Shows the literal pattern text rather than a real date.
            sName = sName & "yyyy-mm-dd"
        Else
            ' Any other option uses today's date in year-month-day order.
            sName = sName & Format(Now, "yyyy-MM-dd")
        End If
        If chkAppendDesc.Checked Then sName = sName & txtBaseAppend.Text
        txtActualDownloadFolder.Text = sName

    End Sub

    Private Sub optBaseFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optBaseOther.CheckedChanged, optBaseToday.CheckedChanged, optBaseLatest.CheckedChanged
        UpdateActualDownloadFolder()
    End Sub

    Private Sub txtBaseOther_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBaseOther.TextChanged
        UpdateActualDownloadFolder()
    End Sub

    Private Sub txtBaseAppend_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBaseAppend.TextChanged
        UpdateActualDownloadFolder()
    End Sub


    ''' <summary>
    ''' Holds the thumbnail index that is given through ThumbIndex.
    ''' </summary>
    Private iCurrentPreview As Integer = 0

    Public WriteOnly Property ThumbIndex() As Integer
        Set(ByVal Value As Integer)
            iCurrentPreview = Value
        End Set
    End Property

    ' connect select and deselect all buttons
    Private Sub btnSelectAllPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAllPrint.Click
        clsMain.SelectThumbs(True)
    End Sub

    Private Sub btnSelectNonePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectNonePrint.Click
        clsMain.SelectThumbs(False)
    End Sub

    Private Sub btnSelectAllShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAllShare.Click
        clsMain.SelectThumbs(True)
    End Sub

    Private Sub btnSelectNoneShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectNoneShare.Click
        clsMain.SelectThumbs(False)
    End Sub


    Private Sub PreviewPanel1_Clicked(ByVal cnt As Integer) Handles PreviewPanel1.Clicked
        ' Produces text such as "Selected Count: 3 of 12" and then updates the print page count
        ' with the same number.
        StatusStrip1.Items("SelectedCount").Text = "Selected Count: " & cnt.ToString & " of " & Me.PreviewPanel1.ThumbCount.ToString
        clsMain.UpdatePrintPageCnt(cnt)
    End Sub

    Private Sub PreviewPanel1_Done() Handles PreviewPanel1.Done
        ' Hides the progress item once the panel reports that it has finished.
        StatusStrip1.Items("Progress").Visible = False
        StatusStrip1.Items("SelectedCount").Text = "Selected Count: " & Me.PreviewPanel1.SelectedThumbCount.ToString & " of " & Me.PreviewPanel1.ThumbCount.ToString
    End Sub

    Private Sub PreviewPanel1_Progress(ByVal i As Integer) Handles PreviewPanel1.Progress
        clsMain.PrintProgress(i)
    End Sub


    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        clsMain.DoCatalogFind()
    End Sub


    Private Sub frmMain_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        Invalidate()
    End Sub

    Private Sub PreviewPanel2_Clicked(ByVal cnt As Integer) Handles PreviewPanel2.Clicked
        StatusStrip1.Items("SelectedCount").Text = "Selected Count: " & cnt.ToString & " of " & Me.PreviewPanel2.ThumbCount.ToString
    End Sub

    Private Sub PreviewPanel2_Done() Handles PreviewPanel2.Done
        StatusStrip1.Items("SelectedCount").Text = "Selected Count: " & Me.PreviewPanel2.SelectedThumbCount.ToString & " of " & Me.PreviewPanel2.ThumbCount.ToString
    End Sub

    Private Sub btnSelectAllCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAllCat.Click
        clsMain.SelectThumbs(True)
    End Sub

    Private Sub btnSelectNoneCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectNoneCat.Click
        clsMain.SelectThumbs(False)
    End Sub

    Private Sub chkAdvanced_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdvanced.CheckedChanged
        PanelAdvanced1.Visible = chkAdvanced.Checked
        PanelAdvanced2.Visible = chkAdvanced.Checked
        PanelAdvanced3.Visible = chkAdvanced.Checked
    End Sub


    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
        ' Passes the clicked item's position rather than the item itself, so reordering the
        ' toolbar items changes which action HandleToolbar runs.
        HandleToolbar(ToolStrip1.Items.IndexOf(e.ClickedItem))
    End Sub


    Private Sub cmbSelectPrinterThumb_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSelectPrinterThumb.SelectedIndexChanged
        ' The name is saved only when the combo text exactly matches an installed printer, and
        ' otherwise the previous setting stays.
        For Each p As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            If cmbSelectPrinterThumb.Text = p Then
                My.Settings.PrinterNameThumbs = p
                Exit For
            End If
        Next p

    End Sub

    Private Sub cmbSelectPrinter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSelectPrinter.SelectedIndexChanged
        For Each p As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            If cmbSelectPrinter.Text = p Then
                My.Settings.PrinterNamePrints = p
                Exit For
            End If
        Next p
    End Sub

    Private Sub PreviewPanel3_Clicked(ByVal cnt As Integer) Handles PreviewPanel3.Clicked
        ' Reads the panel's own selected count and does not use cnt.
        StatusStrip1.Items("SelectedCount").Text = "Selected Count: " & Me.PreviewPanel3.SelectedThumbCount.ToString & " of " & Me.PreviewPanel3.ThumbCount.ToString
    End Sub

    Private Sub PreviewPanel3_Done() Handles PreviewPanel3.Done
        StatusStrip1.Items("Progress").Visible = False
        StatusStrip1.Items("SelectedCount").Text = "Selected Count: " & Me.PreviewPanel3.SelectedThumbCount.ToString & " of " & Me.PreviewPanel3.ThumbCount.ToString
    End Sub

    Private Sub PreviewPanel3_Progress(ByVal i As Integer) Handles PreviewPanel3.Progress
        clsMain.PrintProgress(i)
    End Sub

    Private Sub btnCatalogAssign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCatalogAssign.Click
        clsMain.CatalogAssign()
    End Sub

    Private Sub btnCatalogRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCatalogRemove.Click
        clsMain.CatalogRemove()
    End Sub

    Private Sub btnCatalogClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCatalogClear.Click
        clsMain.CatalogClear()
        txtCatalogDescription.Text = ""
    End Sub


    Private Sub dgvManageLists_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvEvents.DataError, dgvPeople.DataError, dgvKeywords.DataError, dgvPlaces.DataError
        ' Handling this event stops the grid from showing its default error dialog and shows the
        ' exception's message instead.
        MsgBox(e.Exception.Message, MsgBoxStyle.Exclamation)
    End Sub

    ''' <summary>
    ''' A cell edited in one of the four list grids ends the edit of its row, so that the row is
    ''' written to the catalogue. A row the list refuses shows why, as the grids' errors do.
    ''' </summary>
    Private Sub dgvManageLists_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEvents.CellEndEdit, dgvPeople.CellEndEdit, dgvKeywords.CellEndEdit, dgvPlaces.CellEndEdit
        Try
            ' Relies on each grid's DataSource being a BindingSource, and any other source makes
            ' the cast throw, which is then reported by the Catch below.
            CType(CType(sender, DataGridView).DataSource, BindingSource).EndEdit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cmbAction_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAction.SelectedIndexChanged
        ' The button's caption follows the chosen action.
        btnAction.Text = cmbAction.Text
    End Sub

    Private Sub btnAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAction.Click
        ' Passes the combo's index, so the order of the items in cmbAction decides which action
        ' runs.
        clsMain.DoCatalogAction(cmbAction.SelectedIndex)
    End Sub

    Private Sub btnCatalogSynch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCatalogSynch.Click
        clsMain.DoCatalogSynch()
    End Sub

    Private Sub btnPrinterSetupThumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim RegKey As Microsoft.Win32.RegistryKey
        Dim polDevMode As CPrinterInfo

        ' Opens the application's key under LocalMachine, creating it if it is absent.
        RegKey = My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\AlriRex\PhotoShield")
        polDevMode = New CPrinterInfo(IntPtr.Zero)
        ' Loads the saved printer settings bytes, or Nothing when no value has been stored yet.
        polDevMode.DevMode = CType(RegKey.GetValue("PrinterDevModeThumb", Nothing), Byte())

        ' The settings are saved to the registry and to gDevModeThumb only when the user confirms
        ' the printer properties dialog.
        If polDevMode.PromptDocumentProperties(Me.Handle, cmbSelectPrinterThumb.Text) Then
            RegKey.SetValue("PrinterDevModeThumb", polDevMode.DevMode, Microsoft.Win32.RegistryValueKind.Binary)
            gDevModeThumb = polDevMode.DevMode
        End If
        ' The key is closed whether or not the dialog was confirmed.
        RegKey.Close()

    End Sub

    Private Sub ConfigSetting_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNotify.CheckedChanged, chkShowExif.CheckedChanged, chkShowPrintDialog.CheckedChanged, cmbImageMask.SelectedIndexChanged, cmbThumbnailSize.SelectedIndexChanged, chkAutoThumbnail.CheckedChanged, chkAutoPrint.CheckedChanged, chkAutoDownload.CheckedChanged, chkAutoBurn.CheckedChanged
        ' Passes False to UpdateConfig for each of the listed option controls, but only once
        ' startup has finished.
        If gInitComplete Then clsMain.UpdateConfig(False)
    End Sub

    Public Sub New()
        MyBase.New()
        ' The level starts at lNone and is raised only from the saved setting, and any saved value
        ' above lDebug is capped at lDebug.
        gLoggingLevel = LogType.lNone
        If My.Settings.LoggingLevel > LogType.lNone Then
            gLoggingLevel = My.Settings.LoggingLevel
            If gLoggingLevel > LogType.lDebug Then gLoggingLevel = LogType.lDebug
        End If
        If gLoggingLevel > LogType.lNone Then WriteLog(-1, Nothing)

        ' Stays false until InitializeComponent has set the controls' initial values, so their
        ' change events do not reach clsMain.
        gInitComplete = False
        WriteLog(LogType.lDebug, "modMain.Main")
        ' Trims any trailing separator from the base directory and then adds one, so APP_PATH
        ' always ends in exactly one separator.
        APP_PATH = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar

        WriteLog(LogType.lInfo, "modMain.Main - Before frmMain")
        RasterKrnDlg = New LTRASTERDLGKRNLib_D.LEADRasterDlgKrn_DClass
        ' The raster dialog object is created and initialised before the form's controls are
        ' built.
        RasterKrnDlg.InitDlg(1)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
End Class
