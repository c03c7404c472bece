Imports System.IO
Imports PhotoShield
Imports PhotoShield.PhotoShieldDataSetTableAdapters

''' <summary>
''' Download from a camera through WIA: choosing the camera, the download and the Setup
''' Wizard's TWAIN choice, with the stand-in camera whose pictures are the files of a folder.
''' </summary>
Public Class CameraTests
    Implements IDisposable

    ''' <summary>
    ''' Reads the camera folder the process held before the test runs, so that Dispose can restore
    ''' it for the other tests.
    ''' </summary>
    Private ReadOnly saved As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_CAMERA")

    ''' <summary>Connects the camera of the other tests again and downloads from a folder.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PHOTOSHIELD_CAMERA", saved)
        ' Several tests here leave the TWAIN option chosen on the shared main window, so the
        ' removable-media source is selected again after each test.
        App.OnUi(Function(f)
                     f.optRemovable.Checked = True
                     Return True
                 End Function)
    End Sub

    <Fact>
    Public Sub TheTwainChoiceAndItsButtonSelectTheCamera()
        ' The camera folder needs only one photo here, because the device dialog just needs a
        ' camera to be present.
        Connect(Photos.Make("wia5", #1/5/2021#))
        App.OnUi(Function(f)
                     App.Click(f.ToolStrip1.Items(1))
                     f.optTWAIN.Checked = True
                     f.txtDownloadFolder.Text = ""
                     ' The empty source shows what browsing fills in. The click is queued because
                     ' it opens the device dialog modally, and Choose accepts that dialog from
                     ' this thread.
                     Return f.BeginInvoke(Sub() f.btnBrowseDownload.PerformClick())
                 End Function)
        Choose(True)
        ' Accepting the camera puts its name, marked with a leading asterisk, in the source box.
        ' Download sets the same text to pick the camera.
        Assert.Equal("*Digital Camera", WizardTests.Shown(Function(f) f.txtDownloadFolder.Text, "*Digital Camera"))
    End Sub

    <Fact>
    Public Sub CancellingTheSelectionOrNoCameraLeavesTheSourceAsItWas()
        Connect(Photos.Make("wia5b", #1/6/2021#))
        App.OnUi(Function(f)
                     App.Click(f.ToolStrip1.Items(1))
                     f.optTWAIN.Checked = True
                     f.txtDownloadFolder.Text = "*Old Camera"
                     Return f.BeginInvoke(Sub() f.btnBrowseDownload.PerformClick())
                 End Function)
        ' Cancelling the device dialog must leave "*Old Camera" untouched.
        Choose(False)
        ' A camera folder that does not exist leaves no device to find, so browsing shows the
        ' no-devices message instead of the dialog.
        Connect(Path.Combine(Path.GetTempPath(), "no such camera"))
        App.OnUi(Function(f) f.BeginInvoke(Sub() f.btnBrowseDownload.PerformClick()))
        Assert.StartsWith("There are no TWAIN compatible devices connected to your computer.", App.Answer("OK"))
        ' Both the cancel and the no-device case kept the old text and left TWAIN chosen.
        Assert.Equal("*Old Camera True", App.OnUi(Function(f) f.txtDownloadFolder.Text & " " & f.optTWAIN.Checked))
    End Sub

    <Fact>
    Public Sub DownloadTransfersThePicturesIntoAFolderNamedForTheLatestAndCataloguesThem()
        ' Photos dated 1 and 3 August 2021. The Latest option names the folder for the newer date,
        ' giving 2021-08-03.
        Dim camera As String = Photos.Make("wia7", #8/1/2021 9:00:00 AM#, #8/3/2021 6:00:00 PM#)
        Dim base As String = Photos.Folder("wiabase7")
        Assert.Equal("The Download completed successfully.", Download(camera, base, Sub(f) f.optBaseLatest.Checked = True))
        Dim dest As String = base & "\2021-08-03"
        Assert.Equal({"a0.jpg", "a1.jpg"}, Photos.Names(dest))
        ' The download copies rather than moves: the camera folder still holds both pictures
        ' afterwards.
        Assert.Equal(2, Photos.Names(camera).Length)
        ' The folder is looked up by the name CCatalog gives the path. It must have exactly one
        ' row, and each picture one photo row under it.
        Dim folder = New FolderTableAdapter().GetDataByFolderName(CCatalog.FolderName(dest))
        Assert.Equal(1, folder.Rows.Count)
        For Each name As String In {"a0.jpg", "a1.jpg"}
            Assert.Equal(1, New PhotoTableAdapter().GetDataByFolderAndPhoto(folder(0).FolderID, name).Rows.Count)
        Next
    End Sub

    <Fact>
    Public Sub PicturesNamedInUpperAndLowerCaseAreAllCatalogued()
        Dim camera As String = Photos.Make("wiacase", #8/9/2021#, #8/9/2021#)
        ' One picture gets an upper-case name and extension, so cataloguing must accept .JPG as
        ' well as .jpg.
        File.Move(Path.Combine(camera, "a1.jpg"), Path.Combine(camera, "DSC_0001.JPG"))
        Dim base As String = Photos.Folder("wiabasecase")
        Assert.Equal("The Download completed successfully.", Download(camera, base, Sub(f) f.optBaseOther.Checked = True))
        Dim folder = New FolderTableAdapter().GetDataByFolderName(CCatalog.FolderName(base & "\Holiday"))
        For Each name As String In {"a0.jpg", "DSC_0001.JPG"}
            Assert.Equal(1, New PhotoTableAdapter().GetDataByFolderAndPhoto(folder(0).FolderID, name).Rows.Count)
        Next
    End Sub

    <Fact>
    Public Sub TodayOrOtherNameTheFolderAsChosen()
        Dim camera As String = Photos.Make("wiaday", #8/5/2021#)
        Dim base As String = Photos.Folder("wiabaseday")
        ' The first download names the folder for today with " Zoo" appended. The second uses
        ' Other, which Download fixes as Holiday. Each copy of a0.jpg lands in its own folder.
        Download(camera, base, Sub(f)
                                   f.optBaseToday.Checked = True
                                   f.chkAppendDesc.Checked = True
                                   f.txtBaseAppend.Text = " Zoo"
                               End Sub)
        Download(camera, base, Sub(f) f.optBaseOther.Checked = True)
        ' The date part uses the yyyy-MM-dd form that the Latest test's folder name also shows.
        Assert.Equal({"a0.jpg"}, Photos.Names(base & "\" & Format(Now, "yyyy-MM-dd") & " Zoo"))
        Assert.Equal({"a0.jpg"}, Photos.Names(base & "\Holiday"))
    End Sub

    <Fact>
    Public Sub EverythingIsTransferredButOnlyWhatFitsTheMaskIsCatalogued()
        Dim camera As String = Photos.Make("wiamask", #8/6/2021#)
        ' An 8×8 PNG beside the JPEG gives the JPEG-only mask something to leave out.
        Using bmp As New Drawing.Bitmap(8, 8)
            bmp.Save(Path.Combine(camera, "b0.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim base As String = Photos.Folder("wiabasemask")
        Try
            ' Mask index 1 is JPEG only. The Finally block sets index 0 again, which is the mask
            ' the other tests download with.
            Mask(1) ' JPEG only
            Download(camera, base, Sub(f) f.optBaseOther.Checked = True)
        Finally
            Mask(0)
        End Try
        Dim dest As String = base & "\Holiday"
        ' Both files are copied whatever the mask, and only the JPEG gets a photo row.
        Assert.Equal({"a0.jpg", "b0.png"}, Photos.Names(dest))
        Dim folder = New FolderTableAdapter().GetDataByFolderName(CCatalog.FolderName(dest))
        Assert.Equal(1, New PhotoTableAdapter().GetDataByFolderAndPhoto(folder(0).FolderID, "a0.jpg").Rows.Count)
        Assert.Equal(0, New PhotoTableAdapter().GetDataByFolderAndPhoto(folder(0).FolderID, "b0.png").Rows.Count)
    End Sub

    <Fact>
    Public Sub CleanupRefusesTheCameraAsNoFolderAndKeepsItsPictures()
        Dim camera As String = Photos.Make("wiaclean", #8/7/2021#)
        Dim base As String = Photos.Folder("wiabaseclean")
        ' Checking cleanup asks for confirmation, so the change is queued and answered Yes.
        App.OnUi(Function(f) f.BeginInvoke(Sub() f.chkCleanup.Checked = True))
        Assert.StartsWith("Selecting this option will delete", App.Answer("Yes"))
        Try
            ' With cleanup on, the camera source is refused as not a valid folder. The asserts
            ' after the Finally show the copy into Holiday was still made and the camera kept its
            ' picture.
            Assert.Equal("You must select a valid folder.", Download(camera, base, Sub(f) f.optBaseOther.Checked = True))
        Finally
            App.OnUi(Function(f)
                         ' Cleanup is unchecked in the Finally block so that no later download
                         ' deletes from its source.
                         f.chkCleanup.Checked = False
                         Return True
                     End Function)
        End Try
        Assert.Equal({"a0.jpg"}, Photos.Names(base & "\Holiday"))
        Assert.Equal({"a0.jpg"}, Photos.Names(camera))
    End Sub

    <Fact>
    Public Sub TheWizardsTwainChoiceSelectsTheCameraForTheDownload()
        Connect(Photos.Make("wiawizard", #8/8/2021#))
        Dim base As String = Photos.Folder("wiabasewizard")
        Dim w As SetupWizard = WizardTests.Open()
        w.Invoke(Sub()
                     ' The first Next leaves the opening page. The device is then marked connected
                     ' with TWAIN chosen, and after the second Next the source browse is queued to
                     ' open the device dialog.
                     w.ButtonNext.PerformClick()
                     w.CheckBoxConnected.Checked = True
                     w.RadioTWAIN.Checked = True
                     w.ButtonNext.PerformClick()
                     w.BeginInvoke(Sub() w.ButtonBrowseSource.PerformClick())
                 End Sub)
        Choose(True)
        WizardTests.Shown(Function(f) w.TextBoxSource.Text, "*Digital Camera")
        ' BeginInvoke inside Invoke queues the click on the wizard's thread, so the folder browser
        ' opens after Invoke returns and ChooseFolder can answer it.
        w.Invoke(Sub() w.BeginInvoke(Sub() w.ButtonBrowseBase.PerformClick()))
        App.ChooseFolder(base)
        WizardTests.Shown(Function(f) w.TextBoxBase.Text, base)
        w.Invoke(Sub()
                     w.ButtonNext.PerformClick()
                     ' Index 0 picks the first listed burner before Finish is queued; Finish shows
                     ' a completion box.
                     w.ComboBoxBurners.SelectedIndex = 0
                     w.BeginInvoke(Sub() w.ButtonFinish.PerformClick())
                 End Sub)
        Assert.StartsWith("You have sucessfully completed the configuration", App.Answer("OK"))
        ' The wizard's source, TWAIN choice and base folder are carried over to the main window's
        ' download settings.
        Assert.Equal("*Digital Camera True " & base, WizardTests.Shown(Function(f) f.txtDownloadFolder.Text & " " & f.optTWAIN.Checked & " " & f.txtBaseFolder.Text, "*Digital Camera True " & base))
    End Sub

    ''' <summary>Chooses the photo mask on the Config screen.</summary>
    Private Shared Sub Mask(index As Integer)
        App.OnUi(Function(f)
                     f.cmbImageMask.SelectedIndex = index
                     Return True
                 End Function)
    End Sub

    ''' <summary>Connects the camera whose pictures are the files of folder.</summary>
    Private Shared Sub Connect(folder As String)
        Environment.SetEnvironmentVariable("PHOTOSHIELD_CAMERA", folder)
    End Sub

    ''' <summary>Chooses the camera in WIA's device dialog, or cancels it.</summary>
    Private Shared Sub Choose(ok As Boolean)
        Dim dlg As WIA.SelectDeviceDialog = App.Dialog(Of WIA.SelectDeviceDialog)()
        ' The dialog's AcceptButton and CancelButton are clicked as a user would click OK or
        ' Cancel, which closes it with that result.
        dlg.Invoke(Sub() CType(If(ok, dlg.AcceptButton, dlg.CancelButton), Button).PerformClick())
    End Sub

    ''' <summary>
    ''' Downloads from the camera holding the pictures of camera into base, named as name sets
    ''' ("Holiday" for Other), and returns the message shown at the end.
    ''' </summary>
    Private Shared Function Download(camera As String, base As String, name As Action(Of frmMain)) As String
        ' The camera is pointed at the given folder before the download screen is filled in.
        Connect(camera)
        App.OnUi(Function(f)
                     App.Click(f.ToolStrip1.Items(1))
                     f.optTWAIN.Checked = True
                     ' The asterisk-marked camera name is the same text that browsing fills in, so
                     ' no device dialog is needed.
                     f.txtDownloadFolder.Text = "*Digital Camera"
                     f.txtBaseFolder.Text = base
                     ' Other's name is always Holiday, and append is off. The name action runs
                     ' after these settings, so it can change any of them.
                     f.txtBaseOther.Text = "Holiday"
                     f.chkAppendDesc.Checked = False
                     name(f)
                     Return f.BeginInvoke(Sub() f.btnDownload.PerformClick())
                 End Function)
        ' The 30 s wait allows for the transfer to finish. The message is returned whether it
        ' reports success or a refusal.
        Return App.Answer("OK", 30)
    End Function
End Class
