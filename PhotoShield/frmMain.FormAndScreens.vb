' Drives the main window of a photo tool: restoring and saving its layout, switching between nine
' screens from the toolbar, and passing button clicks to the clsMain object, which does the
' download, burn, thumbnail, print, share and licensing work. Load restores the saved window
' state, creates and initializes clsMain, shows the first screen and may offer the setup wizard.
' HandleToolbar records the current screen index, and both the F1 help lookup and the status bar
' depend on that index. Closing writes the config through clsMain first, and then stores the
' window and splitter settings.
#Region "Options"
Option Explicit On
#End Region


#Region "Imports Statements"
Imports System.IO
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Member Variables"

#End Region


#Region "Form Methods"

    ''' <summary>
    ''' FormClosed runs after FormClosing, so clsMain has already written its config by the time
    ''' these settings are stored.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Free the Rasterdlg Object
        RasterKrnDlg.FreeDlg()

        'Save state of form
        My.Settings.MainState = CInt(Me.WindowState)
        ' Size and location are kept only for a normal window, so a maximized or minimized window
        ' does not overwrite the last normal bounds. The state itself is still saved as an integer
        ' and cast back on load.
        If Me.WindowState = FormWindowState.Normal Then
            My.Settings.MainSize = Me.Size
            My.Settings.MainLocation = Me.Location
        End If

        'Save Splitter distance for catalog
        My.Settings.CatalogSplitter = SplitContainer1.SplitterDistance
    End Sub

    ''' <summary>
    ''' Passes True to UpdateConfig while the form and its controls still exist, before FormClosed
    ''' runs.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        clsMain.UpdateConfig(True) 'Write out any changes to the config
    End Sub

    Private Sub frmMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        'This is the Me level option that traps user key input
        'The following line traps the Function Keys and activates help
        If e.KeyCode = Keys.F1 Then

            'Get the context information so the help file will open to the appropriate screen
            Dim strHelpFileName As String
            ' The indexes match the screen numbers set by HandleToolbar. For example, after
            ' HandleToolbar(4), pressing F1 opens the catalog topic. Any index outside 0 to 8
            ' falls back to the intro page.
            Select Case m_lngCurrentScreen
                Case 0
                    strHelpFileName = "Ref_Start.htm"
                Case 1
                    strHelpFileName = "Ref_Download.htm"
                Case 2
                    strHelpFileName = "Ref_Burn.htm"
                Case 3
                    strHelpFileName = "Ref_Thumbnail.htm"
                Case 4
                    strHelpFileName = "Ref_Catalog.htm"
                Case 5
                    strHelpFileName = "Ref_PrintEdit.htm"
                Case 6
                    strHelpFileName = "Ref_Share.htm"
                Case 7
                    strHelpFileName = "Ref_Config.htm"
                Case 8
                    strHelpFileName = "Ref_Help.htm"
                Case Else
                    strHelpFileName = "Intro.htm"
            End Select
            'Then acutally display the appropriate help topic
            Help.ShowHelp(Me, "PhotoShield.chm", HelpNavigator.Topic, strHelpFileName)
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Restore state of form
        Me.WindowState = CType(My.Settings.MainState, FormWindowState)
        ' Size is restored even when no location has been saved.
        Me.Size = My.Settings.MainSize
        ' -1 in either coordinate means no location has been saved, so the default position is
        ' kept. A saved one is not centered over when the form is shown.
        If Not (My.Settings.MainLocation.X = -1) And Not (My.Settings.MainLocation.Y = -1) Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = My.Settings.MainLocation
        End If
        ' The splitter distance saved on close is restored here, before clsMain is created.
        SplitContainer1.SplitterDistance = My.Settings.CatalogSplitter

        ' clsMain must exist before HandleToolbar is called, because screens 4 to 6 call its
        ' refresh methods.
        clsMain = New CMain
        ' A failed Init ends the program. The expiry message is shown only when strSerialNumber
        ' holds the expired marker. Return stops the rest of Load from running while the exit is
        ' pending.
        If (Not clsMain.Init(Me)) Then
            If (strSerialNumber = "[Expired]") Then
                MsgBox("The trial period has been exceeded.", MsgBoxStyle.Critical)
            End If
            Application.Exit()
            Return
        End If

        ' Setting -1 first means the first HandleToolbar call has no previous button to uncheck.
        intLastButton = -1
        HandleToolbar(0)

        'Set up some initial UI controls
        AxMCDBurner2.AuthorizationName = "Jane Sample"
        AxMCDBurner2.AuthorizationKey = "YOUR_AUTHORIZATION_KEY"

        ' Selects e-mail as the default share option each time the form loads.
        optEmail.Checked = True

        'Update the UI
        If Len(My.Settings.DownloadFolder) = 0 Or Len(My.Settings.BasePhotoFolder) = 0 Or (My.Settings.Burner = -1) Then
            ' The wizard button appears if either folder setting is empty or no burner has been
            ' chosen (Burner = -1).
            btnSetupWizard.Visible = True
        End If

        gInitComplete = True 'Let everyone know we are ready

        ' The DoEvents calls let pending window messages run before and after the splash screen is
        ' hidden, so the main form is painted when Show is called.
        Application.DoEvents()
        DirectCast(My.Application.SplashScreen, SplashScreen).HideSplash()
        Application.DoEvents()
        Me.Show()

        'See if we should show the help wizard
        If My.Settings.ShowWizard >= 0 Then
            ' The counter counts startups while it is 0 or more. Traced from 0, it becomes 1, then
            ' 2, then 3 and is reset to -1 on the third start. The prompt is still shown on that
            ' third start, but never after it.
            My.Settings.ShowWizard = My.Settings.ShowWizard + 1

            If My.Settings.ShowWizard >= 3 Then
                My.Settings.ShowWizard = -1
            End If

            If MsgBox("Would you like to run the Setup Wizard before starting PhotoShield? The Setup Wizard will help you quickly configure the basic features of PhotoShield.", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Answering Yes switches the prompt off for good before the wizard opens.
                My.Settings.ShowWizard = -1
                ShowWizard()
            End If
        End If

    End Sub

#End Region

#Region "Form Display Routines"

    ''' <summary>
    ''' Index is the toolbar button position. It picks the panel, the window caption and the help
    ''' topic. The items at index and intLastButton must be ToolStripButtons, or the DirectCast
    ''' calls throw.
    ''' </summary>
    Sub HandleToolbar(ByVal index As Integer)
        Dim ctlPanel As Panel

        ' The caption uses the text of the chosen toolbar item, so the caption changes whenever
        ' the button text changes.
        Me.Text = "PhotoShield - " & ToolStrip1.Items(index).Text

        'Store the current screen number
        m_lngCurrentScreen = index

        'Unselect the last selected button in the toolbar
        If intLastButton >= 0 And index <> intLastButton Then
            ' Only the previously checked button is cleared. Pressing the current button again
            ' leaves it checked.
            DirectCast(ToolStrip1.Items(intLastButton), ToolStripButton).Checked = False
        End If

        'Select the current button in the toolbar
        If DirectCast(ToolStrip1.Items(index), ToolStripButton).Checked = False Then
            DirectCast(ToolStrip1.Items(index), ToolStripButton).Checked = True
        End If

        'Display the appropriate form and help for the button you chose
        Select Case index
            Case 0
                ctlPanel = Panel1
            Case 1
                ctlPanel = Panel2
            Case 2
                ctlPanel = Panel3

                'Load info only if we need to
                PopulateBurners()
            Case 3
                ctlPanel = Panel4

                'Load info only if we need to
                UpdateThumbCount()
            Case 4
                ctlPanel = Panel5

                'Load info only if we need to
                clsMain.RefreshCatalogPreview()
            Case 5
                ctlPanel = Panel6

                'Load info only if we need to
                clsMain.RefreshPrintPreview()
            Case 6
                ctlPanel = Panel7

                'Load info only if we need to
                clsMain.RefreshSharePreview()
            Case 7
                ctlPanel = Panel8
            Case 8
                ctlPanel = Panel9
            Case Else
                ctlPanel = Panel1
        End Select

        'Show the new panel
        If index >= 4 And index <= 6 Then
            StatusStrip1.Items("SelectedCount").Visible = True
        Else
            StatusStrip1.Items("SelectedCount").Visible = False
        End If

        ' All panels stay in the form. Showing a screen brings its panel to the top of the
        ' z-order, and layout is suspended around that so the form lays out once.
        ctlPanel.SuspendLayout()
        Me.SuspendLayout()
        ctlPanel.BringToFront()
        ctlPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

        ' Tab stops are set up again for whichever panel is now in front.
        SetTabStops(ctlPanel)

        intLastButton = index
    End Sub

    ''' <summary>
    ''' clsMain.PopulateBurners fills cmbBurnerDevice. Setting SelectedIndex afterwards raises
    ''' cmbBurnerDevice_SelectedIndexChanged, which calls clsMain.SelectBurner with the saved
    ''' burner. A saved value of -1 leaves nothing selected.
    ''' </summary>
    Sub PopulateBurners()
        If Not bBurnersPopulated Then
            clsMain.PopulateBurners()
            If cmbBurnerDevice.Items.Count > 0 Then
                cmbBurnerDevice.SelectedIndex = My.Settings.Burner
            End If
            bBurnersPopulated = True
        End If
    End Sub

    ''' <summary>
    ''' The license dialog is modal. Its key is checked only when the user confirms with OK. The
    ''' evaluation controls are hidden on success and shown again on failure.
    ''' </summary>
    Private Sub btnUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpgrade.Click
        Dim newLicense As Upgrade = New Upgrade()
        If (newLicense.ShowDialog(Me) = Windows.Forms.DialogResult.OK) Then
            If (clsMain.UpdateLicense(newLicense.LicenseKey)) Then
                MsgBox("Thank you for purchasing the full version of PhotoShield! The software has been upgraded to the full version. Please contact PribeRo Software at support@DorteTix.example if you have any questions.", MsgBoxStyle.Information)
                WriteLog(3, "frmWizard.Command6_Click - Successful")

                btnUpgrade.Visible = False
                lblEvalNotice.Visible = False
                lblEval.Visible = False
            Else
                WriteLog(3, "frmWizard.Command6_Click - Unsuccessful")

                btnUpgrade.Visible = True
                lblEvalNotice.Visible = True
                lblEval.Visible = True
                MsgBox("Sorry, but the License Key you entered was invalid. Please contact PribeRo Software at support@DorteTix.example if you have any questions.", MsgBoxStyle.Exclamation)

            End If
            ' The serial number label is refreshed after any confirmed attempt, whether or not it
            ' succeeded.
            lblHelpSerialNumber.Text = strSerialNumber
        End If
        ' The dialog is closed whether it returned OK or not.
        newLicense.Close()
    End Sub
#End Region

#Region "Burn Screen"

    Private Sub btnBrowseBurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseBurn.Click
        Dim sfolder As String
        sfolder = clsMain.BrowseFolder(txtBurnFolder.Text)
        ' An empty result from BrowseFolder leaves the text box and its color as they were. A
        ' non-empty choice replaces the text and resets the background to the system control
        ' color.
        If Len(sfolder) <> 0 Then
            txtBurnFolder.BackColor = SystemColors.Control
            txtBurnFolder.Text = sfolder
        End If
    End Sub

    Private Sub btnMediaInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMediaInfo.Click
        txtMediaInfo.Text = clsMain.GetMediaInfo()
    End Sub

    Private Sub btnFinalizeMedia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalizeMedia.Click
        clsMain.FinalizeMedia()
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to -1 inside this handler raises it again. The bInsideBurner flag
    ''' makes that nested call do nothing, so SelectBurner is not called with -1.
    ''' </summary>
    Private Sub cmbBurnerDevice_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBurnerDevice.SelectedIndexChanged
        If Not bInsideBurner Then
            bInsideBurner = True
            If Not clsMain.SelectBurner(cmbBurnerDevice.SelectedIndex) Then
                cmbBurnerDevice.SelectedIndex = -1
            End If
            bInsideBurner = False
        End If
    End Sub

    Private Sub btnBurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBurn.Click
        clsMain.DoBurn()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim l_sngKB As Single
        Dim l_sngKBsofar As Single

        ' While gAutoStart is set, the status bar progress is not updated.
        If Not gAutoStart Then
            'Calculate the count & percentage complete
            l_sngKB = AxMCDBurner2.ImageSize * 0.001953125
            l_sngKBsofar = AxMCDBurner2.BlocksWritten * 0.001953125
            StatusStrip1.Items("ProgressText").Text = "Burning... " & Format(l_sngKBsofar, "#,##0.0") & "/" & Format(l_sngKB, "#,##0.0") & " MB"
            DirectCast(StatusStrip1.Items("Progress"), ToolStripProgressBar).Value = CInt(l_sngKBsofar * 100 / l_sngKB)
        End If

    End Sub

    Private Sub AxMCDBurner2_OnWriteDone(ByVal sender As System.Object, ByVal e As AxMCDBURNERCONLib._DMCDBurnerEvents_OnWriteDoneEvent) Handles AxMCDBurner2.OnWriteDone
        ' The timer is stopped before anything else, so no more progress ticks arrive after the
        ' write has finished.
        Timer1.Enabled = False

        ' The medium is unlocked before it is ejected.
        AxMCDBurner2.UnlockMedium()
        AxMCDBurner2.EjectMedium()

        'Update UI
        StatusStrip1.Items("ProgressText").Text = "Burn complete!"
        ' In auto-start mode the status items stay visible and the burn panel is not re-enabled.
        ' The "Burn complete!" text is still set.
        If Not gAutoStart Then
            StatusStrip1.Items("Progress").Visible = False
            StatusStrip1.Items("ProgressText").Visible = False
            clsMain.EnableForm(True, Panel3) 'Re-enable the form
        End If

        ' The completion message depends only on the Notify setting, not on gAutoStart.
        If My.Settings.Notify Then
            MsgBox("The Burn completed successfully.", MsgBoxStyle.Information)
        End If

    End Sub

#End Region

#Region "Download Screen"

    Private Sub btnBrowseDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDownload.Click
        Dim sfolder As String
        sfolder = ""

        ' The removable option browses for a folder, starting from the Desktop when no folder has
        ' been entered. Any other option selects a device through the WIA common dialog, which is
        ' created by late binding.
        If optRemovable.Checked Then
            Dim oldfolder As String
            oldfolder = txtDownloadFolder.Text
            If Len(oldfolder) = 0 Then oldfolder = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
            sfolder = clsMain.BrowseFolder(oldfolder)
        Else
            Dim objCmnDlg
            Dim objDev

            ' On Error Resume Next turns COM failures into Err.Number checks instead of
            ' exceptions.
            On Error Resume Next

            objCmnDlg = CreateObject("WIA.CommonDialog")
            ' If the WIA dialog object cannot be created, the user is switched to the removable
            ' option and the text is left unchanged.
            If Err.Number <> 0 Then
                MsgBox("This feature only works with Windows XP (with the latest service pack installed). Please use the 'Download From Removable Device' feature to download your photos.", MsgBoxStyle.Information)
                optRemovable.Checked = True
                optRemovable.Focus()
                Exit Sub
            End If

            ' The last two arguments are AlwaysSelectDevice and CancelError. With CancelError on,
            ' closing the dialog sets an error code instead of returning Nothing.
            objDev = objCmnDlg.ShowSelectDevice(, True, True)
            ' One code clears the result silently, and the other shows the no-device message. Any
            ' other non-zero code also leaves sfolder empty, so the text box is not changed.
            Select Case Err.Number
                Case &H80210064
                    sfolder = vbNullString
                Case &H80210015
                    MsgBox("There are no TWAIN compatible devices connected to your computer. Please connect the device and try agian.", MsgBoxStyle.Information)
                    sfolder = vbNullString
                Case 0
                    ' The device name is stored with a leading "*" in the same text box that holds
                    ' folder paths.
                    sfolder = "*" & objDev.Properties("Name").Value
            End Select
        End If

        If Len(sfolder) <> 0 Then
            txtDownloadFolder.Text = sfolder
        End If

    End Sub

    Private Sub btnBrowseBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseBase.Click
        Dim oldfolder As String
        Dim sfolder As String
        oldfolder = txtBaseFolder.Text
        ' Browsing starts in My Pictures when no base folder has been entered.
        If Len(oldfolder) = 0 Then oldfolder = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyPictures)
        sfolder = clsMain.BrowseFolder(oldfolder)
        If Len(sfolder) <> 0 Then
            txtBaseFolder.Text = sfolder
            ' UpdateActualDownloadFolder runs only after a non-empty choice, not on cancel.
            UpdateActualDownloadFolder()
        End If
    End Sub

    Private Sub optBaseOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBaseOther.CheckedChanged
        txtBaseOther.ReadOnly = Not optBaseOther.Checked
    End Sub

    Private Sub chkAppendDesc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAppendDesc.CheckedChanged
        txtBaseAppend.ReadOnly = Not chkAppendDesc.Checked
        ' The appended text is cleared whenever the box is checked or unchecked.
        txtBaseAppend.Text = ""
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        clsMain.DoDownload()
    End Sub

    Private Sub btnThumbFontLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThumbFontLabel.Click
        ' FontDialog1 is shared by the label, header and footer buttons. Reset removes what the
        ' previous use left behind before these settings are applied.
        FontDialog1.Reset()
        FontDialog1.MinSize = 6
        FontDialog1.MaxSize = 16
        FontDialog1.ShowColor = True
        FontDialog1.ShowEffects = True
        FontDialog1.FontMustExist = True
        ' The dialog opens with the saved label font, its size in points and its style flags taken
        ' from an integer.
        FontDialog1.Font = New System.Drawing.Font(My.Settings.LabelFontName, My.Settings.LabelFontSize, CType(My.Settings.LabelFontStyle, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point)
        FontDialog1.Color = My.Settings.LabelFontColor
        If FontDialog1.ShowDialog(Me) = DialogResult.OK Then
            My.Settings.LabelFontName = FontDialog1.Font.Name
            ' The size is saved as a whole number. CInt rounds to even, so 10.5 points becomes 10
            ' and 11.5 becomes 12.
            My.Settings.LabelFontSize = CInt(FontDialog1.Font.SizeInPoints)
            My.Settings.LabelFontStyle = CType(FontDialog1.Font.Style, Integer)
            My.Settings.LabelFontColor = FontDialog1.Color
        End If
    End Sub

    Private Sub btnThumbFontHeader_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThumbFontHeader.Click
        FontDialog1.Reset()
        FontDialog1.MinSize = 6
        FontDialog1.MaxSize = 16
        FontDialog1.ShowColor = True
        FontDialog1.ShowEffects = True
        FontDialog1.FontMustExist = True
        FontDialog1.Font = New System.Drawing.Font(My.Settings.HeaderFontName, My.Settings.HeaderFontSize, CType(My.Settings.HeaderFontStyle, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point)
        FontDialog1.Color = My.Settings.HeaderFontColor
        If FontDialog1.ShowDialog(Me) = DialogResult.OK Then
            My.Settings.HeaderFontName = FontDialog1.Font.Name
            My.Settings.HeaderFontSize = CInt(FontDialog1.Font.SizeInPoints)
            My.Settings.HeaderFontStyle = CType(FontDialog1.Font.Style, Integer)
            My.Settings.HeaderFontColor = FontDialog1.Color
        End If
    End Sub

    Private Sub btnThumbFontFooter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThumbFontFooter.Click
        FontDialog1.Reset()
        FontDialog1.MinSize = 6
        FontDialog1.MaxSize = 16
        FontDialog1.ShowColor = True
        FontDialog1.ShowEffects = True
        FontDialog1.FontMustExist = True
        FontDialog1.Font = New System.Drawing.Font(My.Settings.FooterFontName, My.Settings.FooterFontSize, CType(My.Settings.FooterFontStyle, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point)
        FontDialog1.Color = My.Settings.FooterFontColor
        If FontDialog1.ShowDialog(Me) = DialogResult.OK Then
            My.Settings.FooterFontName = FontDialog1.Font.Name
            My.Settings.FooterFontSize = CInt(FontDialog1.Font.SizeInPoints)
            My.Settings.FooterFontStyle = CType(FontDialog1.Font.Style, Integer)
            My.Settings.FooterFontColor = FontDialog1.Color
        End If
    End Sub

#End Region


#Region "Thumbnail Screen"

    ''' <summary>
    ''' clsMain.DoThumbnails runs the thumbnail work.
    ''' </summary>
    Private Sub btnThumbnail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThumbnail.Click
        clsMain.DoThumbnails()
    End Sub

    Private Sub btnBrowseThumbnail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseThumbnail.Click
        Dim sfolder As String
        sfolder = clsMain.BrowseFolder(txtThumbnailFolder.Text)
        If Len(sfolder) <> 0 Then
            txtThumbnailFolder.BackColor = SystemColors.Control
            txtThumbnailFolder.Text = sfolder
        End If
        ' The counts are recalculated even when the browse is cancelled.
        UpdateThumbCount()
    End Sub

#End Region

#Region "Catalog Screen"

#End Region

#Region "Print Screen"

    Private Sub btnBrowsePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowsePrint.Click
        Dim sfolder As String
        sfolder = clsMain.BrowseFolder(txtPrintFolder.Text)
        If Len(sfolder) <> 0 Then
            txtPrintFolder.BackColor = SystemColors.Control
            txtPrintFolder.Text = sfolder
        End If
        ' The print preview is refreshed even when the browse is cancelled. The share handler
        ' below does the same for its preview.
        clsMain.RefreshPrintPreview()
    End Sub


#End Region

#Region "Share Screen"

    Private Sub btnBrowseShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseShare.Click
        Dim sfolder As String
        sfolder = clsMain.BrowseFolder(txtShareFolder.Text)
        If Len(sfolder) <> 0 Then
            txtShareFolder.BackColor = SystemColors.Control
            txtShareFolder.Text = sfolder
        End If
        clsMain.RefreshSharePreview()
    End Sub

#End Region

#Region "Config Screen"

#End Region


#Region "Help Screen"

#End Region

#Region "Accessors"

    ''' <summary>
    ''' Returns the screen index last set by HandleToolbar, from 0 to 8.
    ''' </summary>
    Public ReadOnly Property CurrentScreen() As Integer
        Get
            Return m_lngCurrentScreen
        End Get
    End Property

    ''' <summary>
    ''' Nothing is recalculated until an alignment is selected. The picture count is the sum over
    ''' the chosen folder and, optionally, its immediate subfolders.
    ''' </summary>
    Private Sub UpdateThumbCount()
        Dim i, l_lngPageCount, l_PictureCount, l_lngThumbCnt As Integer

        l_PictureCount = 0

        l_lngPageCount = 0

        If cmbThumbAlign.SelectedIndex > -1 Then
            If chkSubFolders.Checked Then
                ' SearchForFolders lists only the first level of subfolders. It returns Nothing
                ' when there are none, and the loop is then skipped.
                arrFolders = SearchForFolders(txtThumbnailFolder.Text)
                If Not arrFolders Is Nothing Then
                    For i = 0 To UBound(arrFolders)
                        l_lngThumbCnt = clsMain.GetThumbCnt(arrFolders(i))
                        l_PictureCount = l_PictureCount + l_lngThumbCnt
                        ' Pages are counted per folder, so folders never share a page. For
                        ' example, 25 thumbnails at 4 across and 3 down give Int(24/12)+1 = 3
                        ' pages, and 24 give Int(23/12)+1 = 2. A zero or non-numeric grid size
                        ' adds no pages.
                        If l_lngThumbCnt > 0 And Val(cmbThumbAcross.Text) > 0 And Val(cmbThumbDown.Text) > 0 Then
                            l_lngPageCount = CInt(l_lngPageCount + Int(((l_lngThumbCnt - 1) / (Val(cmbThumbAcross.Text) * Val(cmbThumbDown.Text)))) + 1)
                        End If
                    Next
                End If
            End If

            ' The chosen folder itself is always counted, after its subfolders, using the same
            ' page rule.
            l_lngThumbCnt = clsMain.GetThumbCnt(txtThumbnailFolder.Text)
            l_PictureCount = l_PictureCount + l_lngThumbCnt

            If l_lngThumbCnt > 0 And Val(cmbThumbAcross.Text) > 0 And Val(cmbThumbDown.Text) > 0 Then
                l_lngPageCount = CInt(l_lngPageCount + Int(((l_lngThumbCnt - 1) / (Val(cmbThumbAcross.Text) * Val(cmbThumbDown.Text)))) + 1)
            End If

            lblPictureCount.Text = CStr(l_PictureCount)
            lblThmbPageCount.Text = CStr(l_lngPageCount)
        End If
    End Sub

    ''' <summary>
    ''' Builds full paths by joining the root and each subfolder name with a backslash. The array
    ''' grows by one for each folder. If enumeration throws, the folders collected so far are
    ''' returned, or Nothing if there were none.
    ''' </summary>
    Private Function SearchForFolders(ByVal sRoot As String) As String()
        Dim arrFolders() As String
        Dim objDir As DirectoryInfo
        Dim objFolder As DirectoryInfo
        Dim i As Integer

        objDir = New DirectoryInfo(sRoot)
        i = 0
        Try

            For Each objFolder In objDir.GetDirectories
                ReDim Preserve arrFolders(i)
                arrFolders(i) = sRoot & "\" & objFolder.Name
                i = i + 1
            Next
        Catch ex As Exception
            'Intentially do nothing
        End Try
        Return arrFolders
    End Function

    ''' <summary>
    ''' Selecting all the text on focus lets a new margin value replace the old one by typing. The
    ''' border box below does the same.
    ''' </summary>
    Private Sub txtMarginTop_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMarginTop.Enter
        txtMarginTop.SelectAll()
    End Sub

    Private Sub txtMarginBottom_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMarginBottom.Enter
        txtMarginBottom.SelectAll()
    End Sub

    Private Sub txtMarginLeft_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMarginLeft.Enter
        txtMarginLeft.SelectAll()
    End Sub

    Private Sub txtMarginRight_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMarginRight.Enter
        txtMarginRight.SelectAll()
    End Sub

    ''' <summary>
    ''' Changing the subfolder option or the grid size recalculates the picture and page counts.
    ''' </summary>
    Private Sub chkSubFolders_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSubFolders.CheckedChanged
        UpdateThumbCount()
    End Sub

    Private Sub cmbThumbAcrossAndDown_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbThumbDown.SelectedIndexChanged, cmbThumbAcross.SelectedIndexChanged
        UpdateThumbCount()
    End Sub

    ''' <summary>
    ''' Enabling the disk-number box fills in "1" when it is empty. Unchecking makes it read-only
    ''' but keeps its text.
    ''' </summary>
    Private Sub chkAppend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAppend.CheckedChanged
        txtAppendDiskNo.ReadOnly = Not chkAppend.Checked
        If chkAppend.Checked AndAlso txtAppendDiskNo.Text = vbNullString Then
            txtAppendDiskNo.Text = "1"
        End If
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        clsMain.DoEdit()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' DoPrint is called with False from this button.
        clsMain.DoPrint(False)
    End Sub

    Private Sub txtPrintBorder_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPrintBorder.Enter
        txtPrintBorder.SelectAll()
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        clsMain.DoEmail()
    End Sub

    Private Sub btnWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeb.Click
        clsMain.DoWeb()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Both help buttons open fixed topics in the same help file that F1 uses.
        Help.ShowHelp(Me, "PhotoShield.chm", HelpNavigator.Topic, "Intro.htm")
    End Sub

    Private Sub btnGettingStarted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGettingStarted.Click
        Help.ShowHelp(Me, "PhotoShield.chm", HelpNavigator.Topic, "GettingStarted.htm")
    End Sub

    Private Sub btnWWW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWWW.Click
        ' Process.Start passes the address to the shell, which opens it in the default browser.
        Process.Start("http://www.DorteTix.example")
    End Sub

#End Region


End Class
