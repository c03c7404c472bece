Imports System.IO
Imports System.Drawing
Imports System.Linq
Imports System.Runtime.InteropServices
Imports System.Xml.Linq

''' <summary>
''' The Config screen and its settings kept across a restart, and the Help logo's debug logging
''' (issue: upgrade, auto start, config): J29, J33.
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
    Public Sub AutoStartStopsAtTheFirstStepThatFailsAndNamesItsScreen()
        Dim base As String = Photos.Folder("autobase2")
        Dim disc As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_DISC")
        Dim burned As String() = Directory.GetFileSystemEntries(disc)
        Dim since As Date = Now
        AutoStart(Photos.Folder("autocamera2"), base)
        Assert.StartsWith("The folder that you selected does not contain any images to download", App.Answer("OK"))
        Assert.Equal("An error occurred in the 'Download' screen, or you canceled the processing. The remaining steps will not be completed.", App.Answer("OK"))
        Threading.Thread.Sleep(5000)
        Untick()
        Assert.Empty(Printed(since, 0))
        Assert.Equal(burned, Directory.GetFileSystemEntries(disc))
        Assert.Empty(Directory.GetFileSystemEntries(base))
    End Sub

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

    ''' <summary>Waits for a burn still running, then unticks the steps and sets Notify back on.</summary>
    Private Shared Sub Untick()
        For i As Integer = 1 To 60
            If App.OnUi(Function(f) f.ToolStrip1.Enabled) Then Exit For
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

    Private ReadOnly d As IntPtr = XOpenDisplay(IntPtr.Zero)
    Private ReadOnly others As List(Of Long) = Inside(XDefaultRootWindow(d))
    Private ReadOnly run As Process

    Public Sub New(home As String)
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PhotoShield.exe") & """") With {.UseShellExecute = False}
        For Each name As String In {"HOME", "XDG_DATA_HOME", "TMPDIR"}
            start.EnvironmentVariables(name) = home
        Next
        run = Process.Start(start)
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
        For Each type As Integer In {6, 4, 5} ' MotionNotify, ButtonPress, ButtonRelease
            Dim ev(23) As Long
            ev(0) = type : ev(2) = 1 : ev(3) = d.ToInt64() : ev(4) = w : ev(5) = XDefaultRootWindow(d) : ev(8) = x Or (CLng(y) << 32) : ev(11) = 1
            If type <> 6 Then ev(10) = (1L << 32) Or If(type = 5, 256, 0)
            XSendEvent(d, w, 1, If(type = 6, 64, If(type = 4, 4, 8)), ev)
            XFlush(d)
            Threading.Thread.Sleep(300)
        Next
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
        Dim ev(23) As Long
        ev(0) = 33 : ev(4) = Main() : ev(5) = XInternAtom(d, "WM_PROTOCOLS", 0) : ev(6) = 32 : ev(7) = XInternAtom(d, "WM_DELETE_WINDOW", 0)
        XSendEvent(d, ev(4), 0, 0, ev)
        XFlush(d)
        If Not run.WaitForExit(30000) Then run.Kill()
        XCloseDisplay(d)
    End Sub
End Class
