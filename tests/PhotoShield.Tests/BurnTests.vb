Imports System.IO
Imports PhotoShield

''' <summary>
''' Burn to disc: the burner list, a burn, media information and finalize, on the stand-in
''' burner whose disc is a folder.
''' </summary>
Public Class BurnTests
    Implements IDisposable

    ''' <summary>
    ''' Reads the disc folder the process held before the test runs. xUnit makes a new instance of
    ''' the class for each test, so this value is read again each time and Dispose can put it back.
    ''' </summary>
    Private ReadOnly saved As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_DISC")

    ''' <summary>Puts the disc of the other tests back in the drive.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Restores the shared disc folder and removes the size, speed and burner-count variables,
        ' so that later tests see the drive with no overrides. Setting a variable to Nothing
        ' deletes it from the process environment.
        Environment.SetEnvironmentVariable("PHOTOSHIELD_DISC", saved)
        Environment.SetEnvironmentVariable("PHOTOSHIELD_DISC_MB", Nothing)
        Environment.SetEnvironmentVariable("PHOTOSHIELD_BURN_KBPS", Nothing)
        Environment.SetEnvironmentVariable("PHOTOSHIELD_BURNERS", Nothing)
    End Sub

    <Fact>
    Public Sub TheBurnScreenListsTheBurnerAndKeepsTheChosenOne()
        ' Shows the Burn screen and chooses the first drive, then moves to the first screen and
        ' back again. It reports the item count, the selection, whether the control sees a burner,
        ' and the shown name, which checks that the choice survives the screen being shown a
        ' second time.
        Dim shown = App.OnUi(Function(f)
                                 App.Click(f.ToolStrip1.Items(2))
                                 f.cmbBurnerDevice.SelectedIndex = 0
                                 App.Click(f.ToolStrip1.Items(0))
                                 App.Click(f.ToolStrip1.Items(2))
                                 Return f.cmbBurnerDevice.Items.Count & " " & f.cmbBurnerDevice.SelectedIndex & " " & f.AxMCDBurner2.DeviceIsBurner & " " & f.cmbBurnerDevice.Text
                             End Function)
        ' Only the start is compared, because the text after the opening parenthesis is not fixed
        ' by this test.
        Assert.StartsWith("1 0 True CD/DVD Writer (", shown)
    End Sub

    <Fact>
    Public Sub ADeviceThatCannotBurnIsRefusedWithItsMessage()
        ' The drive is taken away while the Burn screen lists it, and it is chosen; a drive shown
        ' as chosen is first cleared, which is refused as well.
        App.OnUi(Function(f)
                     App.Click(f.ToolStrip1.Items(2))
                     ' The variable changes only after the screen has listed the drive, so the
                     ' list still holds it while the control no longer reports a burner.
                     Environment.SetEnvironmentVariable("PHOTOSHIELD_BURNERS", "0")
                     ' The change is queued with BeginInvoke because it opens a modal message box,
                     ' which would block OnUi's Invoke. Queuing lets OnUi return, so Answer can
                     ' find the box and click it from this thread.
                     Return f.BeginInvoke(Sub()
                                              ' Clearing the selection first makes index 0 a real
                                              ' change, so the selection event fires even when 0
                                              ' was already chosen.
                                              f.cmbBurnerDevice.SelectedIndex = -1
                                              f.cmbBurnerDevice.SelectedIndex = 0
                                          End Sub)
                 End Function)
        Dim refusal As String = "The selected device is not a burner device, please select a device that is a burner."
        Assert.Equal(refusal, App.Answer("OK"))
        ' Clearing the selection may or may not bring up a second refusal. The If passes with
        ' either a second box of the same text or no box within 2 s.
        Assert.Equal(refusal, If(App.Answer("OK", 2), refusal))
        Assert.Equal("-1", WizardTests.Shown(Function(f) CStr(f.cmbBurnerDevice.SelectedIndex), "-1"))
        ' With the burner-count variable removed, the drive is a burner again, so choosing it is
        ' accepted and index 0 stays selected.
        Environment.SetEnvironmentVariable("PHOTOSHIELD_BURNERS", Nothing)
        Assert.Equal(0, App.OnUi(Function(f)
                                     f.cmbBurnerDevice.SelectedIndex = 0
                                     Return f.cmbBurnerDevice.SelectedIndex
                                 End Function))
    End Sub

    <Fact>
    Public Sub BurnWritesTheFolderWithTheLabelAndDiskNumberShowingProgress()
        ' Two photos dated a day apart; the file-list check further down expects them as a0.jpg
        ' and a1.jpg.
        Dim pics As String = Photos.Make("burn", #6/1/2022#, #6/2/2022#)
        Dim disc As String = BlankDisc("burn")
        ' A drive slow enough for the progress to be shown.
        Environment.SetEnvironmentVariable("PHOTOSHIELD_BURN_KBPS", "20")
        ' Label TRIP and disk number 3 are given with append on, so the volume ID read back after
        ' the burn is the two joined: TRIP3.
        Burn(pics, "TRIP", "3")
        Dim progress As String = ""
        ' Polls up to 50 times at 100 ms (about 5 s) until the status text reaches its "x/y MB"
        ' form. The 20 KB/s speed set above keeps the burn running long enough for this to be
        ' seen.
        For i As Integer = 1 To 50
            progress = App.OnUi(Function(f) f.StatusStrip1.Items("ProgressText").Text)
            If progress.EndsWith(" MB") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Matches("^Burning\.\.\. [\d.]+/[\d.]+ MB$", progress)
        ' The 30 s wait allows for the slow drive to finish writing before the success box
        ' appears.
        Assert.Equal("The Burn completed successfully.", App.Answer("OK", 30))
        ' The disc folder holds the two photos and a .sessions entry written with them. The
        ' second-session test reads that entry back through SessionsOnDisc.
        Assert.Equal({".sessions", "a0.jpg", "a1.jpg"}, Photos.Names(disc))
        ' Once the burn ends, the status reads complete, the volume ID is label plus number, and
        ' both the panel and the tool strip are enabled again.
        Assert.Equal("Burn complete! TRIP3 True True", App.OnUi(Function(f) f.StatusStrip1.Items("ProgressText").Text & " " & f.AxMCDBurner2.VolumeID & " " & f.Panel3.Enabled & " " & f.ToolStrip1.Enabled))
    End Sub

    <Fact>
    Public Sub BurnOfTheFoundPhotosPutsThemInTheFolderNamedForTheDisc()
        ' Three photos are made, but only the first and third are handed to the Find panel, so the
        ' burn must take exactly those two.
        Dim pics As String = Photos.Make("burnfound", #6/3/2022#, #6/4/2022#, #6/5/2022#)
        Dim disc As String = BlankDisc("found")
        App.OnUi(Function(f)
                     ' Items(4) shows the Catalog screen, whose PreviewPanel2 holds the found
                     ' photos.
                     App.Click(f.ToolStrip1.Items(4))
                     ' The found photos, as the Find shows them, all selected.
                     Return f.PreviewPanel2.Init({pics & "\a0.jpg", pics & "\a2.jpg"}, True, False, True)
                 End Function)
        ' Init loads the thumbnails in the background. This waits up to 10 s until both show as
        ' selected before acting on them.
        For i As Integer = 1 To 100
            If App.OnUi(Function(f) f.PreviewPanel2.SelectedThumbCount) = 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        App.OnUi(Function(f)
                     f.TabControl1.SelectedTab = f.TabPage2
                     ' Action 0 hands the found photos to the Burn screen, as the handover test in
                     ' the catalogue tests shows for actions 0 to 3. Burn is queued because it
                     ' next opens an input box.
                     f.cmbAction.SelectedIndex = 0
                     f.btnAction.PerformClick()
                     Return f.BeginInvoke(Sub() f.btnBurn.PerformClick())
                 End Function)
        ' A burn of found photos asks for a folder name, and the files are written into a folder
        ' of that name on the disc.
        Type("Party")
        Assert.Equal("The Burn completed successfully.", App.Answer("OK", 30))
        Assert.Equal({"a0.jpg", "a2.jpg"}, Photos.Names(Path.Combine(disc, "Party")))
    End Sub

    <Fact>
    Public Sub AsTheEvaluationVersionADiscHoldingASessionRefusesASecond()
        Dim pics As String = Photos.Make("burntwice", #6/6/2022#)
        Dim disc As String = BlankDisc("twice")
        Burn(pics)
        Assert.Equal("The Burn completed successfully.", App.Answer("OK", 30))
        ' Renaming the photo gives the second burn different content, so the refusal can come only
        ' from the disc already holding a session.
        File.Move(Path.Combine(pics, "a0.jpg"), Path.Combine(pics, "b0.jpg"))
        Burn(pics)
        Assert.Equal("The evaluation version of PhotoShield does not allow you to write multiple sessions to the same disk. Please purchase the full version to enable this feature.", App.Answer("OK"))
        ' After the refusal, the disc still holds only the first burn's file, and the burner
        ' reports one session.
        Assert.Equal({".sessions", "a0.jpg"}, Photos.Names(disc))
        Assert.Equal(1, App.OnUi(Function(f) f.AxMCDBurner2.SessionsOnDisc))
    End Sub

    <Fact>
    Public Sub ADiscTooSmallBumpsTheDiskNumberAndWritesNothing()
        Dim pics As String = Photos.Make("burnsmall", #6/7/2022#)
        Dim disc As String = BlankDisc("small")
        ' 1 MB is 512 blocks: the image and the 500 blocks kept spare do not fit.
        Environment.SetEnvironmentVariable("PHOTOSHIELD_DISC_MB", "1")
        ' Number 3 is given so the test can see it raised to 4 after the refusal.
        Burn(pics, "TRIP", "3")
        Assert.Equal("There is not enough room on the current media. Please put new media into the burner, and try again.", App.Answer("OK"))
        ' The disk number is raised to 4, the panel is enabled again and the progress bar is
        ' hidden, which leaves the screen ready for a new disc. Shown is passed the expected text
        ' as its second argument.
        Assert.Equal("4 True False", WizardTests.Shown(Function(f) f.txtAppendDiskNo.Text & " " & f.Panel3.Enabled & " " & f.StatusStrip1.Items("Progress").Visible, "4 True False"))
        ' Nothing reaches the disc, not even the .sessions entry that a burn writes.
        Assert.Empty(Photos.Names(disc))
    End Sub

    <Fact>
    Public Sub ShowMediaInfoDescribesTheDisc()
        BlankDisc("info")
        Dim info As String = App.OnUi(Function(f)
                                          f.chkAdvanced.Checked = True
                                          App.Click(f.ToolStrip1.Items(2))
                                          f.cmbBurnerDevice.SelectedIndex = 0
                                          ' This runs straight on the UI thread with no box
                                          ' expected, because media info writes its result into
                                          ' txtMediaInfo.
                                          f.btnMediaInfo.PerformClick()
                                          Return f.txtMediaInfo.Text
                                      End Function)
        Assert.Equal("Label: " & vbNewLine & "Number of Sessions: 0" & vbNewLine & "Media Type: CD-R" & vbNewLine &
                     "Device Capabilities: Read CD-R, Read CD-RW, Read DVD-RAM, Read DVD-R, Read DVD-RW, Read DVD+R, Read DVD+RW, " &
                     "Write CD-R, Write CD-RW, Write DVD-R, Write DVD-RW, Write DVD+R, Write DVD+RW" & vbNewLine &
                     "Available Space: 716.80 MB" & vbNewLine & "Total Space: 716.80 MB", info)
    End Sub

    <Fact>
    Public Sub FinalizeMediaClosesTheDiscAfterItsConfirmation()
        Dim pics As String = Photos.Make("burnfinal", #6/8/2022#)
        Dim disc As String = BlankDisc("final")
        Burn(pics)
        Assert.Equal("The Burn completed successfully.", App.Answer("OK", 30))
        ' Finalize asks for confirmation first, so the click is queued and then answered Yes from
        ' here.
        App.OnUi(Function(f) f.BeginInvoke(Sub() f.btnFinalizeMedia.PerformClick()))
        Assert.StartsWith("Are you sure you want to Finalize this media?", App.Answer("Yes"))
        ' Finalizing reports with the same success text as a burn, and it waits up to 30 s like
        ' one.
        Assert.Equal("The Burn completed successfully.", App.Answer("OK", 30))
        ' The program leaves its burner set to close the disc; the other tests burn as after a new start.
        App.OnUi(Function(f) f.BeginInvoke(Sub() f.AxMCDBurner2.FinalizeDisc = False))
        ' Finalizing adds no files: the disc still holds only the first burn and its .sessions
        ' entry.
        Assert.Equal({".sessions", "a0.jpg"}, Photos.Names(disc))
        ' A finalized disc counts as not writable, so media info gives this line instead of the
        ' label, sessions and space.
        Assert.Equal("No media available, or the media is not writable.", App.OnUi(Function(f)
                                                                                      f.btnMediaInfo.PerformClick()
                                                                                      Return f.txtMediaInfo.Text
                                                                                  End Function))
    End Sub

    ''' <summary>A blank disc in the drive.</summary>
    Private Shared Function BlankDisc(name As String) As String
        ' Each test gets its own folder as the disc. The variable points the burner at it until
        ' Dispose restores the value read at construction.
        Dim disc As String = Photos.Folder("disc-" & name)
        Environment.SetEnvironmentVariable("PHOTOSHIELD_DISC", disc)
        Return disc
    End Function

    ''' <summary>Fills in the Burn screen (advanced settings shown) as a user does and clicks Burn.</summary>
    Private Shared Sub Burn(folder As String, Optional label As String = "PHOTOS", Optional number As String = "1")
        App.OnUi(Function(f)
                     ' Advanced settings are switched on before the screen is shown, so the label,
                     ' append and disk-number fields below can take effect.
                     f.chkAdvanced.Checked = True
                     App.Click(f.ToolStrip1.Items(2))
                     f.cmbBurnerDevice.SelectedIndex = 0
                     f.txtBurnFolder.Text = folder
                     f.txtMediaLabel.Text = label
                     ' With append checked, the disk number joins the label in the volume ID,
                     ' which the progress test reads as TRIP3.
                     f.chkAppend.Checked = True
                     f.txtAppendDiskNo.Text = number
                     ' Burn is queued so that OnUi returns before any box or input box the burn
                     ' opens. Callers then read that box with Answer or Type.
                     Return f.BeginInvoke(Sub() f.btnBurn.PerformClick())
                 End Function)
    End Sub

    ''' <summary>Types text into the program's input box and clicks OK.</summary>
    Private Shared Sub Type(text As String)
        ' Retries up to 100 times at 100 ms (about 10 s), because the input box appears only once
        ' the queued burn reaches it.
        For i As Integer = 1 To 100
            Dim done As Boolean = App.OnUi(Function(f)
                                               For Each box As Form In Application.OpenForms
                                                   ' The input box is found as a visible form whose
                                                   ' type is exactly Form, not a subclass. That rules
                                                   ' out the main window, the message box form and the
                                                   ' typed dialogs.
                                                   If box.GetType() Is GetType(Form) AndAlso box.Visible Then
                                                       For Each c As Control In box.Controls
                                                           If TypeOf c Is TextBox Then c.Text = text
                                                       Next
                                                       ' The AcceptButton closes the box with the text just
                                                       ' typed, as pressing Enter would.
                                                       box.AcceptButton.PerformClick()
                                                       Return True
                                                   End If
                                               Next
                                               Return False
                                           End Function)
            If done Then Exit Sub
            Threading.Thread.Sleep(100)
        Next
    End Sub
End Class
