Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports PhotoShield
Imports PhotoShield.PhotoShieldDataSetTableAdapters

''' <summary>
''' Preview and select, find, assign/remove/clear properties, act on the found photos, catalog
''' rescan/sync and manage lists.
''' </summary>
Public Class CatalogTests
    <Fact>
    Public Sub PrintScreenShowsTheFolderAsThumbnailsThatClicksAndSelectAllSelect()
        Dim dir As String = Photos.Make("thumbs", #1/2/2018#, #1/3/2018#, #1/4/2018#)
        Loaded(Function(f) f.PreviewPanel1) ' a load still running keeps the screen on the folder it shows
        App.OnUi(Function(f)
                     f.txtPrintFolder.Text = dir
                     ' Items(5) shows the Print/Edit screen, which previews the folder given in
                     ' txtPrintFolder.
                     App.Click(f.ToolStrip1.Items(5))
                     Return True
                 End Function)
        Dim thumbs As Thumb() = Loaded(Function(f) f.PreviewPanel1)
        ' Thumbnails are added by background loads, so they are sorted by full file name before
        ' comparing.
        Array.Sort(thumbs, Function(a, b) String.Compare(a.FileName, b.FileName))
        Assert.Equal({"a0.jpg", "a1.jpg", "a2.jpg"}, Array.ConvertAll(thumbs, Function(t) GetOnlyFilename(t.FileName)))
        ' The tooltip gives the file name and then its folder with a trailing backslash.
        Assert.Equal("File name: a1.jpg" & vbNewLine & "Location: " & dir & "\", thumbs(1).ToolTip)
        Dim counts = App.OnUi(Function(f)
                                  ' Each step records the SelectedCount text. Clicking a thumbnail
                                  ' selects it (1 of 3), Select All gives 3, clicking a selected
                                  ' one deselects it (2 of 3), and Select None gives 0.
                                  Dim seen As New List(Of String) From {Status(f), Pixel(thumbs(2))}
                                  ClickOn(thumbs(2))
                                  ' The middle pixel, rounded to tens, reads 80,120,200 both
                                  ' before and after the click, so selecting leaves the centre of
                                  ' the picture as drawn.
                                  seen.Add(Status(f) & " " & thumbs(2).Selected & " " & Pixel(thumbs(2)))
                                  f.btnSelectAllPrint.PerformClick()
                                  seen.Add(Status(f))
                                  ClickOn(thumbs(0))
                                  seen.Add(Status(f))
                                  f.btnSelectNonePrint.PerformClick()
                                  seen.Add(Status(f))
                                  Return seen
                              End Function)
        Assert.Equal({"Selected Count: 0 of 3", "80,120,200", "Selected Count: 1 of 3 True 80,120,200", "Selected Count: 3 of 3",
                      "Selected Count: 2 of 3", "Selected Count: 0 of 3"}, counts)
    End Sub

    <Fact>
    Public Sub APreviewAskedForWhileAnotherLoadsReplacesIt()
        Dim big As String = Photos.Folder("big")
        ' Thirty 2400×1800 JPEGs make the first load slow enough that the second request arrives
        ' while it is still running.
        Using bmp As New Drawing.Bitmap(2400, 1800)
            For i As Integer = 0 To 29
                bmp.Save(Path.Combine(big, "b" & i & ".jpg"), Drawing.Imaging.ImageFormat.Jpeg)
            Next
        End Using
        ' The same thirty files as an explicit list of paths, for the round whose first load is a
        ' list rather than a folder.
        Dim bigList As String() = Array.ConvertAll(Enumerable.Range(0, 30).ToArray(), Function(i) big & "\b" & i & ".jpg")
        Dim dir As String = Photos.Make("small", #1/5/2018#, #1/6/2018#)
        ' The second is asked for once the first has shown its first thumbnail: another folder,
        ' the found photos handed over, or a shorter list.
        Dim loads(,) As Action(Of PreviewPanel) = {
            {Sub(p) p.Init(big, "*.jpg", False, False), Sub(p) p.Init(dir, "*.jpg", False, False)},
            {Sub(p) p.Init(big, "*.jpg", False, False), Sub(p) p.Init({dir & "\a0.jpg", dir & "\a1.jpg"}, False, False, True)},
            {Sub(p) p.Init(bigList, False, False), Sub(p) p.Init({dir & "\a0.jpg", dir & "\a1.jpg"}, False, False)}}
        ' Each round starts the first load, waits until a "b" thumbnail appears, then asks for the
        ' second. Only the second request's two "a" files may remain.
        For c As Integer = 0 To 2
            ' Waits out the previous round's loads, so nothing left over from them can be counted
            ' in this round.
            Loaded(Function(f) f.PreviewPanel1)
            App.OnUi(Function(f)
                         loads(c, 0)(f.PreviewPanel1)
                         Return True
                     End Function)
            ' Polls up to 1000 times at 10 ms (about 10 s) for the first "b" thumbnail, so the
            ' second request arrives while the first is under way.
            For i As Integer = 1 To 1000
                If App.OnUi(Function(f) Thumbs(f.PreviewPanel1).Any(Function(t) GetOnlyFilename(t.FileName).StartsWith("b"))) Then Exit For
                Threading.Thread.Sleep(10)
            Next
            App.OnUi(Function(f)
                         loads(c, 1)(f.PreviewPanel1)
                         Return True
                     End Function)
            ' Loaded waits until both background workers are idle. No "b" thumbnail may be left,
            ' and ThumbCount must agree with the two controls shown.
            Dim shown As String() = Array.ConvertAll(Loaded(Function(f) f.PreviewPanel1), Function(t) GetOnlyFilename(t.FileName))
            Array.Sort(shown)
            Assert.Equal({"a0.jpg", "a1.jpg"}, shown)
            Assert.Equal(2, App.OnUi(Function(f) f.PreviewPanel1.ThumbCount))
        Next
    End Sub

    <Fact>
    Public Sub FindShowsTheMatchingPhotosTheCriteriaAndTheirCatalogueData()
        Dim dir As String = Catalogue("find", #2/1/2019 10:00:00 AM#, #2/2/2019 10:00:00 AM#, #2/3/2019 10:00:00 AM#)
        ' a0 and a2 get the seeded event, and a2 also gets the keyword, so a find by folder and
        ' event returns a0 and a2.
        Link(dir, "a0.jpg", "Event") : Link(dir, "a2.jpg", "Event") : Link(dir, "a2.jpg", "Keyword")
        Dim found = Find(Sub(d)
                             Pick(d.lstFolders, dir)
                             Pick(d.lstEvents, "Test Event")
                         End Sub)
        ' The first entry is the find's title, which lists its criteria with Folders before
        ' Events.
        Assert.Equal({"Photos with Folders: " & dir & " - Events: Test Event", "a0.jpg", "a2.jpg"}, found)
        ' Item 1 is a2. Its tooltip adds the catalogue entries after a blank line, and since none
        ' are selected the count reads 0 of 2.
        Dim shown = App.OnUi(Function(f) Thumbs(f.PreviewPanel2)(1).ToolTip & "|" & Status(f))
        Assert.Equal("File name: a2.jpg" & vbNewLine & "Location: " & dir & "\" & vbNewLine & vbNewLine &
                     "Events: Test Event" & vbNewLine & "Keywords: Test Keyword|Selected Count: 0 of 2", shown)
    End Sub

    <Fact>
    Public Sub FindCombinesItsCriteriaListsWithAndEntriesWithOr()
        Dim dir As String = Catalogue("criteria", #3/1/2019 10:00:00 AM#, #4/1/2019 10:00:00 AM#, #5/1/2019 10:00:00 AM#)
        Dim other As String = Catalogue("criteria2", #3/5/2019 10:00:00 AM#)
        ' Links: a0 has Event; a1 has Event, Person and Keyword; a2 has Person and Place. So Event
        ' and Person give only a1, Place and Person only a2, and Keyword only a1.
        Link(dir, "a0.jpg", "Event") : Link(dir, "a1.jpg", "Event") : Link(dir, "a1.jpg", "Person") : Link(dir, "a2.jpg", "Person")
        Link(dir, "a2.jpg", "Place") : Link(dir, "a1.jpg", "Keyword")
        ' a2's description contains "Beach", which the search for "beach" below must match.
        Describe(dir, "a2.jpg", "Beach walk")
        Assert.Equal({"a1.jpg"}, Find(Sub(d)
                                          Pick(d.lstFolders, dir)
                                          Pick(d.lstEvents, "Test Event")
                                          Pick(d.lstPeople, "Test Person")
                                      End Sub).Skip(1))
        Assert.Equal({"a2.jpg"}, Find(Sub(d)
                                          Pick(d.lstFolders, dir)
                                          Pick(d.lstPlaces, "Test Place")
                                          Pick(d.lstPeople, "Test Person")
                                      End Sub).Skip(1))
        Assert.Equal({"a1.jpg"}, Find(Sub(d)
                                          Pick(d.lstFolders, dir)
                                          Pick(d.lstKeywords, "Test Keyword")
                                      End Sub).Skip(1))
        ' The title lists Description, quoted as typed, before Folders.
        Assert.Equal({"Photos with Description: 'beach' - Folders: " & dir, "a2.jpg"}, Find(Sub(d)
                                                                                           Pick(d.lstFolders, dir)
                                                                                           d.txtDescription.Text = "beach"
                                                                                       End Sub))
        ' The dates give the same photos where the day is written before the month.
        Dim usual As Globalization.CultureInfo = App.OnUi(Function(f) Threading.Thread.CurrentThread.CurrentCulture)
        Try
            ' The same date range runs under the current culture and then en-GB. From 1 March to 1
            ' April 2019 across both folders, that gives dir's a0 and a1 (1 March, 1 April) and
            ' other's a0 (5 March).
            For Each culture As Globalization.CultureInfo In {usual, New Globalization.CultureInfo("en-GB")}
                App.OnUi(Function(f)
                             ' The culture is set on the UI thread, where the Find dialog runs.
                             ' The Finally block restores it so later tests see the usual one.
                             Threading.Thread.CurrentThread.CurrentCulture = culture
                             Return True
                         End Function)
                Assert.Equal({"a0.jpg", "a1.jpg", "a0.jpg"}, Find(Sub(d)
                                                                      Pick(d.lstFolders, dir, other)
                                                                      d.chkSelectDate.Checked = True
                                                                      d.dtpStart.Value = #3/1/2019#
                                                                      d.dtpEnd.Value = #4/1/2019#
                                                                  End Sub).Skip(1))
            Next
        Finally
            App.OnUi(Function(f)
                         Threading.Thread.CurrentThread.CurrentCulture = usual
                         Return True
                     End Function)
        End Try
    End Sub

    <Fact>
    Public Sub AssignGivesTheSelectedFoundPhotosTheDescriptionAndTheChosenEntries()
        Dim dir As String = Catalogue("assign", #6/1/2019 10:00:00 AM#, #6/2/2019 10:00:00 AM#)
        ' A find on the folder alone shows both photos, with none selected.
        Find(Sub(d) Pick(d.lstFolders, dir))
        App.OnUi(Function(f)
                     ' Only the second thumbnail, a1, is selected, so a0 must stay untouched.
                     ClickOn(Thumbs(f.PreviewPanel2)(1))
                     f.TabControl1.SelectedTab = f.TabPage1
                     For Each list As ListBox In {f.lstEvents, f.lstPeople, f.lstPlaces, f.lstKeywords}
                         ' Index 0 of each list is its seeded Test entry.
                         list.SetSelected(0, True)
                     Next
                     f.txtCatalogDescription.Text = "Sunset"
                     f.btnCatalogAssign.PerformClick()
                     ' Assign is pressed twice, and the expected names show each entry once, so a
                     ' second assign adds no duplicate links.
                     f.btnCatalogAssign.PerformClick()
                     Return True
                 End Function)
        Assert.Equal({"", ""}, Properties(dir, "a0.jpg"))
        ' Names follow the order Properties reads them in: event, person, place, keyword.
        Assert.Equal({"Sunset", "Test Event, Test Person, Test Place, Test Keyword"}, Properties(dir, "a1.jpg"))
    End Sub

    <Fact>
    Public Sub RemoveClearsEveryPropertyOfTheSelectedPhotosOnlyAfterYes()
        Dim dir As String = Catalogue("remove", #7/1/2019 10:00:00 AM#, #7/2/2019 10:00:00 AM#)
        ' Both photos get a description and all four links, so anything removed from the
        ' unselected one would show.
        For Each file As String In {"a0.jpg", "a1.jpg"}
            Describe(dir, file, "Old")
            Link(dir, file, "Event") : Link(dir, file, "Person") : Link(dir, file, "Place") : Link(dir, file, "Keyword")
        Next
        Find(Sub(d) Pick(d.lstFolders, dir))
        App.OnUi(Function(f)
                     ClickOn(Thumbs(f.PreviewPanel2)(0))
                     f.TabControl1.SelectedTab = f.TabPage1
                     ' Queued because Remove asks for confirmation first.
                     f.BeginInvoke(Sub() f.btnCatalogRemove.PerformClick())
                     Return True
                 End Function)
        ' Answering No leaves a0's description and links as they were.
        Assert.StartsWith("Are you sure you want to remove all properties", App.Answer("No"))
        Assert.Equal("Old", Properties(dir, "a0.jpg")(0))
        App.OnUi(Function(f) f.BeginInvoke(Sub() f.btnCatalogRemove.PerformClick()))
        Assert.StartsWith("Are you sure you want to remove all properties", App.Answer("Yes"))
        For i As Integer = 1 To 100 ' the removal runs on once the box has closed
            If String.Concat(Properties(dir, "a0.jpg")) = "" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal({"", ""}, Properties(dir, "a0.jpg"))
        Assert.Equal({"Old", "Test Event, Test Person, Test Place, Test Keyword"}, Properties(dir, "a1.jpg"))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheListSelectionsAndTheDescription()
        Dim left = App.OnUi(Function(f)
                                App.Click(f.ToolStrip1.Items(4))
                                f.TabControl1.SelectedTab = f.TabPage1
                                For Each list As ListBox In {f.lstEvents, f.lstPeople, f.lstPlaces, f.lstKeywords}
                                    list.SetSelected(0, True)
                                Next
                                f.txtCatalogDescription.Text = "Gone"
                                f.btnCatalogClear.PerformClick()
                                ' Adds up the four selection counts and then appends the
                                ' description. With both empty after Clear, that is 0 followed by
                                ' nothing, giving "0".
                                Return f.lstEvents.SelectedItems.Count + f.lstPeople.SelectedItems.Count + f.lstPlaces.SelectedItems.Count +
                                       f.lstKeywords.SelectedItems.Count & f.txtCatalogDescription.Text
                            End Function)
        Assert.Equal("0", left)
    End Sub

    <Fact>
    Public Sub CopyCopiesTheSelectedFoundPhotosToTheChosenFolder()
        Dim dir As String = Catalogue("copy", #8/1/2019 10:00:00 AM#, #8/2/2019 10:00:00 AM#)
        Dim dest As String = Photos.Folder("copied")
        Find(Sub(d) Pick(d.lstFolders, dir))
        App.OnUi(Function(f)
                     ClickOn(Thumbs(f.PreviewPanel2)(1))
                     f.TabControl1.SelectedTab = f.TabPage2
                     f.cmbAction.SelectedIndex = 4
                     ' Blanking the status text first lets Finished tell this copy's "Copy..."
                     ' text from any earlier one.
                     f.StatusStrip1.Items("ProgressText").Text = ""
                     ' Action 4 is Copy. It first shows a box asking for a folder, then opens the
                     ' folder browser.
                     f.BeginInvoke(Sub() f.btnAction.PerformClick())
                     Return True
                 End Function)
        Assert.StartsWith("Please select a folder", App.Answer("OK"))
        App.ChooseFolder(dest)
        Finished("Copy...")
        ' Only a1, the selected photo, is copied.
        Assert.Equal({"a1.jpg"}, Photos.Names(dest))
    End Sub

    <Fact>
    Public Sub BurnThumbnailPrintAndShareTakeTheSelectedFoundPhotosWithTheMarker()
        Dim dir As String = Catalogue("handover", #9/1/2019 10:00:00 AM#, #9/2/2019 10:00:00 AM#, #9/3/2019 10:00:00 AM#)
        Find(Sub(d) Pick(d.lstFolders, dir))
        Dim marked = App.OnUi(Function(f)
                                  ClickOn(Thumbs(f.PreviewPanel2)(0))
                                  ClickOn(Thumbs(f.PreviewPanel2)(2))
                                  Dim seen As New List(Of String)
                                  ' For each target in turn, the Catalog screen is shown again and
                                  ' action 0 to 3 is picked by the count seen so far. The window
                                  ' title and that screen's folder box are then read.
                                  For Each box As TextBox In {f.txtBurnFolder, f.txtThumbnailFolder, f.txtPrintFolder, f.txtShareFolder}
                                      App.Click(f.ToolStrip1.Items(4))
                                      f.TabControl1.SelectedTab = f.TabPage2
                                      f.cmbAction.SelectedIndex = seen.Count
                                      f.btnAction.PerformClick()
                                      ' Instead of a path, the box shows a marker text and turns
                                      ' light yellow, which is recorded as "(yellow)".
                                      seen.Add(f.Text & ": " & box.Text & If(box.BackColor = Drawing.Color.LightYellow, " (yellow)", ""))
                                  Next
                                  Return seen
                              End Function)
        Assert.Equal({"PhotoShield - Burn: (Photos from the last find) (yellow)", "PhotoShield - Thumbnail: (Photos from the last find) (yellow)",
                      "PhotoShield - Print/Edit: (Photos from the last find) (yellow)", "PhotoShield - Share: (Photos from the last find) (yellow)"}, marked)
        ' PreviewPanel3 holds the two selected photos, a0 and a2, as full paths, all marked
        ' selected.
        Dim shown As Thumb() = Loaded(Function(f) f.PreviewPanel3)
        Assert.Equal({dir & "\a0.jpg", dir & "\a2.jpg"}, Array.ConvertAll(shown, Function(t) t.FileName))
        Assert.All(shown, Sub(t) Assert.True(t.Selected))
        ' The Print/Edit preview also shows two thumbnails after the handover.
        Assert.Equal(2, Loaded(Function(f) f.PreviewPanel1).Length)
    End Sub

    <Fact>
    Public Sub SyncCataloguesTheSubFoldersOfTheChosenFolderAndASecondSyncAddsNothing()
        Dim root As String = Photos.Folder("sync")
        ' Two subfolders under the root, with three photos in all.
        Photos.Make("sync/one", #10/1/2019 10:00:00 AM#, #10/2/2019 10:00:00 AM#)
        Photos.Make("sync/two", #10/3/2019 10:00:00 AM#)
        Sync(root)
        ' A second sync must add nothing, which the count of exactly three rows below checks.
        Sync(root)
        Dim rows As New List(Of String)
        Dim folders As New PhotoShieldDataSet.FolderDataTable
        Dim adapter As New PhotoTableAdapter
        Call New FolderTableAdapter().Fill(folders)
        For Each folder As PhotoShieldDataSet.FolderRow In folders
            ' Only folders under this test's root are counted, because every test shares one
            ' catalogue.
            If folder.FolderName.StartsWith(root) Then
                For Each file As String In {"a0.jpg", "a1.jpg"}
                    For Each photo As PhotoShieldDataSet.PhotoRow In adapter.GetDataByFolderAndPhoto(folder.FolderID, file)
                        ' Each row reads subfolder path, file name and catalogued date, for
                        ' example "/one/a0.jpg 2019-10-01".
                        rows.Add(folder.FolderName.Substring(root.Length) & "/" & photo.FileName & " " & photo.FileDate.ToString("yyyy-MM-dd"))
                    Next
                Next
            End If
        Next
        rows.Sort()
        Assert.Equal({"/one/a0.jpg 2019-10-01", "/one/a1.jpg 2019-10-02", "/two/a0.jpg 2019-10-03"}, rows)
        ' No serial number is entered, so the help screen's label shows the evaluation marker.
        Assert.Equal("[Evaluation Version]", App.OnUi(Function(f) f.lblHelpSerialNumber.Text))
    End Sub

    <Fact>
    Public Sub SyncAfterDownloadCataloguesNoFolderOrPhotoASecondTime()
        Dim camera As String = Photos.Make("syncdl", #11/1/2019 10:00:00 AM#, #11/2/2019 10:00:00 AM#)
        Dim base As String = Photos.Folder("syncdlbase")
        DownloadTests.Download(camera, base, Sub(f)
                                                 f.optBaseLatest.Checked = True
                                                 f.chkAppendDesc.Checked = False
                                             End Sub)
        ' The download's closing box is answered here before the sync starts.
        Assert.Equal("The Download completed successfully.", App.Answer("OK", 30))
        ' The sync runs over the download base, which must find the folder the download already
        ' catalogued. Exactly one folder row and one row per photo must remain.
        Sync(base)
        Dim folders As New PhotoShieldDataSet.FolderDataTable
        Call New FolderTableAdapter().Fill(folders)
        Dim ours As New List(Of PhotoShieldDataSet.FolderRow)
        For Each folder As PhotoShieldDataSet.FolderRow In folders
            If folder.FolderName.StartsWith(base) Then ours.Add(folder)
        Next
        Assert.Equal(1, ours.Count)
        For Each file As String In {"a0.jpg", "a1.jpg"}
            Assert.Equal(1, New PhotoTableAdapter().GetDataByFolderAndPhoto(ours(0).FolderID, file).Rows.Count)
        Next
    End Sub

    <Fact>
    Public Sub ManageListsShowsTheEventsPeoplePlacesAndKeywordsInTheirGrids()
        Dim grids = App.OnUi(Function(f)
                                 App.Click(f.ToolStrip1.Items(4))
                                 f.TabControl1.SelectedTab = f.TabPage3
                                 Dim names As New List(Of String)
                                 For Each grid As DataGridView In {f.dgvEvents, f.dgvPeople, f.dgvPlaces, f.dgvKeywords}
                                     ' Each grid is read after its own tab is selected. Cell 1 of
                                     ' its first row holds the seeded name.
                                     f.TabControl2.SelectedTab = CType(grid.Parent, TabPage)
                                     names.Add(CStr(grid.Rows(0).Cells(1).Value))
                                 Next
                                 Return names
                             End Function)
        Assert.Equal({"Test Event", "Test Person", "Test Place", "Test Keyword"}, grids)
    End Sub

    <Fact>
    Public Sub AnEntryRenamedInItsGridIsKeptInTheCatalogueAndFoundThroughTheFindDialog()
        Dim dir As String = Catalogue("renamed", #8/1/2019 10:00:00 AM#)
        Link(dir, "a0.jpg", "Place")
        Try
            ' Edit commits the new name in the grid, and Stored then polls the catalogue until the
            ' name shows up there.
            Edit(Function(f) f.dgvPlaces, "Test Place", "Grid Place")
            Assert.True(Stored("Grid Place", New PlaceTableAdapter(), New PhotoShieldDataSet.PlaceDataTable))
            Assert.Equal({"Photos with Folders: " & dir & " - Places: Grid Place", "a0.jpg"}, Find(Sub(d)
                                                                                              Pick(d.lstFolders, dir)
                                                                                              Pick(d.lstPlaces, "Grid Place")
                                                                                          End Sub))
        Finally
            ' The Finally block renames the entry back, so other tests still find Test Place.
            Edit(Function(f) f.dgvPlaces, "Grid Place", "Test Place")
        End Try
        Assert.True(Stored("Test Place", New PlaceTableAdapter(), New PhotoShieldDataSet.PlaceDataTable))
    End Sub

    <Fact>
    Public Sub AnEntryDeletedInItsGridLeavesTheCatalogue()
        ' An entry that the catalogue holds and the list shows.
        Dim conn As New OleDb.OleDbConnection(PhotoShield.My.MySettings.Default.PhotoShieldConnectionString)
        conn.Open()
        ' The row is inserted straight into the catalogue, then merged into the grid's data set,
        ' so the grid shows a row the catalogue already holds.
        Call New OleDb.OleDbCommand("INSERT INTO Event (EventName) VALUES ('Spare Event')", conn).ExecuteNonQuery()
        conn.Close()
        Dim spare As New PhotoShieldDataSet.EventDataTable
        Call New EventTableAdapter().Fill(spare)
        App.OnUi(Function(f)
                     ' _Event is the event table of the data set behind the grid's binding source.
                     CType(CType(f.dgvEvents.DataSource, BindingSource).DataSource, PhotoShieldDataSet)._Event.Merge(spare)
                     Return True
                 End Function)
        Delete("Spare Event")
        ' With held set to False, Stored waits until the name is gone and reports whether it is
        ' still there.
        Assert.False(Stored("Spare Event", New EventTableAdapter(), New PhotoShieldDataSet.EventDataTable, False))
    End Sub

    ''' <summary>A new folder of photos, catalogued as a download catalogues it.</summary>
    Private Shared Function Catalogue(name As String, ParamArray dates As Date()) As String
        App.Main() ' its start makes a new catalogue
        Dim dir As String = Photos.Make(name, dates)
        Dim catalog As New CCatalog
        ' The folder is created and its ID read back. One photo row is then added per date, named
        ' a0.jpg, a1.jpg and so on in the order of the dates.
        catalog.CreateFolder(dir)
        Dim id As Integer = catalog.GetFolderID(dir)
        For i As Integer = 0 To dates.Length - 1
            catalog.CreatePhoto(id, "a" & i & ".jpg", dates(i))
        Next
        Return dir
    End Function

    Private Shared Function PhotoID(dir As String, file As String) As Integer
        ' Returns the first row found by folder and file name, and throws if the photo is not
        ' catalogued.
        Return New PhotoTableAdapter().GetDataByFolderAndPhoto(New CCatalog().GetFolderID(dir), file)(0).PhotoID
    End Function

    ''' <summary>Links a photo to the seeded "Test ..." entry of a list.</summary>
    Private Shared Sub Link(dir As String, file As String, list As String)
        Select Case list
            ' Entry ID 1 is the Test entry that Seed inserts first into each list of the new
            ' catalogue.
            Case "Event" : Call New PhotoEventTableAdapter().Insert(PhotoID(dir, file), 1)
            Case "Person" : Call New PhotoPersonTableAdapter().Insert(PhotoID(dir, file), 1)
            Case "Place" : Call New PhotoPlaceTableAdapter().Insert(PhotoID(dir, file), 1)
            Case "Keyword" : Call New PhotoKeywordTableAdapter().Insert(PhotoID(dir, file), 1)
        End Select
    End Sub

    Private Shared Sub Describe(dir As String, file As String, text As String)
        Dim adapter As New PhotoTableAdapter
        ' Reads the row by ID, sets Description and writes it back through the adapter's Update.
        Dim rows = adapter.GetDataByPhotoID(PhotoID(dir, file))
        rows(0).Description = text
        adapter.Update(rows)
    End Sub

    ''' <summary>A photo's description and its event, person, place and keyword names.</summary>
    Private Shared Function Properties(dir As String, file As String) As String()
        Dim id As Integer = PhotoID(dir, file)
        Dim photo = New PhotoTableAdapter().GetDataByPhotoID(id)(0)
        Dim names As New List(Of String)
        For Each r As PhotoShieldDataSet.EventsByPhotoRow In New EventsByPhotoTableAdapter().GetDataEventsByPhotoID(id) : names.Add(r.EventName) : Next
        For Each r As PhotoShieldDataSet.PeopleByPhotoRow In New PeopleByPhotoTableAdapter().GetDataPeopleByPhotoID(id) : names.Add(r.PersonName) : Next
        For Each r As PhotoShieldDataSet.PlacesByPhotoRow In New PlacesByPhotoTableAdapter().GetDataPlacesByPhotoID(id) : names.Add(r.PlaceName) : Next
        For Each r As PhotoShieldDataSet.KeywordsByPhotoRow In New KeywordsByPhotoTableAdapter().GetDataKeywordsByPhotoID(id) : names.Add(r.KeywordName) : Next
        ' A null description reads as "", and a photo with no links gives an empty join.
        Return {If(photo.IsDescriptionNull, "", photo.Description), String.Join(", ", names)}
    End Function

    ''' <summary>
    ''' Runs Find on the Catalog screen with the criteria that choose sets in the Find dialog; returns
    ''' the title, then the file names shown.
    ''' </summary>
    Private Shared Function Find(choose As Action(Of frmFind)) As String()
        App.OnUi(Function(f)
                     App.Click(f.ToolStrip1.Items(4))
                     ' Clearing the title lets the wait below tell when this find has filled it
                     ' in.
                     f.txtCatalogFindDesc.Text = ""
                     ' Queued because Find opens its dialog modally. App.Dialog then finds that
                     ' dialog from this thread.
                     f.BeginInvoke(Sub() f.btnFind.PerformClick())
                     Return True
                 End Function)
        Dim dialog As frmFind = App.Dialog(Of frmFind)()
        dialog.Invoke(Sub()
                          choose(dialog)
                          dialog.btnFind.PerformClick()
                      End Sub)
        Dim found As New List(Of String)
        ' Waits up to 300 tries at 100 ms (about 30 s) for the title of this find.
        For i As Integer = 1 To 300
            If App.OnUi(Function(f) f.txtCatalogFindDesc.Text <> "") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        found.Add(App.OnUi(Function(f) f.txtCatalogFindDesc.Text))
        ' Loaded waits for the panel's background loads before the file names are read.
        For Each t As Thumb In Loaded(Function(f) f.PreviewPanel2)
            found.Add(GetOnlyFilename(t.FileName))
        Next
        Return found.ToArray()
    End Function

    Private Shared Sub Pick(list As ListBox, ParamArray names As String())
        For i As Integer = 0 To list.Items.Count - 1
            ' Selects every item whose shown text is among names and keeps any earlier selection.
            ' Names missing from the list are ignored.
            If Array.IndexOf(names, list.GetItemText(list.Items(i))) >= 0 Then list.SetSelected(i, True)
        Next
    End Sub

    ''' <summary>The thumbnails of a preview panel once it has loaded them all.</summary>
    Friend Shared Function Loaded(panel As Func(Of frmMain, PreviewPanel)) As Thumb()
        For i As Integer = 1 To 300
            ' Done once both background workers are idle, since a busy one may still add
            ' thumbnails. After 300 tries (about 30 s) it goes on with whatever is shown.
            If Not App.OnUi(Function(f) panel(f).BackgroundWorker1.IsBusy OrElse panel(f).BackgroundWorker2.IsBusy) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return App.OnUi(Function(f) Thumbs(panel(f)))
    End Function

    Private Shared Function Thumbs(panel As PreviewPanel) As Thumb()
        Dim list As New List(Of Thumb)
        ' Every control in the flow panel is cast to Thumb, so a control of any other type would
        ' throw.
        For Each c As Control In panel.FlowLayoutPanel1.Controls
            list.Add(CType(c, Thumb))
        Next
        Return list.ToArray()
    End Function

    ''' <summary>Clicks a thumbnail as the mouse does.</summary>
    Private Shared Sub ClickOn(t As Thumb)
        ' OnClick is protected, so it is called through reflection to raise Click as a mouse click
        ' would.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>The colour at the middle of a thumbnail as drawn on screen.</summary>
    Private Shared Function Pixel(t As Thumb) As String
        Using bmp As New Drawing.Bitmap(t.Width, t.Height)
            t.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, t.Width, t.Height))
            Dim c As Drawing.Color = bmp.GetPixel(t.Width \ 2, t.Height \ 2)
            ' Rounds each channel to the nearest ten. For example, 83 gives 80, and 125 gives
            ' 12.5, which Math.Round takes to the even 12, so 120.
            Return Math.Round(c.R / 10) * 10 & "," & Math.Round(c.G / 10) * 10 & "," & Math.Round(c.B / 10) * 10
        End Using
    End Function

    ''' <summary>Shows a list grid on the Manage Lists tab and gives the row whose name is name.</summary>
    Private Shared Function GridRow(f As frmMain, grid As DataGridView, name As String) As DataGridViewRow
        App.Click(f.ToolStrip1.Items(4))
        f.TabControl1.SelectedTab = f.TabPage3
        f.TabControl2.SelectedTab = CType(grid.Parent, TabPage)
        ' First throws when no row's cell 1 equals name.
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(1).Value) = name)
    End Function

    ''' <summary>Types a new name over an entry's name in its grid, as a user does, and leaves the cell.</summary>
    Private Shared Sub Edit(grid As Func(Of frmMain, DataGridView), name As String, newName As String)
        App.OnUi(Function(f)
                     Dim g As DataGridView = grid(f)
                     Dim row As DataGridViewRow = GridRow(f, g, name)
                     ' Making the cell current before BeginEdit(True) puts the edit on that cell.
                     ' EndEdit then commits the new text to the bound row.
                     g.CurrentCell = row.Cells(1)
                     g.BeginEdit(True)
                     g.EditingControl.Text = newName
                     Return g.EndEdit()
                 End Function)
    End Sub

    ''' <summary>Selects an event's row and presses Delete, as a user does.</summary>
    Private Shared Sub Delete(name As String)
        ' Queued with BeginInvoke so that OnUi returns at once and the delete runs later on the UI
        ' thread.
        App.OnUi(Function(f) f.BeginInvoke(Sub()
                                                Dim row As DataGridViewRow = GridRow(f, f.dgvEvents, name)
                                                f.dgvEvents.CurrentCell = row.Cells(1)
                                                row.Selected = True
                                                ' ProcessDeleteKey is non-public. Invoking it with
                                                ' Keys.Delete removes the selected row as the key
                                                ' would.
                                                GetType(DataGridView).GetMethod("ProcessDeleteKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.dgvEvents, {Keys.Delete})
                                            End Sub))
    End Sub

    ''' <summary>
    ''' Whether the catalogue's list holds name, once it does (or, with held False, once it does
    ''' not) or after 10 s: the program writes a list once the grid's change is done.
    ''' </summary>
    Private Shared Function Stored(name As String, adapter As Object, table As DataTable, Optional held As Boolean = True) As Boolean
        ' Refills the table from the catalogue on each try until the name's presence equals held,
        ' or 10 s pass. Column 1 holds the name.
        Threading.SpinWait.SpinUntil(Function()
                                          adapter.Fill(table)
                                          Return table.Select().Any(Function(r) CStr(r(1)) = name) = held
                                      End Function, 10000)
        ' The result comes from the last fill, so it reports the state at the end whether the wait
        ' succeeded or timed out.
        Return table.Select().Any(Function(r) CStr(r(1)) = name)
    End Function

    ''' <summary>Runs Catalog Sync on the root folder as a user does, and waits for its end.</summary>
    Private Shared Sub Sync(root As String)
        App.OnUi(Function(f)
                     App.Click(f.ToolStrip1.Items(4))
                     f.TabControl1.SelectedTab = f.TabPage2
                     ' Blanking the status text lets Finished tell this sync's "Catalog..." text
                     ' from an earlier one.
                     f.StatusStrip1.Items("ProgressText").Text = ""
                     f.BeginInvoke(Sub() f.btnCatalogSynch.PerformClick())
                     Return True
                 End Function)
        ' Synch first explains with a box, and once that is answered the folder browser opens.
        Assert.StartsWith("Please select the root folder", App.Answer("OK"))
        App.ChooseFolder(root)
        Finished("Catalog...")
    End Sub

    ''' <summary>Waits until the task that shows text in the status bar has ended.</summary>
    Private Shared Sub Finished(text As String)
        For i As Integer = 1 To 300
            ' Done when the status shows this task's text, that text is hidden and Panel5 is
            ' enabled again. After 300 tries (about 30 s) it returns anyway.
            If App.OnUi(Function(f) f.StatusStrip1.Items("ProgressText").Text = text AndAlso Not f.StatusStrip1.Items("ProgressText").Visible AndAlso f.Panel5.Enabled) Then Exit Sub
            Threading.Thread.Sleep(100)
        Next
    End Sub

    Private Shared Function Status(f As frmMain) As String
        ' The SelectedCount item holds text such as "Selected Count: 1 of 3".
        Return f.StatusStrip1.Items("SelectedCount").Text
    End Function
End Class
