''' <summary>
''' Runs a tabbed setup wizard that only lets the user move forward once each tab's inputs are
''' filled in. Progress is kept in stepsCompleted, which UpdateScreen recomputes from the connection
''' checkbox, the radio buttons, the two path text boxes and the burner combo box. Every input
''' handler calls UpdateScreen, which then enables Next, Previous and Finish for the current tab.
''' The Selecting handler refuses any tab whose index exceeds stepsCompleted, so tabs unlock in
''' order. Source browsing uses either a folder dialog with a CMedia image check or the WIA device
''' dialog, and Load fills the burner list from AxMCDBurner1.
''' </summary>
Public Class SetupWizard

    ''' <summary>
    ''' Highest tab index the user may reach, from 0 to 4; it is compared directly with tab indexes
    ''' in the Selecting handler and UpdateScreen.
    ''' </summary>
    Dim stepsCompleted As Integer
    ''' <summary>
    ''' Set only in Load when AxMCDBurner1 reports no devices, and exposed through NoBurnerDevices.
    ''' </summary>
    Dim noBurners As Boolean = False
    Private Sub ButtonPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrevious.Click
        TabControl1.SelectedIndex = TabControl1.SelectedIndex - 1
    End Sub
    Private Sub ButtonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext.Click
        ' Setting SelectedIndex raises Selecting, so a move past stepsCompleted is cancelled
        ' rather than taking effect.
        TabControl1.SelectedIndex = TabControl1.SelectedIndex + 1
    End Sub
    'Changes the tab page
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        UpdateScreen()
    End Sub
    'Prevents the user from skiping tabs
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' For example, with stepsCompleted = 2 tabs 0 to 2 can be selected and tab 3 is refused,
        ' whether the user clicks its header or presses Next.
        If e.TabPageIndex > stepsCompleted Then
            e.Cancel = True
        End If
    End Sub
    'Update the screen if a value changes
    Private Sub RadioConnection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioCamera.CheckedChanged, RadioMedia.CheckedChanged, RadioOther.CheckedChanged, RadioTWAIN.CheckedChanged
        UpdateScreen()
    End Sub
    Private Sub CheckBoxConnected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxConnected.CheckedChanged
        UpdateScreen()
    End Sub
    'Update the screen
    Private Sub UpdateScreen()
        'The default value prevents moving on by enforcinf the user to select something.
        If CheckBoxConnected.Checked And (RadioCamera.Checked Or RadioMedia.Checked Or RadioTWAIN.Checked Or RadioOther.Checked) Then
            ' The checks are nested, so a later step counts only when the earlier ones hold: 1
            ' without a confirmed connection, 2 with the checkbox and a radio, 3 with both paths
            ' as well, and 4 with a burner chosen as well.
            stepsCompleted = 2
            ' Len returns 0 for an empty text box, so both paths must hold at least one character.
            If Len(TextBoxBase.Text) > 0 And Len(TextBoxSource.Text) > 0 Then
                stepsCompleted = 3
                If ComboBoxBurners.SelectedIndex > -1 Then
                    stepsCompleted = 4
                End If
            End If
        Else : stepsCompleted = 1
        End If
        'Enable the Next or Previous button as nesassary
        Select Case TabControl1.SelectedIndex
            ' On tab N, Next is enabled when stepsCompleted > N, which matches the Selecting rule
            ' that tab N+1 needs stepsCompleted >= N+1.
            Case 0
                If stepsCompleted > 0 Then
                    ButtonNext.Enabled = True
                Else
                    ButtonNext.Enabled = False
                End If
                ButtonPrevious.Enabled = False

            Case 1
                If stepsCompleted > 1 Then
                    ButtonNext.Enabled = True
                Else
                    ButtonNext.Enabled = False
                End If
                ButtonPrevious.Enabled = True

            Case 2
                If stepsCompleted > 2 Then
                    ButtonNext.Enabled = True
                Else
                    ButtonNext.Enabled = False
                End If
                ButtonPrevious.Enabled = True
                ' The wording follows the chosen connection radio, and the Else branch falls back
                ' to the camera wording.
                If RadioCamera.Checked Then
                    LabelSource.Text = "Click the (...) button to select the folder on your camera where the photos are stored:"
                ElseIf RadioMedia.Checked Then
                    LabelSource.Text = "Click the (...) button to select the folder on your media where the photos are stored:"
                ElseIf RadioTWAIN.Checked Then
                    LabelSource.Text = "Click the (...) button to select the TWAIN (WIA) device where the photos are stored:"
                ElseIf RadioOther.Checked Then
                    LabelSource.Text = "Click the (...) button to select the folder where the photos are stored:"
                Else
                    LabelSource.Text = "Click the (...) button to select the folder on your camera where the photos are stored:"
                End If
            ' Tab 3 is the last page, so Next stays off there whatever the progress is.
            Case 3
                ButtonNext.Enabled = False
                ButtonPrevious.Enabled = True

            End Select
        ' Finish depends only on progress, not on the current tab, so it is enabled once all four
        ' steps hold.
        If stepsCompleted > 3 Then
            ButtonFinish.Enabled = True
        Else
            ButtonFinish.Enabled = False
        End If
    End Sub


    ' BrowseFolder()
    '   Description:    Displays a browse folder dialog to select a directory
    '   Parameters:
    '       - strStartFolder    Start folder to display in the dialog box
    '   Returns: The user selected folder or Null if nothing was selected.
    Private Function BrowseFolder(ByVal strStartFolder As String) As String
        ' Returns Nothing when the dialog is cancelled, and callers test the result with Len,
        ' which gives 0 for Nothing.
        Dim fbdMyFolderBrowser As FolderBrowserDialog
        Dim strReturn As String = Nothing

        fbdMyFolderBrowser = New FolderBrowserDialog()
        fbdMyFolderBrowser.Description = "Select Folder"
        fbdMyFolderBrowser.ShowNewFolderButton = True
        ' Len is used as a Boolean here, so any non-zero length presets the dialog's starting
        ' path.
        If Len(strStartFolder) Then
            fbdMyFolderBrowser.SelectedPath = strStartFolder
        End If
        If fbdMyFolderBrowser.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            strReturn = fbdMyFolderBrowser.SelectedPath
        End If

        Return strReturn
    End Function
  
    Private Sub ButtonBrowseBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrowseBase.Click
        Dim strStartFolder As String
        Dim strSelectedFolder As String

        ' An empty base path starts the dialog in the user's My Pictures folder, and a cancelled
        ' dialog leaves the text box unchanged.
        strStartFolder = TextBoxBase.Text
        If Len(strStartFolder) = 0 Then
            strStartFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        End If
        strSelectedFolder = BrowseFolder(strStartFolder)
        If Len(strSelectedFolder) Then
            TextBoxBase.Text = strSelectedFolder
        End If
        UpdateScreen()
    End Sub

    Private Sub ButtonBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrowseSource.Click
        Dim strStartFolder As String
        Dim strSelectedFolder As String = Nothing
        Dim objCmnDlg As Object
        Dim myMedia As CMedia
        Dim device As Object
        Dim myres As Integer
        If RadioTWAIN.Checked Then
            ' Errors are recorded in Err instead of being raised, and the Err.Number checks below
            ' depend on this.
            On Error Resume Next
            objCmnDlg = CreateObject("WIA.CommonDialog")
            If Err.Number <> 0 Then
                MsgBox("This feature only works with Windows XP (with the latest service pack installed). Please select a different method to connect to your computer.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                stepsCompleted = 0
                ' Unchecking the radios raises their CheckedChanged events, so UpdateScreen runs
                ' and recomputes stepsCompleted as 1 because no radio is checked.
                RadioCamera.Checked = False
                RadioMedia.Checked = False
                RadioTWAIN.Checked = False
                RadioOther.Checked = False
                TabControl1.SelectedIndex = 0
            End If
            device = objCmnDlg.ShowSelectDevice(, True, True)
            ' The outcome of the device dialog is chosen by Err.Number. &H80210064 leaves the
            ' source empty without a message, &H80210015 shows the no-device message, and 0 keeps
            ' the chosen device.
            Select Case Err.Number
                Case &H80210064
                    strSelectedFolder = Nothing
                Case &H80210015
                    MsgBox("There are no TWAIN compatible devices connected to your computer. Please connect the device and try agian.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                    strSelectedFolder = Nothing
                Case 0
                    ' The device name gets a leading asterisk, so the text box holds text such as
                    ' "*Scanner" instead of a folder path.
                    strSelectedFolder = "*" & device.Properties("Name").Value
            End Select
            If Len(strSelectedFolder) Then
                TextBoxSource.Text = strSelectedFolder
            End If
        Else
            strStartFolder = TextBoxSource.Text
            If Len(strStartFolder) = 0 Then
                ' An empty source path starts the dialog on the Desktop.
                strStartFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            End If
            strSelectedFolder = BrowseFolder(strStartFolder)
            If Len(strSelectedFolder) Then
                TextBoxSource.Text = strSelectedFolder
                myMedia = New CMedia
                ' The folder is checked against the listed image patterns, and a result of 0 only
                ' shows a warning; the path stays in the text box.
                myres = myMedia.SetSourceFolder(strSelectedFolder, "*.jpg; *.jpeg; *.tif; *.tiff; *.bmp; *.gif; *.png", 0)
                If myres = 0 Then
                    MsgBox("Warning: The folder that you selected does not contain any photos. Please verify that this is the folder on your camera or removable media that contains the photos.", vbInformation + vbOKOnly)
                End If
                myMedia = Nothing
            End If
        End If
        UpdateScreen()
    End Sub

    Private Sub SetupWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As Integer
        ' Starting at 1 makes only tabs 0 and 1 reachable until UpdateScreen raises the value.
        stepsCompleted = 1
        ComboBoxBurners.Items.Clear()


        ' When there are no devices, a placeholder item is added and selected, so the burner check
        ' in UpdateScreen still passes and Finish can be reached.
        If AxMCDBurner1.DeviceCount <= 0 Then
            ComboBoxBurners.Items.Add("<No burner devices detected>")
            LabelNoBurners.Visible = True
            ComboBoxBurners.SelectedIndex = 0
            noBurners = True
        Else
            For x = 0 To AxMCDBurner1.DeviceCount - 1
                ' DeviceName takes a Short index, hence the CShort conversion of the loop counter.
                ComboBoxBurners.Items.Add(AxMCDBurner1.DeviceName(CShort(x)))
            Next
        End If

    End Sub

    Private Sub ComboBoxBurners_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxBurners.SelectedIndexChanged
        ' Choosing a burner can raise stepsCompleted to 4, which enables Finish.
        UpdateScreen()
    End Sub

    Public ReadOnly Property NoBurnerDevices() As Boolean
        Get
            ' False until Load runs, and also false when at least one burner was found.
            Return noBurners
        End Get
    End Property

    Private Sub ButtonFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFinish.Click
        ' This handler only shows a confirmation message and does not close the form.
        MsgBox("You have sucessfully completed the configuration of PhotoShield, and are ready to start using PhotoShield.", vbInformation + vbOKOnly)
    End Sub

End Class
