''' <summary>The start: main window, evaluation state, lists from the catalogue.</summary>
Public Class StartTests
    <Fact>
    Public Sub StartsOnTheStartScreenAsEvaluationWithItsListsFromTheCatalogue()
        ' Everything is read in one UI call. Each list is joined with commas by Listed.
        Dim shown = App.OnUi(Function(f) New Object() {App.StartTitle, f.Panel1.Visible, f.btnUpgrade.Visible, f.lblEval.Visible,
                                                     f.lblHelpSerialNumber.Text, Listed(f.lstEvents), Listed(f.lstPeople), Listed(f.lstPlaces), Listed(f.lstKeywords)})
        Assert.Equal("PhotoShield - Start", shown(0))
        Assert.True(CBool(shown(2)))
        Assert.True(CBool(shown(3)))
        Assert.Equal("[Evaluation Version]", shown(4))
        Dim seeded As String() = {"Test Event", "Test Person", "Test Place", "Test Keyword"}
        For i As Integer = 0 To 3
            ' Contains only requires each seeded catalogue entry to be present, so other entries
            ' in a list do not matter.
            Assert.Contains(seeded(i), Split(CStr(shown(5 + i)), ","))
        Next
    End Sub

    <Fact>
    Public Sub TheNineToolbarButtonsBringTheirScreensForward()
        Dim screens = App.OnUi(Function(f)
                                   Dim panels As Panel() = {f.Panel1, f.Panel2, f.Panel3, f.Panel4, f.Panel5, f.Panel6, f.Panel7, f.Panel8, f.Panel9}
                                   Dim seen As New List(Of String)
                                   ' The clicks go from button 8 down to 0, and Insert(0) keeps
                                   ' the results in button order. Ending on button 0 leaves the
                                   ' Start screen in front.
                                   For i As Integer = 8 To 0 Step -1
                                       App.Click(f.ToolStrip1.Items(i))
                                       ' A panel that is not at child index 0 is not in front, and
                                       ' any such panel would add " (hidden)", which the expected
                                       ' titles never include.
                                       seen.Insert(0, f.Text & If(panels(i).Parent.Controls.GetChildIndex(panels(i)) = 0, "", " (hidden)"))
                                   Next
                                   seen.Add(f.lblHelpVersion.Text)
                                   Return seen
                               End Function)
        Assert.Equal({"PhotoShield - Start", "PhotoShield - Download", "PhotoShield - Burn", "PhotoShield - Thumbnail", "PhotoShield - Catalog",
                      "PhotoShield - Print/Edit", "PhotoShield - Share", "PhotoShield - Config", "PhotoShield - Help"}, screens.GetRange(0, 9))
        ' The Help screen's version text must be four dotted numbers.
        Assert.Matches("^\d+\.\d+\.\d+\.\d+$", screens(9))
    End Sub

    <Fact>
    Public Sub TheWebSiteButtonHandsTheSiteToTheDesktopsOpenerAndTheProgramGoesOn()
        Dim click As IAsyncResult = App.OnUi(Function(f)
                                                 ' Item 8 brings up the Help screen, where btnWWW is
                                                 ' clicked by a posted call that EndInvoke then waits
                                                 ' for.
                                                 App.Click(f.ToolStrip1.Items(8))
                                                 Return f.BeginInvoke(Sub() f.btnWWW.PerformClick())
                                             End Function)
        App.Main().EndInvoke(click)
        Assert.True(App.Opens("http://www.DorteTix.example"))
        Assert.True(App.OnUi(Function(f) f.Visible))
    End Sub

    Private Shared Function Listed(list As ListBox) As String
        Dim items As New List(Of String)
        For Each item As Object In list.Items
            ' GetItemText gives each item's text as the ListBox shows it.
            items.Add(list.GetItemText(item))
        Next
        Return Join(items.ToArray(), ",")
    End Function
End Class
