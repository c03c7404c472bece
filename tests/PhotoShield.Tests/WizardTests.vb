Imports PhotoShield

''' <summary>The Setup Wizard.</summary>
Public Class WizardTests
    ''' <summary>
    ''' Drives the wizard across its tabs as a user would, answering each folder dialog from the
    ''' test thread, then checks that the main form and the saved settings carry the choices.
    ''' </summary>
    <Fact>
    Public Sub TheWizardStepsThroughItsTabsAndHandsTheChoicesOn()
        Dim source As String = Photos.Make("wizardsource", #9/9/2021#)
        Dim base As String = Photos.Folder("wizardbase")
        Dim w As SetupWizard = Open()
        w.Invoke(Sub()
                     w.ButtonNext.PerformClick()
                     w.CheckBoxConnected.Checked = True
                     w.RadioCamera.Checked = True
                     w.ButtonNext.PerformClick()
                     ' BeginInvoke queues the click, so Invoke returns before the browse dialog
                     ' blocks the UI thread and the test thread can answer it with ChooseFolder.
                     w.BeginInvoke(Sub() w.ButtonBrowseSource.PerformClick())
                 End Sub)
        App.ChooseFolder(source)
        Shown(Function(f) w.TextBoxSource.Text, source)
        w.Invoke(Sub() w.BeginInvoke(Sub() w.ButtonBrowseBase.PerformClick()))
        App.ChooseFolder(base)
        Shown(Function(f) w.TextBoxBase.Text, base)
        w.Invoke(Sub()
                     w.ButtonNext.PerformClick()
                     w.ComboBoxBurners.SelectedIndex = 0
                     w.BeginInvoke(Sub() w.ButtonFinish.PerformClick())
                 End Sub)
        Assert.StartsWith("You have sucessfully completed the configuration", App.Answer("OK"))
        ' In order: the download folder, the camera option, the base folder, whether the actual
        ' download folder lies inside the base, the burner index on the form and in settings, and
        ' whether the wizard button stays visible. That last value is expected to be False once
        ' the wizard finishes.
        Dim expected As String = source & " True " & base & " True 0 0 False"
        Assert.Equal(expected, Shown(Function(f) f.txtDownloadFolder.Text & " " & f.optRemovable.Checked & " " & f.txtBaseFolder.Text & " " &
                                                 f.txtActualDownloadFolder.Text.StartsWith(base & "\") & " " & f.cmbBurnerDevice.SelectedIndex & " " &
                                                 PhotoShield.My.MySettings.Default.Burner & " " & f.btnSetupWizard.Visible, expected))
        ' The saved settings must hold both folders as well as the form.
        Assert.Equal(source & " " & base, PhotoShield.My.MySettings.Default.DownloadFolder & " " & PhotoShield.My.MySettings.Default.BasePhotoFolder)
    End Sub

    <Fact>
    Public Sub EachTabOpensOnlyOnceTheStepsBeforeItAreDone()
        ' Each recorded state is the selected tab index plus which of Next and Finish are enabled.
        Dim w As SetupWizard = Open()
        Dim steps = CType(w.Invoke(Function()
                                       Dim seen As New List(Of String)
                                       Dim state = Sub() seen.Add(w.TabControl1.SelectedIndex & If(w.ButtonNext.Enabled, " next", "") & If(w.ButtonFinish.Enabled, " finish", ""))
                                       state()
                                       ' The jump to tab 2 is expected to be refused, so the
                                       ' following Next lands on tab 1 and records "1" with Next
                                       ' disabled until a connection is ticked.
                                       w.TabControl1.SelectedIndex = 2 ' a click on a later tab
                                       w.ButtonNext.PerformClick()
                                       state()
                                       w.CheckBoxConnected.Checked = True ' the first connection type is chosen already
                                       state()
                                       w.ButtonNext.PerformClick()
                                       state()
                                       w.TextBoxSource.Text = "x"
                                       w.TextBoxBase.Text = "y"
                                       w.ComboBoxBurners.SelectedIndex = 0
                                       ' With both folders and a burner filled in, selecting tab 3
                                       ' directly is allowed and enables Finish.
                                       w.TabControl1.SelectedIndex = 3
                                       state()
                                       w.ButtonPrevious.PerformClick()
                                       w.CheckBoxConnected.Checked = False
                                       ' Unticking the connection on tab 2 disables Next, which is
                                       ' recorded as a plain "2".
                                       state()
                                       w.ButtonCancel.PerformClick()
                                       Return seen
                                   End Function), List(Of String))
        Assert.Equal({"0 next", "1", "1 next", "2", "3 finish", "2"}, steps)
    End Sub

    ''' <summary>Opens the Setup Wizard from the Start screen's button.</summary>
    Friend Shared Function Open() As SetupWizard
        ' BeginInvoke lets OnUi return before the modal wizard starts its own message loop, and
        ' App.Dialog then picks up the open wizard.
        App.OnUi(Function(f)
                     App.Click(f.ToolStrip1.Items(0))
                     ' The button shows while the configuration is incomplete; the start-up prompt opens the same wizard.
                     f.btnSetupWizard.Visible = True
                     Return f.BeginInvoke(Sub() f.btnSetupWizard.PerformClick())
                 End Function)
        Return App.Dialog(Of SetupWizard)()
    End Function

    ''' <summary>What the program shows once it shows expected, or after 30 seconds.</summary>
    Friend Shared Function Shown(what As Func(Of frmMain, String), expected As String) As String
        Dim seen As String = Nothing
        ' 300 tries with a 100 ms sleep give the 30-second limit. On timeout the last value read
        ' is returned, so a failing Assert.Equal shows what was actually displayed.
        For i As Integer = 1 To 300
            seen = App.OnUi(what)
            If seen = expected Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return seen
    End Function
End Class
