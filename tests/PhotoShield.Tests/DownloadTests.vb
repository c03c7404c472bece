Imports System.IO
Imports PhotoShield.PhotoShieldDataSetTableAdapters

''' <summary>Download from a removable-device folder.</summary>
Public Class DownloadTests
    ''' <summary>
    ''' Two photos dated March and May 2021 are downloaded with latest-date naming and an appended
    ''' description. The folder should take the later date, 2021-05-06.
    ''' </summary>
    <Fact>
    Public Sub DownloadCopiesThePhotosIntoAFolderNamedForTheLatestPhotoAndCataloguesThem()
        Dim camera As String = Photos.Make("camera1", #3/4/2021 10:00:00 AM#, #5/6/2021 11:30:00 AM#)
        Dim base As String = Photos.Folder("base1")
        ' Download reads txtActualDownloadFolder before the posted click runs, so the preview
        ' still holds the yyyy-mm-dd pattern rather than the resolved date.
        Dim preview As String = Download(camera, base, Sub(f)
                                                           f.optBaseLatest.Checked = True
                                                           f.chkAppendDesc.Checked = True
                                                           f.txtBaseAppend.Text = " Party"
                                                       End Sub)
        ' App.Answer waits up to 30 seconds for the completion box and presses OK. The file and
        ' catalogue checks come after it so that they see the finished download.
        Assert.Equal("The Download completed successfully.", App.Answer("OK", 30))
        Assert.Equal(base & "\yyyy-mm-dd Party", preview)
        Dim dest As String = base & "\2021-05-06 Party"
        Assert.Equal({"a0.jpg", "a1.jpg"}, Photos.Names(dest))
        ' The camera folder still holds both files, so a download without cleanup copies rather
        ' than moves.
        Assert.Equal(2, Photos.Names(camera).Length)
        ' The destination must be catalogued exactly once, looked up by the name
        ' CCatalog.FolderName gives its path.
        Dim folders = New FolderTableAdapter().GetDataByFolderName(PhotoShield.CCatalog.FolderName(dest))
        Assert.Equal(1, folders.Rows.Count)
        Dim photo = New PhotoTableAdapter().GetDataByFolderAndPhoto(folders(0).FolderID, "a1.jpg")
        ' The catalogued date is the last write time Photos.Make gave a1.jpg, not the time of the
        ' copy.
        Assert.Equal(#5/6/2021 11:30:00 AM#, photo(0).FileDate)
        Assert.Equal({dest, "[Evaluation Version]"}, App.OnUi(Function(f) {f.txtPrintFolder.Text, f.lblHelpSerialNumber.Text}))
    End Sub

    ''' <summary>
    ''' One base gets two downloads: a 2023 photo first, then two 2017 ones. The second folder must
    ''' be 2017-02-03, the later of its own photos, even though base already holds a 2023 photo.
    ''' </summary>
    <Fact>
    Public Sub TheLatestPhotoDateIsTakenFromThisDownloadsPhotosOnly()
        Dim newer As String = Photos.Make("camera3", #9/9/2023 9:00:00 AM#)
        Dim older As String = Photos.Make("camera4", #1/2/2017 8:00:00 AM#, #2/3/2017 8:00:00 AM#)
        Dim base As String = Photos.Folder("base3")
        For Each camera As String In {newer, older}
            Download(camera, base, Sub(f)
                                       f.optBaseLatest.Checked = True
                                       f.chkAppendDesc.Checked = False
                                   End Sub)
            Assert.Equal("The Download completed successfully.", App.Answer("OK", 30))
        Next
        Assert.Equal({"a0.jpg", "a1.jpg"}, Photos.Names(base & "\2017-02-03"))
    End Sub

    <Fact>
    Public Sub PhotosNamedInUpperCaseAreCopiedCataloguedAndPreviewed()
        Dim camera As String = Photos.Make("cameraupper", #6/1/2022 10:00:00 AM#, #6/2/2022 10:00:00 AM#)
        For i As Integer = 0 To 1
            ' Renames a0.jpg and a1.jpg to DSC_0000.JPG and DSC_0001.JPG, so the files differ from
            ' the other tests only in their names' case and extension.
            File.Move(Path.Combine(camera, "a" & i & ".jpg"), Path.Combine(camera, "DSC_000" & i & ".JPG"))
        Next
        Dim base As String = Photos.Folder("baseupper")
        Download(camera, base, Sub(f)
                                   f.optBaseLatest.Checked = True
                                   f.chkAppendDesc.Checked = False
                               End Sub)
        Assert.Equal("The Download completed successfully.", App.Answer("OK", 30))
        Dim dest As String = base & "\2022-06-02"
        Assert.Equal({"DSC_0000.JPG", "DSC_0001.JPG"}, Photos.Names(dest))
        Dim folder = New FolderTableAdapter().GetDataByFolderName(PhotoShield.CCatalog.FolderName(dest))
        For Each name As String In {"DSC_0000.JPG", "DSC_0001.JPG"}
            Assert.Equal(1, New PhotoTableAdapter().GetDataByFolderAndPhoto(folder(0).FolderID, name).Rows.Count)
        Next
        ' The thumbnails returned here are discarded.
        CatalogTests.Loaded(Function(f) f.PreviewPanel1) ' a load still running keeps the screen on the folder it shows
        App.OnUi(Function(f)
                     ' Item 5 of the tool strip is the Print/Edit screen, as in
                     ' Pictures.ShowFolder. Its preview panel should now list the new folder's
                     ' photos.
                     App.Click(f.ToolStrip1.Items(5))
                     Return True
                 End Function)
        ' The file names are sorted because only the set of thumbnails is checked, not their
        ' order.
        Dim shown = Array.ConvertAll(CatalogTests.Loaded(Function(f) f.PreviewPanel1), Function(t) t.FileName)
        Array.Sort(shown)
        Assert.Equal({dest & "\DSC_0000.JPG", dest & "\DSC_0001.JPG"}, shown)
    End Sub

    ''' <summary>
    ''' Turning Cleanup on asks once, and the download then asks twice more. Only after all three
    ''' answers are the camera's files gone.
    ''' </summary>
    <Fact>
    Public Sub WithCleanupOnTheOriginalsAreDeletedAfterBothConfirmations()
        Dim camera As String = Photos.Make("camera2", #7/8/2020 9:00:00 AM#)
        Dim base As String = Photos.Folder("base2")
        ' The check is set through BeginInvoke so that OnUi returns before the confirmation box
        ' opens, and App.Answer can then reply to it.
        App.OnUi(Function(f) f.BeginInvoke(Sub() f.chkCleanup.Checked = True))
        Assert.StartsWith("Selecting this option will delete", App.Answer("Yes"))
        Try
            Download(camera, base, Sub(f)
                                       f.optBaseOther.Checked = True
                                       f.txtBaseOther.Text = "Trip"
                                       f.chkAppendDesc.Checked = False
                                   End Sub)
            Assert.StartsWith("You have selected the Cleanup feature", App.Answer("Yes", 30))
            Assert.StartsWith("Are you sure you want to delete all of the images?", App.Answer("Yes"))
            Assert.Equal("The Download completed successfully.", App.Answer("OK"))
        Finally
            ' Cleanup is turned off again even when an answer never comes, so that later downloads
            ' on the same form keep their originals.
            App.OnUi(Function(f) f.BeginInvoke(Sub() f.chkCleanup.Checked = False))
        End Try
        ' With optBaseOther the folder is named from txtBaseOther alone, "Trip", with no date.
        Assert.Equal({"a0.jpg"}, Photos.Names(base & "\Trip"))
        Assert.Empty(Photos.Names(camera))
    End Sub

    ''' <summary>
    ''' Sets the Download screen to copy camera into base, named as naming sets it, and starts
    ''' Download; returns the new folder's name as the screen shows it beforehand.
    ''' </summary>
    Friend Shared Function Download(camera As String, base As String, naming As Action(Of PhotoShield.frmMain)) As String
        ' The whole screen is set in one UI call. The Download click is posted, so the preview is
        ' returned before the download starts, and its message boxes are left for the caller to
        ' answer.
        Return App.OnUi(Function(f)
                            ' Item 1 of the tool strip opens the Download screen.
                            App.Click(f.ToolStrip1.Items(1))
                            f.optRemovable.Checked = True
                            f.txtDownloadFolder.Text = camera
                            f.txtBaseFolder.Text = base
                            ' naming runs after the folders are set and before the preview is
                            ' read, so its options show in txtActualDownloadFolder.
                            naming(f)
                            f.BeginInvoke(Sub() f.btnDownload.PerformClick())
                            Return f.txtActualDownloadFolder.Text
                        End Function)
    End Function
End Class

''' <summary>Small JPEGs made for the tests, each with its own file date.</summary>
Friend Module Photos
    ''' <summary>
    ''' The process id in the folder name keeps separate test runs from sharing folders. Every
    ''' folder the tests make sits under this root.
    ''' </summary>
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "PhotoShieldTests-" & Diagnostics.Process.GetCurrentProcess().Id)

    ''' <summary>A new empty folder.</summary>
    Public Function Folder(name As String) As String
        Dim dir As String = Path.Combine(Root, name)
        ' An earlier folder of the same name is deleted with its contents, so callers always start
        ' from an empty folder.
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>A new folder with a0.jpg, a1.jpg... dated as given.</summary>
    Public Function Make(name As String, ParamArray dates As Date()) As String
        Dim dir As String = Folder(name)
        ' File i is named a{i}.jpg and dated dates(i). For example, Make("c", d1, d2) gives a0.jpg
        ' dated d1 and a1.jpg dated d2.
        For i As Integer = 0 To dates.Length - 1
            Dim file As String = Path.Combine(dir, "a" & i & ".jpg")
            Using bmp As New Drawing.Bitmap(64, 48), g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                ' Red rises by 40 per file, so each picture differs. FromArgb takes only 0 to 255,
                ' which holds up to i = 6, that is seven dates.
                g.Clear(Drawing.Color.FromArgb(40 * i, 120, 200))
                bmp.Save(file, Drawing.Imaging.ImageFormat.Jpeg)
            End Using
            ' The date is set after Save, because writing the file sets its last write time to the
            ' current time.
            IO.File.SetLastWriteTime(file, dates(i))
        Next
        Return dir
    End Function

    ''' <summary>The names of the files in a folder, sorted.</summary>
    Public Function Names(dir As String) As String()
        Dim list As New List(Of String)
        For Each file As String In Directory.GetFiles(dir.Replace("\", "/"))
            list.Add(Path.GetFileName(file))
        Next
        ' Sorting lets callers compare against fixed arrays whatever order GetFiles returns.
        list.Sort()
        Return list.ToArray()
    End Function
End Module
