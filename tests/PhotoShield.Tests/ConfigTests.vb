Imports System.IO
Imports System.Drawing
Imports System.Linq
Imports System.Runtime.InteropServices
Imports System.Xml.Linq

''' <summary>
''' Auto Start with the steps chosen on the Config screen, the Config screen and its settings kept
''' across a restart, and the Help logo's debug logging.
''' </summary>
Public Class ConfigTests
    <Fact>
    Public Sub TheConfigChoicesAreSavedAsTheyAreMadeAndAdvancedShowsTheAdvancedPanels()
        Dim seen = App.OnUi(Function(f)
                                App.Click(f.ToolStrip1.Items(7))
                                Dim was As Object() = {f.cmbImageMask.SelectedIndex, f.cmbThumbnailSize.SelectedIndex, f.chkAdvanced.Checked, f.chkNotify.Checked, f.chkAutoThumbnail.Checked}
                                f.chkAdvanced.Checked = True
                                Dim r As New List(Of Object) From {f.PanelAdvanced1.Visible, f.PanelAdvanced2.Visible, f.PanelAdvanced3.Visible}
                                f.cmbImageMask.SelectedIndex = 5
                                f.cmbThumbnailSize.SelectedIndex = 2
                                f.chkNotify.Checked = False
                                f.chkAutoThumbnail.Checked = Not f.chkAutoThumbnail.Checked
                                Dim s = PhotoShield.My.Settings
                                r.AddRange({s.Mask, s.ThumbnailSize, s.Notify, s.AutoStart(2) = If(f.chkAutoThumbnail.Checked, "1", "0")})
                                f.cmbImageMask.SelectedIndex = was(0)
                                f.cmbThumbnailSize.SelectedIndex = was(1)
                                f.chkAdvanced.Checked = was(2)
                                f.chkNotify.Checked = was(3)
                                f.chkAutoThumbnail.Checked = was(4)
                                App.Click(f.ToolStrip1.Items(0))
                                Return r
                            End Function)
        Assert.Equal(New Object() {True, True, True, 5, 2, False, True}, seen)
    End Sub

    <Fact>
    Public Sub DoubleClickingTheHelpLogoAndAnsweringYesTurnsOnDebugLoggingForTheSession()
        ' The log's path C:\PhotoShieldLog.txt is read by Mono (MONO_IOMAP=all) as C:/PhotoShieldLog.txt
        ' under the working folder; without a folder C: there, nothing is written.
        Dim log As String = Path.Combine(Environment.CurrentDirectory, "C:", "PhotoShieldLog.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(log))
        File.Delete(log)
        App.OnUi(Function(f)
                     App.Click(f.ToolStrip1.Items(8))
                     Return f.BeginInvoke(Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.picHelpDebugIcon, {EventArgs.Empty}))
                 End Function)
        Assert.Equal("Do you want to enable the debug logging feature for this session?", App.Answer("Yes"))
        For i As Integer = 1 To 50
            If File.Exists(log) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Dim after = App.OnUi(Function(f)
                                 Dim r As Object() = {PhotoShield.gLoggingLevel, PhotoShield.My.Settings.LoggingLevel, File.ReadAllText(log)}
                                 PhotoShield.gLoggingLevel = PhotoShield.LogType.lNone
                                 App.Click(f.ToolStrip1.Items(0))
                                 Return r
                             End Function)
        Directory.Delete(Path.GetDirectoryName(log), True)
        Assert.Equal(New Object() {3, 0}, after.Take(2))
        Assert.Single(System.Text.RegularExpressions.Regex.Matches(after(2), "PhotoShield \(\d+\.\d+\.\d+\.\d+\) Debug Log File - "))
    End Sub

    <Fact>
    Public Sub AutoStartDownloadsThenBurnsAndPrintsTheThumbnailsAndThePhotos()
        Dim camera As String = Photos.Make("autocamera", #3/4/2022 10:00:00 AM#, #3/5/2022 11:00:00 AM#)
        Dim base As String = Photos.Folder("autobase")
        Dim disc As String = BlankDisc()
        Dim since As Date = Now
        Dim checklist As String = AutoStart(camera, base)
        Dim done As String = App.Answer("OK", 120)
        Dim pdfs As String() = Printed(since, 2)
        Untick()
        Assert.Equal("Before the Auto Start begins, please make sure you have completed these tasks:" & vbCrLf & vbCrLf &
                     "    1. Connect your camera or media to your computer." & vbCrLf &
                     "    2. Insert the appropriate media in your burner device." & vbCrLf &
                     "    3. Check your printer for paper." & vbCrLf & vbCrLf &
                     "Are you ready to begin the Auto Start feature?", checklist)
        Assert.Equal("All of the Auto Start steps have completed successfully.", done)
        Assert.Equal({"a0.jpg", "a1.jpg"}, Photos.Names(base & "\Auto"))
        Assert.Equal({"a0.jpg", "a1.jpg"}, Directory.GetFiles(disc, "*.jpg", SearchOption.AllDirectories).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))
        Assert.Equal(2, pdfs.Length) ' the proof sheet and the photos
    End Sub

    <Fact>
    Public Sub AutoStartStopsAtTheFirstStepThatFailsAndNamesItsScreen()
        Dim base As String = Photos.Folder("autobase2")
        Dim disc As String = BlankDisc()
        Dim since As Date = Now
        AutoStart(Photos.Folder("autocamera2"), base)
        Dim messages As String() = {App.Answer("OK"), App.Answer("OK")}
        Threading.Thread.Sleep(5000)
        Untick()
        Assert.StartsWith("The folder that you selected does not contain any images to download", messages(0))
        Assert.Equal("An error occurred in the 'Download' screen, or you canceled the processing. The remaining steps will not be completed.", messages(1))
        Assert.Empty(Printed(since, 0))
        Assert.Empty(Directory.GetFileSystemEntries(disc))
        Assert.Empty(Directory.GetFileSystemEntries(base))
    End Sub

    ''' <summary>Empties the disc in the burner and gives its folder.</summary>
    Private Shared Function BlankDisc() As String
        Dim disc As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_DISC")
        For Each entry As String In Directory.GetFileSystemEntries(disc)
            If Directory.Exists(entry) Then Directory.Delete(entry, True) Else File.Delete(entry)
        Next
        Return disc
    End Function

    ''' <summary>
    ''' Sets the Download screen to copy camera into base\Auto, picks the burner, ticks the Auto
    ''' Start steps Burn, Thumbnail and Print with Notify off on the Config screen, clicks Auto
    ''' Start and answers Yes to its checklist; gives the checklist's text.
    ''' </summary>
    Private Shared Function AutoStart(camera As String, base As String) As String
        App.OnUi(Function(f)
                     App.Click(f.ToolStrip1.Items(1))
                     f.optRemovable.Checked = True
                     f.txtDownloadFolder.Text = camera
                     f.txtBaseFolder.Text = base
                     f.optBaseOther.Checked = True
                     f.txtBaseOther.Text = "Auto"
                     f.chkAppendDesc.Checked = False
                     App.Click(f.ToolStrip1.Items(2))
                     f.cmbBurnerDevice.SelectedIndex = 0
                     App.Click(f.ToolStrip1.Items(7))
                     f.chkNotify.Checked = False
                     f.chkAutoBurn.Checked = True
                     f.chkAutoThumbnail.Checked = True
                     f.chkAutoPrint.Checked = True
                     App.Click(f.ToolStrip1.Items(0))
                     Return f.BeginInvoke(Sub() f.btnAutoStart.PerformClick())
                 End Function)
        Return App.Answer("Yes")
    End Function

    ''' <summary>
    ''' Waits for a burn and a preview still running, then unticks the steps and sets Notify back on.
    ''' </summary>
    Private Shared Sub Untick()
        For i As Integer = 1 To 60
            If App.OnUi(Function(f) f.ToolStrip1.Enabled AndAlso Not f.PreviewPanel1.Busy) Then Exit For
            Threading.Thread.Sleep(500)
        Next
        App.OnUi(Function(f)
                     f.chkAutoBurn.Checked = False
                     f.chkAutoThumbnail.Checked = False
                     f.chkAutoPrint.Checked = False
                     f.chkNotify.Checked = True
                     App.Click(f.ToolStrip1.Items(0))
                     Return 0
                 End Function)
    End Sub

    ''' <summary>The names of the files the PDF printer wrote since then, waiting up to 30 s for count of them.</summary>
    Private Shared Function Printed(since As Date, count As Integer) As String()
        Dim names As String() = {}
        For i As Integer = 1 To 60
            names = Directory.GetFiles(Environment.GetEnvironmentVariable("PHOTOSHIELD_PRINTS")).Where(Function(p) File.GetLastWriteTime(p) >= since).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n).ToArray()
            If names.Length >= count Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Return names
    End Function

    <Fact>
    Public Sub TheConfigChoicesAndTheWindowComeBackAtTheNextStart()
        Dim home As String = Photos.Folder("restart")
        Dim layout = App.OnUi(Function(f) New Object() {f.ToolStrip1.Items(7).Bounds, f.ToolStrip1.Items(2).Bounds, f.cmbImageMask.Location, f.cmbThumbnailSize.Location, f.cmbImageMask.ItemHeight})
        Dim config As Rectangle = layout(0), burn As Rectangle = layout(1)
        Using run As New SecondRun(home)
            run.Click(run.Find("ToolStrip1"), config.X + config.Width \ 2, config.Y + config.Height \ 2)
            run.Find("PhotoShield - Config")
            Dim settings As Long = run.Find("Global Settings")
            run.Pick(run.At(settings, layout(2)), 1, layout(4))
            run.Pick(run.At(settings, layout(3)), 0, layout(4))
            run.Click(run.Find("Global Settings", "Show Advanced Settings"))
            run.Click(run.Find("Global Settings", "Notify After Step Completion"))
            run.Click(run.Find("Auto Start Steps", "Burn"))
            run.Click(run.Find("Auto Start Steps", "Print"))
            ' The close saves the settings also when the Disk Number box holds no number.
            run.Click(run.Find("ToolStrip1"), burn.X + burn.Width \ 2, burn.Y + burn.Height \ 2)
            run.Find("PhotoShield - Burn")
            run.Keys(run.Find("1"), &HFF57, &HFF08, AscW("x")) ' End, BackSpace, x
            run.Move(New Rectangle(40, 30, 760, 520))
        End Using
        Using run As New SecondRun(home)
            Assert.Equal(New Rectangle(40, 30, 760, 520), run.Bounds())
        End Using
        ' What the second run read at its start, it saved again at its close.
        Dim saved = XDocument.Load(Directory.GetFiles(home, "user.config", SearchOption.AllDirectories).Single()).Descendants("setting").ToDictionary(Function(s) s.@name, Function(s) s.<value>.Value)
        Assert.Equal({"1", "0", "True", "False", "1101", "0", "40, 30", "2"},
                     {saved("Mask"), saved("ThumbnailSize"), saved("Advanced"), saved("Notify"), saved("AutoStart"), saved("DiskNumber"), saved("MainLocation"), saved("ShowWizard")})
    End Sub
End Class

''' <summary>
''' A second run of the program in a process of its own, started as the start command starts it but
''' with its own settings and temporary folders, so it is not handed over to the copy that the other
''' tests share. It is used as a user uses it, through the X server: clicks on its windows, found by
''' their captions, and moving and closing its main window as a window manager does.
''' </summary>
Friend Class SecondRun
    Implements IDisposable
    Private Declare Function XOpenDisplay Lib "libX11" (name As IntPtr) As IntPtr
    Private Declare Function XCloseDisplay Lib "libX11" (d As IntPtr) As Integer
    Private Declare Function XDefaultRootWindow Lib "libX11" (d As IntPtr) As Long
    Private Declare Function XQueryTree Lib "libX11" (d As IntPtr, w As Long, ByRef root As Long, ByRef parent As Long, ByRef children As IntPtr, ByRef n As Integer) As Integer
    Private Declare Function XFetchName Lib "libX11" (d As IntPtr, w As Long, ByRef name As IntPtr) As Integer
    Private Declare Function XGetWindowAttributes Lib "libX11" (d As IntPtr, w As Long, attributes As Long()) As Integer
    Private Declare Function XFree Lib "libX11" (p As IntPtr) As Integer
    Private Declare Function XInternAtom Lib "libX11" (d As IntPtr, name As String, onlyIfExists As Integer) As Long
    Private Declare Function XSendEvent Lib "libX11" (d As IntPtr, w As Long, propagate As Integer, mask As Long, ev As Long()) As Integer
    Private Declare Function XMoveResizeWindow Lib "libX11" (d As IntPtr, w As Long, x As Integer, y As Integer, width As Integer, height As Integer) As Integer
    Private Declare Function XFlush Lib "libX11" (d As IntPtr) As Integer
    Private Declare Function XKeysymToKeycode Lib "libX11" (d As IntPtr, keysym As Long) As Byte

    Private ReadOnly d As IntPtr = XOpenDisplay(IntPtr.Zero)
    Private ReadOnly others As List(Of Long) = Inside(XDefaultRootWindow(d))
    Private ReadOnly run As Diagnostics.Process

    ''' <summary>Starts the program, answers No to its Setup Wizard question and waits for its main window.</summary>
    Public Sub New(home As String)
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PhotoShield.exe") & """") With {.UseShellExecute = False}
        For Each name As String In {"HOME", "XDG_DATA_HOME", "TMPDIR"}
            start.EnvironmentVariables(name) = home
        Next
        run = Diagnostics.Process.Start(start)
        Try
            Click(Find("No"))
            Bounds()
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>The windows inside w, bottom first.</summary>
    Private Function Inside(w As Long) As List(Of Long)
        Dim root, parent As Long, children As IntPtr, n As Integer
        XQueryTree(d, w, root, parent, children, n)
        Dim list(n - 1) As Long
        If n > 0 Then Marshal.Copy(children, list, 0, n) : XFree(children)
        Return list.ToList()
    End Function

    ''' <summary>The top-level windows of this run.</summary>
    Private Function Mine() As List(Of Long)
        Return Inside(XDefaultRootWindow(d)).Except(others).ToList()
    End Function

    Private Function Caption(w As Long) As String
        Dim name As IntPtr
        XFetchName(d, w, name)
        If name = IntPtr.Zero Then Return Nothing
        Caption = Marshal.PtrToStringAnsi(name)
        XFree(name)
    End Function

    ''' <summary>
    ''' Waits for the window with the last caption, each caption inside the window of the one before,
    ''' and gives its client window (the one the program draws in and takes clicks in).
    ''' </summary>
    Public Function Find(ParamArray captions As String()) As Long
        Dim until As Date = Now.AddSeconds(60)
        Do
            Dim found As Long = Search(Mine(), captions, 0)
            If found <> 0 Then Return found
            Assert.True(Now < until, "no window " & Join(captions, " > "))
            Threading.Thread.Sleep(200)
        Loop
    End Function

    Private Function Search(list As List(Of Long), captions As String(), i As Integer) As Long
        For Each w As Long In list
            Dim found As Long = 0
            If Caption(w) <> captions(i) Then
                found = Search(Inside(w), captions, i)
            ElseIf i < captions.Length - 1 Then
                found = Search(Inside(w), captions, i + 1)
            Else
                found = Inside(w).DefaultIfEmpty(w).First()
            End If
            If found <> 0 Then Return found
        Next
        Return 0
    End Function

    ''' <summary>The client window of the window at location inside client window w.</summary>
    Public Function At(w As Long, location As Point) As Long
        Return Inside(Inside(w).First(Function(c) Place(c).Location = location))(0)
    End Function

    ''' <summary>The place and size of window w, and whether it is shown.</summary>
    Private Function Place(w As Long, Optional ByRef shown As Boolean = False) As Rectangle
        Dim attributes(16) As Long ' XWindowAttributes: x, y, width, height ... map_state
        XGetWindowAttributes(d, w, attributes)
        shown = attributes(11) >> 32 = 2
        Return New Rectangle(CInt(attributes(0) << 32 >> 32), CInt(attributes(0) >> 32), CInt(attributes(1) << 32 >> 32), CInt(attributes(1) >> 32))
    End Function

    ''' <summary>Moves the pointer to x, y in window w and clicks the left button there.</summary>
    Public Sub Click(w As Long, Optional x As Integer = 5, Optional y As Integer = 5)
        Send(w, 6, 64, 0, x Or (CLng(y) << 32)) ' MotionNotify
        Send(w, 4, 4, 1L << 32, x Or (CLng(y) << 32)) ' ButtonPress, button 1
        Send(w, 5, 8, (1L << 32) Or 256, x Or (CLng(y) << 32)) ' ButtonRelease
    End Sub

    ''' <summary>Clicks window w and presses the keys (X key symbols) there.</summary>
    Public Sub Keys(w As Long, ParamArray keysyms As Long())
        Click(w)
        For Each key As Long In keysyms
            Send(w, 2, 1, CLng(XKeysymToKeycode(d, key)) << 32) ' KeyPress
            Send(w, 3, 2, CLng(XKeysymToKeycode(d, key)) << 32) ' KeyRelease
        Next
    End Sub

    ''' <summary>Sends an X pointer or key event (XButtonEvent/XKeyEvent) of type to window w.</summary>
    Private Sub Send(w As Long, type As Integer, mask As Long, buttonOrKey As Long, Optional xy As Long = 0)
        Dim ev(23) As Long
        ev(0) = type : ev(2) = 1 : ev(3) = d.ToInt64() : ev(4) = w : ev(5) = XDefaultRootWindow(d) : ev(8) = xy : ev(10) = buttonOrKey : ev(11) = 1
        XSendEvent(d, w, 1, mask, ev)
        XFlush(d)
        Threading.Thread.Sleep(200)
    End Sub

    ''' <summary>Opens the drop-down list of combo and clicks its item index.</summary>
    Public Sub Pick(combo As Long, index As Integer, itemHeight As Integer)
        Dim before As List(Of Long) = Mine()
        Click(combo)
        Click(Inside(Mine().Except(before).Last())(0), 5, index * itemHeight + itemHeight \ 2)
    End Sub

    Private Function Main() As Long
        Return Mine().First(Function(w) Caption(w) Like "PhotoShield - *")
    End Function

    ''' <summary>The place and size of the main window, once it is shown.</summary>
    Public Function Bounds() As Rectangle
        Dim shown As Boolean
        For i As Integer = 1 To 60
            Threading.Thread.Sleep(500)
            Bounds = Place(Main(), shown)
            If shown Then Exit For
        Next
    End Function

    ''' <summary>Moves and sizes the main window as a window manager does.</summary>
    Public Sub Move(r As Rectangle)
        XMoveResizeWindow(d, Main(), r.X, r.Y, r.Width, r.Height)
        XFlush(d)
        Threading.Thread.Sleep(1000)
    End Sub

    ''' <summary>Closes the main window as a window manager does, and waits for the program to end.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Dim ev(23) As Long
            ev(0) = 33 : ev(4) = Mine().FirstOrDefault(Function(w) Caption(w) Like "PhotoShield - *") : ev(5) = XInternAtom(d, "WM_PROTOCOLS", 0) : ev(6) = 32 : ev(7) = XInternAtom(d, "WM_DELETE_WINDOW", 0)
            If ev(4) <> 0 Then XSendEvent(d, ev(4), 0, 0, ev)
            XFlush(d)
        Finally
            If Not run.WaitForExit(30000) Then run.Kill()
            XCloseDisplay(d)
        End Try
    End Sub
End Class
