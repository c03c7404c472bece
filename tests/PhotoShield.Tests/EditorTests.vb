Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Threading

''' <summary>Pictures made for the tests, in folders from Photos.Folder, and the steps a user takes to bring them to the editor.</summary>
Friend Module Pictures
    ''' <summary>The colours of a drawn photo's quarters: top left, top right, bottom left, bottom right.</summary>
    Public ReadOnly Quarters As Color() = {Color.FromArgb(200, 60, 60), Color.FromArgb(60, 160, 60), Color.FromArgb(60, 60, 200), Color.FromArgb(200, 200, 60)}

    ''' <summary>A 300 x 200 picture of the four quarters: PNG for a .png name, else JPEG.</summary>
    Public Function Draw(dir As String, name As String) As String
        Dim file As String = Path.Combine(dir, name)
        Using bmp As New Bitmap(300, 200), g As Graphics = Graphics.FromImage(bmp)
            For q As Integer = 0 To 3
                Using b As New SolidBrush(Quarters(q))
                    ' Quarter q goes in column q Mod 2 and row q \ 2. For example, q = 3 fills 150
                    ' x 100 at (150, 100), the bottom right.
                    g.FillRectangle(b, (q Mod 2) * 150, (q \ 2) * 100, 150, 100)
                End Using
            Next
            ' The test for ".png" is case-sensitive, so "a.PNG" would be saved as JPEG.
            bmp.Save(file, If(name.EndsWith(".png"), ImageFormat.Png, ImageFormat.Jpeg))
        End Using
        Return file
    End Function

    ''' <summary>The colour of a picture file at the fractions (fx, fy) of its width and height.</summary>
    Public Function FileColor(file As String, fx As Double, fy As Double) As Color
        Using b As New Bitmap(file)
            ' Fractions scale by size minus one, so 1.0 lands on the last pixel. On a 300-wide
            ' picture, 0.25 gives CInt(74.75) = 75.
            Return b.GetPixel(CInt(fx * (b.Width - 1)), CInt(fy * (b.Height - 1)))
        End Using
    End Function

    ''' <summary>The colour shown at the fractions (fx, fy) of the picture in an imaging control (on its thread).</summary>
    Public Function ShownColor(lead As AxLEADLib.AxLEAD, fx As Double, fy As Double) As Color
        ' The whole control is drawn into a bitmap and sampled relative to its destination
        ' rectangle, so a fraction follows the picture at any zoom or offset.
        Using b As New Bitmap(lead.Width, lead.Height)
            lead.DrawToBitmap(b, New Rectangle(0, 0, lead.Width, lead.Height))
            Return b.GetPixel(CInt(lead.DstLeft + fx * lead.DstWidth), CInt(lead.DstTop + fy * lead.DstHeight))
        End Using
    End Function

    ''' <summary>True when each channel is within 16 of the expected one (JPEG moves flat colours a little).</summary>
    Public Function Near(expected As Color, actual As Color) As Boolean
        ' The expected byte is widened with CInt so the subtraction runs in Integer and may go
        ' negative.
        Return Math.Abs(CInt(expected.R) - actual.R) <= 16 AndAlso Math.Abs(CInt(expected.G) - actual.G) <= 16 AndAlso Math.Abs(CInt(expected.B) - actual.B) <= 16
    End Function

    ''' <summary>
    ''' Shows a folder on the Print/Edit (5) or Share (6) screen as browsing to it does, waits for its
    ''' previews and selects them all.
    ''' </summary>
    Public Sub ShowFolder(screen As Integer, dir As String, count As Integer)
        ' Retries every 200 ms for up to 30 seconds. Each try sets the folder box and clicks the
        ' screen, and succeeds only when the panel is idle and shows exactly count thumbnails.
        Dim until As Date = Now.AddSeconds(30)
        Do While Not App.OnUi(Function(f)
                                  Dim panel As PhotoShield.PreviewPanel = If(screen = 5, f.PreviewPanel1, f.PreviewPanel3)
                                  Dim box As TextBox = If(screen = 5, f.txtPrintFolder, f.txtShareFolder)
                                  box.Text = dir
                                  App.Click(f.ToolStrip1.Items(screen))
                                  Dim thumbs = panel.FlowLayoutPanel1.Controls.Cast(Of PhotoShield.Thumb)()
                                  ' StartsWith(dir) rejects thumbnails still showing from a folder
                                  ' opened earlier.
                                  If panel.Busy OrElse thumbs.Count <> count OrElse Not thumbs.All(Function(t) t.FileName.StartsWith(dir)) Then Return False
                                  ' Select All comes only after the check, so the selection is
                                  ' this folder's photos.
                                  CType(If(screen = 5, f.btnSelectAllPrint, f.btnSelectAllShare), Button).PerformClick()
                                  Return True
                              End Function)
            Assert.True(Now < until, "no previews of " & dir)
            Thread.Sleep(200)
        Loop
    End Sub

    ''' <summary>Edit Selected on the Print/Edit screen for a folder's photos, with a print size; gives the editor.</summary>
    Public Function OpenEditor(dir As String, count As Integer, Optional size As Integer = 2) As PhotoShield.frmEditor
        ShowFolder(5, dir, count)
        App.OnUi(Function(f)
                     ' The tests use index 2, the default, for 4x6 and index 4 for 5x7, which is
                     ' the ratio the crop band is held to.
                     f.cmbPrintSize.SelectedIndex = size
                     ' The Edit click is posted so that OnUi returns before the editor opens;
                     ' App.Dialog then waits for the editor to appear.
                     Return f.BeginInvoke(Sub() f.btnEdit.PerformClick())
                 End Function)
        Return App.Dialog(Of PhotoShield.frmEditor)()
    End Function

    ''' <summary>Closes a window as its close box does, answers a prompt if one comes, and gives the prompt's text.</summary>
    Public Function CloseWindow(w As Form, Optional answer As String = "No") As String
        ' The close is posted rather than called, so a save prompt raised while closing does not
        ' block this thread. Each pass waits up to a second for a prompt, and answering stops once
        ' one has come.
        w.BeginInvoke(Sub() w.Close())
        Dim text As String = Nothing
        Dim until As Date = Now.AddSeconds(30)
        Do While Not w.IsDisposed
            Assert.True(Now < until, w.Text & " stays open")
            If text Is Nothing Then text = App.Answer(answer, 1)
        Loop
        ' This is Nothing when no prompt appeared, which the tests use to show that nothing was
        ' marked changed.
        Return text
    End Function

    ''' <summary>A left-button drag over the picture of an imaging control, between fractions of the picture.</summary>
    Public Sub Drag(lead As AxLEADLib.AxLEAD, fx1 As Double, fy1 As Double, fx2 As Double, fy2 As Double)
        ' OnMouseDown and the others are protected members of Control, so they are called by
        ' reflection. Fractions map to pixels as in ShownColor.
        Dim mouse = Sub(name As String, fx As Double, fy As Double) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lead,
                        {New MouseEventArgs(MouseButtons.Left, 1, CInt(lead.DstLeft + fx * lead.DstWidth), CInt(lead.DstTop + fy * lead.DstHeight), 0)})
        mouse("OnMouseDown", fx1, fy1)
        ' A move to the midpoint comes before the end point. With equal start and end points, the
        ' drag makes a band of no size, as a click would.
        mouse("OnMouseMove", (fx1 + fx2) / 2, (fy1 + fy2) / 2)
        mouse("OnMouseMove", fx2, fy2)
        mouse("OnMouseUp", fx2, fy2)
    End Sub
End Module

''' <summary>The photo editor.</summary>
Public Class EditorTests
    ''' <summary>
    ''' Opens two photos in the editor. seen collects the file list and status bar (0-3), the fit
    ''' checks (4-7), the width at each zoom (8-15) and the Pan and Magnify toggles (16-19).
    ''' </summary>
    <Fact>
    Public Sub EditSelectedShowsTheSelectedPhotosWithTheirDetailsFittedAndAtEachZoom()
        Dim dir As String = Photos.Folder("PSEditView")
        Dim a As String = Pictures.Draw(dir, "a.jpg")
        Pictures.Draw(dir, "b.jpg")
        Dim ed = Pictures.OpenEditor(dir, 2)
        ' Everything is gathered in one Invoke and asserted only after the editor closes, so a
        ' failed check does not leave the window open.
        Dim seen As List(Of Object) = ed.Invoke(Function()
                                                    ed.ToolStripComboFiles.SelectedItem = "a.jpg"
                                                    Dim r As New List(Of Object) From {
                                                        Join(ed.ToolStripComboFiles.Items.Cast(Of String).OrderBy(Function(s) s).ToArray(), ","),
                                                        ed.StatusStrip1.Items(0).Text, ed.StatusStrip1.Items(1).Text, ed.StatusStrip1.Items(2).Text,
                                                        ed.Panel1.Width - ed.AxLEAD1.Width <= 10 AndAlso ed.Panel1.Height - ed.AxLEAD1.Height <= 10,
                                                        ed.AxLEAD1.DstWidth = ed.AxLEAD1.Width OrElse ed.AxLEAD1.DstHeight = ed.AxLEAD1.Height,
                                                        Pictures.Near(Pictures.Quarters(0), Pictures.ShownColor(ed.AxLEAD1, 0.25, 0.25)),
                                                        Pictures.Near(Pictures.Quarters(3), Pictures.ShownColor(ed.AxLEAD1, 0.75, 0.75))}
                                                    ' Zoom entries 1 to 8 give DstWidth as 300 times the
                                                    ' percentage; for example, 150% gives 450. Index 0
                                                    ' is set again at the end.
                                                    For i As Integer = 1 To ed.ToolStripComboZoom.Items.Count - 1
                                                        ed.ToolStripComboZoom.SelectedIndex = i
                                                        r.Add(ed.ToolStripComboZoom.Text & "=" & ed.AxLEAD1.DstWidth)
                                                    Next
                                                    ' Each button is clicked twice, so it checks and
                                                    ' then unchecks, giving True, False for both.
                                                    For Each item As ToolStripButton In {ed.ToolStripPan, ed.ToolStripPan, ed.ToolStripMag, ed.ToolStripMag}
                                                        App.Click(item)
                                                        r.Add(item.Checked)
                                                    Next
                                                    ed.ToolStripMenuViewHistogram.PerformClick()
                                                    ed.ToolStripComboZoom.SelectedIndex = 0
                                                    Return r
                                                End Function)
        ' Viewing, zooming, toggling and the histogram mark nothing changed, so closing raises no
        ' prompt.
        Assert.Null(Pictures.CloseWindow(ed))
        ' The size is the file length over 1024 to two decimals; for example, 5120 bytes shows
        ' "5.00 KB".
        Assert.Equal(New Object() {"a.jpg,b.jpg", Format(File.GetLastWriteTime(a), "MMM d, yyyy h:mm"), Format(New FileInfo(a).Length / 1024, "0.00") & " KB", "300 x 200"}, seen.GetRange(0, 4).ToArray())
        Assert.Equal(New Object() {True, True, True, True}, seen.GetRange(4, 4).ToArray())
        Assert.Equal(New Object() {"400%=1200", "200%=600", "150%=450", "100%=300", "75%=225", "50%=150", "25%=75", "10%=30"}, seen.GetRange(8, 8).ToArray())
        Assert.Equal(New Object() {True, False, True, False}, seen.GetRange(16, 4).ToArray())
    End Sub

    <Fact>
    Public Sub TheEditorWindowComesBackWithTheSizeAndPlaceItWasClosedWith()
        Dim dir As String = Photos.Folder("PSEditWindow")
        Pictures.Draw(dir, "a.jpg")
        Dim ed = Pictures.OpenEditor(dir, 1)
        Dim before As Rectangle = ed.Invoke(Function() ed.Bounds)
        ' The editor is moved and resized, closed, and reopened; the new window should come back
        ' with those bounds.
        ed.Invoke(Sub() ed.Bounds = New Rectangle(20, 30, 900, 650))
        Pictures.CloseWindow(ed)
        ed = Pictures.OpenEditor(dir, 1)
        Dim after As Rectangle = ed.Invoke(Function() ed.Bounds)
        ' The first bounds are put back before closing, so later editors open where they did
        ' before.
        ed.Invoke(Sub() ed.Bounds = before)
        Pictures.CloseWindow(ed)
        Assert.Equal(New Rectangle(20, 30, 900, 650), after)
    End Sub

    <Fact>
    Public Sub AdjustRedEyeAndCropChangeThePictureWhenConfirmed()
        Dim dir As String = Photos.Folder("PSEditRetouch")
        Pictures.Draw(dir, "a.jpg")
        Dim ed = Pictures.OpenEditor(dir, 1)
        ' Adjust: brightness +50 and contrast +20 (the sliders give half their value), then OK.
        ed.BeginInvoke(Sub() App.Click(ed.ToolStripAdjust))
        ' App.Dialog waits for the Adjust window that the posted click opens.
        Dim adj = App.Dialog(Of PhotoShield.frmAdjust)()
        adj.Invoke(Sub()
                       adj.TrackBar1.Value = 100
                       adj.TrackBar2.Value = 40
                       adj.btnOK.PerformClick()
                   End Sub)
        ' Waits until the dialog is gone, so the adjustment has been applied before the picture is
        ' sampled.
        Do While Not adj.IsDisposed
            Thread.Sleep(100)
        Loop
        Dim adjusted As Color = ed.Invoke(Function() Pictures.ShownColor(ed.AxLEAD1, 0.25, 0.25))
        ' Red Eye: an ellipse marked in the reddish quarter turns its red grey; OK and Cancel show meanwhile.
        Dim redEye As List(Of Object) = ed.Invoke(Function()
                                                      ' Restore first, so Red Eye works on the picture as
                                                      ' loaded rather than the adjusted one.
                                                      App.Click(ed.ToolStripRestore)
                                                      App.Click(ed.ToolStripRedEye)
                                                      ' While marking, OK and Cancel show and Save is
                                                      ' hidden; after OK, OK is hidden again.
                                                      Dim r As New List(Of Object) From {ed.ToolStripOK.Visible, ed.ToolStripCancel.Visible, ed.ToolStripSave.Visible}
                                                      Pictures.Drag(ed.AxLEAD1, 0.1, 0.1, 0.4, 0.4)
                                                      App.Click(ed.ToolStripOK)
                                                      ' The point at 0.25 lies inside the ellipse marked
                                                      ' from 0.1 to 0.4 and should turn grey. The point at
                                                      ' 0.02 lies outside it and keeps the first quarter's
                                                      ' colour.
                                                      r.AddRange({ed.ToolStripOK.Visible, Pictures.ShownColor(ed.AxLEAD1, 0.25, 0.25), Pictures.ShownColor(ed.AxLEAD1, 0.02, 0.02)})
                                                      Return r
                                                  End Function)
        ' Crop: a band dragged over the picture is held to 4x6 and the picture cut to it.
        Dim cropped As SizeF = ed.Invoke(Function()
                                             App.Click(ed.ToolStripCrop)
                                             ' The drag spans 150 x 160 px of the 300 x 200
                                             ' picture. Held to 1.5 wide for 1 high, the cut is
                                             ' about 150 x 100, within the asserted 145 to 155
                                             ' width.
                                             Pictures.Drag(ed.AxLEAD1, 0.1, 0.1, 0.6, 0.9)
                                             App.Click(ed.ToolStripOK)
                                             Return New SizeF(ed.AxLEAD1.BitmapWidth, ed.AxLEAD1.BitmapHeight)
                                         End Function)
        Pictures.CloseWindow(ed)
        Assert.True(Pictures.Near(Color.FromArgb(253, 166, 166), adjusted), adjusted.ToString)
        Assert.Equal(New Object() {True, True, False, False}, redEye.GetRange(0, 4).ToArray())
        Assert.True(Pictures.Near(Color.FromArgb(128, 128, 128), redEye(4)), redEye(4).ToString)
        Assert.True(Pictures.Near(Pictures.Quarters(0), redEye(5)), redEye(5).ToString)
        Assert.InRange(cropped.Width, 145, 155)
        Assert.InRange(cropped.Width / cropped.Height, 1.48, 1.52)
    End Sub

    <Fact>
    Public Sub TheCropBandIsHeldToThePrintRatioUnlessShiftIsHeld()
        Dim dir As String = Photos.Folder("PSEditRatio")
        Pictures.Draw(dir, "a.jpg")
        ' Print size 4 holds the crop band to 5x7.
        Dim ed = Pictures.OpenEditor(dir, 1, 4)
        Dim bands As List(Of SizeF) = ed.Invoke(Function()
                                                    Dim r As New List(Of SizeF)
                                                    App.Click(ed.ToolStripCrop)
                                                    ' 5x7: 7 / 5 wide for 1 high; dragged up and to the left too.
                                                    For Each d In New Double()() {New Double() {0.1, 0.1, 0.9, 0.9}, New Double() {0.9, 0.9, 0.1, 0.1}}
                                                        Pictures.Drag(ed.AxLEAD1, d(0), d(1), d(2), d(3))
                                                        ' The band size is read right after each drag. The
                                                        ' reversed drag keeps negative width and height,
                                                        ' while the ratio stays near 1.4.
                                                        r.Add(New SizeF(ed.AxLEAD1.RubberBandWidth, ed.AxLEAD1.RubberBandHeight))
                                                    Next
                                                    ' With Shift the band is left as the mouse drew it.
                                                    ed.AxLEAD1.SetRubberBandRect(10, 10, 200, 200)
                                                    ' The editor's MouseMoveEvent handler is called
                                                    ' directly by reflection with an event for (210,
                                                    ' 210); with Shift, the 200 x 200 band set above
                                                    ' must stay as it is.
                                                    GetType(PhotoShield.frmEditor).GetMethod("AxLEAD1_MouseMoveEvent", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ed, {ed.AxLEAD1, New AxLEADLib._DLeadEvents_MouseMoveEvent(1, 1, 210, 210)})
                                                    r.Add(New SizeF(ed.AxLEAD1.RubberBandWidth, ed.AxLEAD1.RubberBandHeight))
                                                    ' Cancel drops the band, so closing has nothing to
                                                    ' ask.
                                                    App.Click(ed.ToolStripCancel)
                                                    Return r
                                                End Function)
        Pictures.CloseWindow(ed)
        Assert.InRange(bands(0).Width / bands(0).Height, 1.38, 1.42)
        Assert.InRange(bands(1).Width / bands(1).Height, 1.38, 1.42)
        Assert.True(bands(1).Width < 0 AndAlso bands(1).Height < 0)
        Assert.Equal(New SizeF(200, 200), bands(2))
    End Sub

    <Fact>
    Public Sub CancelOrNoRegionLeavesThePictureAsItWas()
        Dim dir As String = Photos.Folder("PSEditCancel")
        Pictures.Draw(dir, "a.jpg")
        Dim ed = Pictures.OpenEditor(dir, 1)
        ed.BeginInvoke(Sub() App.Click(ed.ToolStripAdjust))
        Dim adj = App.Dialog(Of PhotoShield.frmAdjust)()
        adj.Invoke(Sub()
                       ' Brightness fully down and then Cancel: the first quarter must still show
                       ' its drawn colour.
                       adj.TrackBar1.Value = -100
                       adj.btnCancel.PerformClick()
                   End Sub)
        Do While Not adj.IsDisposed
            Thread.Sleep(100)
        Loop
        Dim shown As Color = ed.Invoke(Function() Pictures.ShownColor(ed.AxLEAD1, 0.25, 0.25))
        ' OK with no region marked, or with a band of no size (a click), asks for one.
        Dim asked As New List(Of String)
        For Each tool In {ed.ToolStripRedEye, ed.ToolStripCrop}
            ' A drag with equal start and end marks a band of no size.
            ed.Invoke(Sub()
                          App.Click(tool)
                          Pictures.Drag(ed.AxLEAD1, 0.5, 0.5, 0.5, 0.5)
                      End Sub)
            ' OK is posted because it raises a message box, which would block Invoke. App.Answer
            ' reads that box and dismisses it, and Cancel then leaves the tool.
            ed.BeginInvoke(Sub() App.Click(ed.ToolStripOK))
            asked.Add(App.Answer("OK"))
            ed.Invoke(Sub() App.Click(ed.ToolStripCancel))
        Next
        ' Width 300 means nothing was cut, and Save shows again once the tool is left.
        Dim after As Object() = ed.Invoke(Function() New Object() {Pictures.ShownColor(ed.AxLEAD1, 0.25, 0.25), ed.AxLEAD1.BitmapWidth, ed.ToolStripSave.Visible})
        Assert.Null(Pictures.CloseWindow(ed))
        Assert.True(Pictures.Near(Pictures.Quarters(0), shown), shown.ToString)
        Assert.StartsWith("You must first select the region of the image that has Red Eye", asked(0))
        Assert.StartsWith("You must first select the region of the image to crop", asked(1))
        Assert.True(Pictures.Near(Pictures.Quarters(0), after(0)))
        Assert.Equal(New Object() {300.0F, True}, {after(1), after(2)})
    End Sub

    <Fact>
    Public Sub TheDirectColorAndEffectsItemsChangeThePictureAndTheCancelledDialogsLeaveIt()
        Dim dir As String = Photos.Folder("PSEditItems")
        ' A PNG keeps the drawn quarters exact in the file, so the expected colours are not
        ' shifted by JPEG.
        Pictures.Draw(dir, "a.png")
        Dim ed = Pictures.OpenEditor(dir, 1)
        Dim dialogs As ToolStripMenuItem() = {ed.ToolStripMenuBright, ed.ToolStripMenuContrast, ed.ToolStripMenuHue, ed.ToolStripMenuSaturation, ed.ToolStripMenuGamma,
            ed.ToolStripMenuBalance, ed.ToolStripMenuHistoContrast, ed.ToolStripMenuColorRes, ed.ToolStripMenuGrayScale2, ed.ToolStripMenuColoredGray,
            ed.ToolStripMenuRemapIntensity, ed.ToolStripMenuRemapHue, ed.ToolStripMenuShear, ed.ToolStripMenuSharpen, ed.ToolStripMenuUnsharpen,
            ed.ToolStripMenuGaussBlur, ed.ToolStripMenuMotionBlur, ed.ToolStripMenuAverageBlur, ed.ToolStripMenuAntiAlias, ed.ToolStripMenuAddNoise,
            ed.ToolStripMenuMedian, ed.ToolStripMenuSolarize, ed.ToolStripMenuPosterize, ed.ToolStripMenuMosaic, ed.ToolStripMenuOilify, ed.ToolStripMenuEdgeDetect}
        ' Each dialog item is expected to leave the first quarter as drawn, so unchanged must list
        ' every item in order.
        Dim unchanged As List(Of String) = ed.Invoke(Function()
                                                         Dim r As New List(Of String)
                                                         For Each item In dialogs
                                                             item.PerformClick()
                                                             If Pictures.Near(Pictures.Quarters(0), Pictures.ShownColor(ed.AxLEAD1, 0.25, 0.25)) Then r.Add(item.Text)
                                                         Next
                                                         Return r
                                                     End Function)
        ' Not marked as changed: closing asks nothing.
        Dim asked As String = Pictures.CloseWindow(ed)
        ed = Pictures.OpenEditor(dir, 1)
        ' Each direct item on the photo as loaded: the colour then shown in its top left quarter.
        Dim direct As New Dictionary(Of ToolStripMenuItem, Color) From {
            {ed.ToolStripMenuInvert, Color.FromArgb(55, 195, 195)}, {ed.ToolStripMenuGrayscale, Color.FromArgb(102, 102, 102)},
            {ed.ToolStripMenuAutoContrast, Color.FromArgb(255, 0, 0)}, {ed.ToolStripMenuAutoBright, Color.FromArgb(183, 43, 43)},
            {ed.ToolStripMenuFlip, Pictures.Quarters(2)}, {ed.ToolStripMenuReverse, Pictures.Quarters(1)}, {ed.ToolStripMenuRotate, Pictures.Quarters(2)}}
        Dim shown As List(Of String) = ed.Invoke(Function()
                                                     Dim r As New List(Of String)
                                                     For Each item In direct.Keys
                                                         ' Restore before each item, so each one acts on the
                                                         ' photo as loaded. A mismatch appends the colour
                                                         ' seen, so the failed assertion shows it.
                                                         App.Click(ed.ToolStripRestore)
                                                         item.PerformClick()
                                                         Dim c As Color = Pictures.ShownColor(ed.AxLEAD1, 0.25, 0.25)
                                                         r.Add(item.Text & If(Pictures.Near(direct(item), c), "", " " & c.ToString))
                                                     Next
                                                     ' The size is read after the last item added,
                                                     ' Rotate, which swaps the sides to 200 x 300.
                                                     r.Add(ed.AxLEAD1.BitmapWidth & " x " & ed.AxLEAD1.BitmapHeight)
                                                     Return r
                                                 End Function)
        ' The direct items mark the photo changed, so closing asks to save; the answer No discards
        ' the changes.
        Assert.StartsWith("Do you want to save your changes to 'a.png' before exiting?", Pictures.CloseWindow(ed, "No"))
        Assert.Equal(dialogs.Select(Function(i) i.Text), unchanged)
        Assert.Null(asked)
        Assert.Equal(direct.Keys.Select(Function(i) i.Text).Concat({"200 x 300"}), shown)
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditedCopyBesideTheOriginalWhichRestoreAndTheNextOpeningBringBack()
        Dim dir As String = Photos.Folder("PSEditSave")
        Dim a As String = Pictures.Draw(dir, "a.jpg")
        Dim original As Byte() = File.ReadAllBytes(a)
        Dim ed = Pictures.OpenEditor(dir, 1)
        Dim restored As Color = ed.Invoke(Function()
                                              ' Flip, then Save, writes the copy. Invert after the
                                              ' save, then Restore, brings back the saved flipped
                                              ' picture, which has the bottom-left colour at the
                                              ' top left.
                                              ed.ToolStripMenuFlip.PerformClick()
                                              App.Click(ed.ToolStripSave)
                                              ed.ToolStripMenuInvert.PerformClick()
                                              App.Click(ed.ToolStripRestore)
                                              Return Pictures.ShownColor(ed.AxLEAD1, 0.25, 0.25)
                                          End Function)
        Dim asked As String = Pictures.CloseWindow(ed)
        ' The saved copy sits beside a.jpg as a__PS.JPEG.
        Dim copy As String = Path.Combine(dir, "a__PS.JPEG")
        ed = Pictures.OpenEditor(dir, 1)
        ' On reopening, the editor shows the copy, and the status bar gives the copy's size rather
        ' than the original's.
        Dim reopened As Object() = ed.Invoke(Function() New Object() {Pictures.ShownColor(ed.AxLEAD1, 0.25, 0.25), ed.StatusStrip1.Items(1).Text})
        Pictures.CloseWindow(ed)
        Assert.True(Pictures.Near(Pictures.Quarters(2), Pictures.FileColor(copy, 0.25, 0.25)))
        ' In the copy, the top-left sample has quarter 2 and the bottom-left sample has quarter 0,
        ' which shows the copy is flipped top to bottom.
        Assert.True(Pictures.Near(Pictures.Quarters(0), Pictures.FileColor(copy, 0.25, 0.75)))
        ' Saving never writes to the original; its bytes match those read before editing.
        Assert.Equal(original, File.ReadAllBytes(a))
        Assert.True(Pictures.Near(Pictures.Quarters(2), restored), restored.ToString)
        Assert.Null(asked)
        Assert.True(Pictures.Near(Pictures.Quarters(2), reopened(0)))
        Assert.Equal(Format(New FileInfo(copy).Length / 1024, "0.00") & " KB", reopened(1))
    End Sub

    <Fact>
    Public Sub SwitchingPhotosOrClosingWithUnsavedChangesAsksWhetherToSave()
        Dim dir As String = Photos.Folder("PSEditPrompt")
        Pictures.Draw(dir, "a.jpg")
        Pictures.Draw(dir, "b.jpg")
        Dim ed = Pictures.OpenEditor(dir, 2)
        ' The selection is posted because the save prompt would block Invoke. The prompt is then
        ' answered and the picture polled for up to 5 seconds until the other photo shows as
        ' drawn. With Cancel, polling stops at the first look, since the flipped photo stays.
        Dim switchTo = Function(name As String, answer As String) As String
                           ed.BeginInvoke(Sub() ed.ToolStripComboFiles.SelectedIndex = ed.ToolStripComboFiles.Items.IndexOf(name))
                           Dim text As String = App.Answer(answer)
                           Dim shown As String = Nothing
                           For i As Integer = 1 To 50 ' the other photo loads once the box has closed
                               shown = ed.Invoke(Function() If(Pictures.Near(Pictures.Quarters(2), Pictures.ShownColor(ed.AxLEAD1, 0.25, 0.25)), "flipped ", "as drawn "))
                               If shown = "as drawn " OrElse answer = "Cancel" Then Exit For
                               Thread.Sleep(100)
                           Next
                           Return shown & Left(text, 60)
                       End Function
        ed.Invoke(Sub()
                      ed.ToolStripComboFiles.SelectedItem = "a.jpg"
                      ed.ToolStripMenuFlip.PerformClick()
                  End Sub)
        Dim answers As New List(Of String) From {switchTo("b.jpg", "Cancel"), switchTo("b.jpg", "No")}
        ' Answering No writes no copy of a.jpg; the Boolean enters the list as "False".
        answers.Add(File.Exists(Path.Combine(dir, "a__PS.JPEG")))
        ed.Invoke(Sub() ed.ToolStripMenuFlip.PerformClick())
        ' b.jpg is flipped and then left with Yes, so b__PS.JPEG is written.
        answers.Add(switchTo("a.jpg", "Yes"))
        ed.Invoke(Sub() ed.ToolStripMenuFlip.PerformClick())
        ' a.jpg is flipped again and closed with Yes, so a__PS.JPEG is written on exit.
        answers.Add(Left(Pictures.CloseWindow(ed, "Yes"), 60))
        ' Cancel goes on editing the flipped photo; No and Yes load the other one as drawn.
        Assert.Equal({"flipped Do you want to save your changes to 'a.jpg' before editing a",
                      "as drawn Do you want to save your changes to 'a.jpg' before editing a", "False",
                      "as drawn Do you want to save your changes to 'b.jpg' before editing a",
                      "Do you want to save your changes to 'a.jpg' before exiting? "}, answers)
        Assert.True(Pictures.Near(Pictures.Quarters(2), Pictures.FileColor(Path.Combine(dir, "b__PS.JPEG"), 0.25, 0.25)))
        Assert.True(Pictures.Near(Pictures.Quarters(2), Pictures.FileColor(Path.Combine(dir, "a__PS.JPEG"), 0.25, 0.25)))
    End Sub
End Class
