Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Threading

''' <summary>The slide show.</summary>
Public Class SlideShowTests
    ''' <summary>Slide Show on the Share screen for a folder's photos; gives the show once its first photo is on.</summary>
    Private Shared Function StartShow(dir As String, count As Integer) As PhotoShield.frmSlideShow
        ' The show is started by a posted click, so this thread can go on to wait for its form.
        Pictures.ShowFolder(6, dir, count)
        App.OnUi(Function(f)
                     f.optSlideShow.Checked = True
                     Return f.BeginInvoke(Sub() f.btnSlideShow.PerformClick())
                 End Function)
        Dim show = App.Dialog(Of PhotoShield.frmSlideShow)()
        ' Bitmap stays 0 until the first photo is loaded. The polling goes through Invoke because
        ' the control belongs to the UI thread.
        Do While show.Invoke(Function() show.AxLEAD1.Bitmap) = 0
            Thread.Sleep(100)
        Loop
        Return show
    End Function

    ''' <summary>Exit on the show's toolbar; waits until the program has closed it.</summary>
    Private Shared Sub ExitShow(show As PhotoShield.frmSlideShow)
        ' The exit click runs on the show's thread. The loop then waits for the program itself to
        ' dispose the form.
        show.Invoke(Sub() App.Click(show.ToolStripButtonExit))
        Do While Not show.IsDisposed
            Thread.Sleep(100)
        Loop
    End Sub

    <Fact>
    Public Sub SlideShowShowsTheSelectedPhotosFullScreenAndKeepsItsSpeedAndEffect()
        Dim dir As String = Photos.Folder("PSShow")
        Pictures.Draw(dir, "a.jpg")
        Pictures.Draw(dir, "b.jpg")
        Dim show = StartShow(dir, 2)
        ' One Invoke keeps every click in order on the UI thread. Entries 0 to 3 are speed,
        ' border, fill and colour, 4 is the first photo's status, and 5 to 8 are after Next, Next,
        ' Prev and Prev.
        Dim seen As List(Of Object) = show.Invoke(Function()
                                                      Dim r As New List(Of Object) From {show.ToolStripComboBoxSpeed.Text, show.FormBorderStyle, show.AxLEAD1.Bounds = show.ClientRectangle OrElse show.AxLEAD1.Dock = DockStyle.Fill,
                                                          Pictures.Near(Pictures.Quarters(0), Pictures.ShownColor(show.AxLEAD1, 0.25, 0.25)), show.StatusStrip1.Items(0).Text}
                                                      For Each button In {show.ToolStripButtonNext, show.ToolStripButtonNext, show.ToolStripButtonPrev}
                                                          App.Click(button)
                                                          r.Add(show.StatusStrip1.Items(0).Text)
                                                      Next
                                                      show.ToolStripComboBoxSpeed.SelectedIndex = 0
                                                      ' Trace from the first photo: Next gives the second,
                                                      ' Next wraps to the first, and Prev wraps back to
                                                      ' the second. This Prev, after speed index 0 is set,
                                                      ' gives the first again.
                                                      App.Click(show.ToolStripButtonPrev)
                                                      r.Add(show.StatusStrip1.Items(0).Text)
                                                      Return r
                                                  End Function)
        ' Fast: the next photo comes by itself 2 s later.
        Thread.Sleep(2600)
        ' Entry 0 must be the second photo, which the show reached by itself from the first at
        ' speed index 0.
        Dim later As List(Of Object) = show.Invoke(Function()
                                                       Dim r As New List(Of Object) From {show.StatusStrip1.Items(0).Text}
                                                       App.Click(show.ToolStripButtonHideToolbar)
                                                       r.AddRange({show.ToolStrip1.Visible, show.StatusStrip1.Visible})
                                                       ' OnClick is protected, so reflection raises the
                                                       ' picture control's Click as a user's click would.
                                                       ' This brings back both bars that Hide Toolbar
                                                       ' turned off.
                                                       GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(show.AxLEAD1, {EventArgs.Empty})
                                                       r.AddRange({show.ToolStrip1.Visible, show.StatusStrip1.Visible})
                                                       ' These indexes, 2 and 3, are the values that the
                                                       ' saved settings must hold after the exit.
                                                       show.ToolStripComboBoxSpeed.SelectedIndex = 2
                                                       show.ToolStripComboBoxEffects.SelectedIndex = 3
                                                       Return r
                                                   End Function)
        ExitShow(show)
        Dim kept As Integer() = App.OnUi(Function(f) New Integer() {PhotoShield.My.Settings.SlideShowSpeed, PhotoShield.My.Settings.SlideShowEffect})
        ' The settings are reset before any assertion, so a failing test still leaves 1 and 0 for
        ' later tests.
        App.OnUi(Function(f)
                     PhotoShield.My.Settings.SlideShowSpeed = 1
                     PhotoShield.My.Settings.SlideShowEffect = 0
                     Return 0
                 End Function)
        Assert.Equal(New Object() {"Normal", FormBorderStyle.None, True, True}, seen.GetRange(0, 4).ToArray())
        Dim first As String = seen(4), second As String = seen(5)
        Assert.Equal(New Object() {second, first, second, first}, seen.GetRange(5, 4).ToArray())
        ' Sorting shows that the two statuses are the full paths of a.jpg and b.jpg, whatever
        ' order the show used.
        Assert.Equal({dir & "\a.jpg", dir & "\b.jpg"}, {first, second}.OrderBy(Function(s) s))
        Assert.Equal(New Object() {second, False, False, True, True}, later.ToArray())
        Assert.Equal({2, 3}, kept)
    End Sub

    <Fact>
    Public Sub TheShowUsesTheEditedCopyWhereThereIsOneEvenInAFolderNamedWithADot()
        ' The dot in the folder name means the edited copy must be found from the file part of the
        ' path. a__PS.JPEG is 200x300 and filled with Quarters(2).
        Dim dir As String = Photos.Folder("PSShow.Edited")
        Pictures.Draw(dir, "a.jpg")
        Using bmp As New Bitmap(200, 300), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Pictures.Quarters(2))
            bmp.Save(Path.Combine(dir, "a__PS.JPEG"), Imaging.ImageFormat.Jpeg)
        End Using
        Dim show = StartShow(dir, 1)
        Dim seen As Object() = show.Invoke(Function() New Object() {show.AxLEAD1.BitmapWidth, Pictures.ShownColor(show.AxLEAD1, 0.25, 0.25)})
        ExitShow(show)
        ' Width 200 and the Quarters(2) colour match only the edited copy, not a.jpg.
        Assert.Equal(200.0F, seen(0))
        Assert.True(Pictures.Near(Pictures.Quarters(2), seen(1)))
    End Sub
End Class
