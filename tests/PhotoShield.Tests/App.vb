Imports System.Reflection
Imports System.Threading

' One copy of the program serves every test, so the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs PhotoShield in the test process as its start command runs it: the program's own Main
''' (the VB application framework, with its splash screen) on an STA thread. One copy serves all
''' tests, since the program runs as a single instance.
''' </summary>
Public Module App
    Private mMain As PhotoShield.frmMain
    ''' <summary>The main window's title right after the start, before any test changed the screen.</summary>
    Public StartTitle As String
    ''' <summary>
    ''' What the program handed to the desktop's opener, a line each: the tests put an xdg-open
    ''' ahead on the PATH that only writes it here, so no test opens a page or reaches a host.
    ''' </summary>
    Public ReadOnly Opened As String = IO.Path.Combine(IO.Path.GetTempPath(), "PhotoShieldTests-opener", "opened.txt")

    ''' <summary>The running program's main window, started on first use.</summary>
    Public Function Main() As PhotoShield.frmMain
        SyncLock GetType(App)
            If mMain Is Nothing Then
                Seed()
                Dim opener As String = IO.Path.GetDirectoryName(Opened)
                IO.Directory.CreateDirectory(opener)
                IO.File.Delete(Opened)
                IO.File.WriteAllText(IO.Path.Combine(opener, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & Opened & """" & vbLf)
                Diagnostics.Process.Start("chmod", "+x """ & IO.Path.Combine(opener, "xdg-open") & """").WaitForExit()
                Environment.SetEnvironmentVariable("PATH", opener & ":" & Environment.GetEnvironmentVariable("PATH"))
                Dim entry As MethodInfo = GetType(PhotoShield.frmMain).Assembly.EntryPoint
                Dim ui As New Thread(Sub() entry.Invoke(Nothing, New Object() {New String() {}}))
                ui.SetApartmentState(ApartmentState.STA)
                ui.IsBackground = True
                ui.Start()
                mMain = WaitFor(Function() FindForm(Function(f) TypeOf f Is PhotoShield.frmMain AndAlso f.Visible), 180)
                ' The first starts then ask whether to run the Setup Wizard: a user answers No.
                Answer("No", 30)
                StartTitle = CStr(mMain.Invoke(Function() mMain.Text))
            End If
            Return mMain
        End SyncLock
    End Function

    ''' <summary>Waits up to 10 s for the program to hand what (a document or URL) to the desktop's opener.</summary>
    Public Function Opens(what As String) As Boolean
        Return SpinWait.SpinUntil(Function() IO.File.Exists(Opened) AndAlso Array.IndexOf(IO.File.ReadAllLines(Opened), what) >= 0, 10000)
    End Function

    ''' <summary>A new catalogue beside the program with one entry in each list.</summary>
    Private Sub Seed()
        IO.File.Delete(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PhotoShield.mdb"))
        Dim conn As New OleDb.OleDbConnection(PhotoShield.My.MySettings.Default.PhotoShieldConnectionString)
        conn.Open()
        For Each list As String In {"Event", "Person", "Place", "Keyword"}
            Dim cmd As New OleDb.OleDbCommand("INSERT INTO " & list & " (" & list & "Name) VALUES (?)", conn)
            cmd.Parameters.AddWithValue("Name", "Test " & list)
            cmd.ExecuteNonQuery()
        Next
        conn.Close()
    End Sub

    ''' <summary>Runs f on the program's UI thread.</summary>
    Public Function OnUi(Of T)(f As Func(Of PhotoShield.frmMain, T)) As T
        Dim m As PhotoShield.frmMain = Main()
        Return CType(m.Invoke(Function() f(m)), T)
    End Function

    ''' <summary>
    ''' Clicks a tool strip item as a mouse does: its Click and its strip's ItemClicked (Mono's
    ''' PerformClick raises only the first).
    ''' </summary>
    Public Sub Click(item As ToolStripItem)
        item.PerformClick()
        GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(item.Owner, New Object() {New ToolStripItemClickedEventArgs(item)})
    End Sub

    ''' <summary>
    ''' Waits up to seconds for a message box and clicks its button with that caption; returns the
    ''' box's text, or Nothing when none came.
    ''' </summary>
    Public Function Answer(button As String, Optional seconds As Integer = 30) As String
        Dim box As Form = WaitFor(Function() FindForm(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible), seconds)
        If box Is Nothing Then Return Nothing
        Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
        box.Invoke(Sub()
                       For Each c As Control In box.Controls
                           If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = button Then CType(c, Button).PerformClick()
                       Next
                   End Sub)
        ' Gone before the next Answer looks, so that one never finds this box again.
        WaitFor(Function() If(box.Visible, Nothing, box), seconds)
        Return text
    End Function

    ''' <summary>Waits up to seconds for a visible window of type T that the program opened.</summary>
    Public Function Dialog(Of T As Form)(Optional seconds As Integer = 30) As T
        Return CType(WaitFor(Function() FindForm(Function(f) TypeOf f Is T AndAlso f.Visible), seconds), T)
    End Function

    ''' <summary>
    ''' Waits for the folder browser the program opened, picks path as a user does, and clicks OK.
    ''' Mono's tree finds only folders under the home folder, so path is set on the dialog itself,
    ''' as a pick in the tree sets it.
    ''' </summary>
    Public Sub ChooseFolder(path As String, Optional seconds As Integer = 30)
        Dim box As Form = WaitFor(Function() FindForm(Function(f) f.Text = "Browse For Folder" AndAlso f.Visible), seconds)
        box.Invoke(Sub()
                       CType(box.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box), FolderBrowserDialog).SelectedPath = path
                       For Each c As Control In box.Controls
                           If TypeOf c Is Button AndAlso c.Text = "OK" Then CType(c, Button).PerformClick()
                       Next
                   End Sub)
    End Sub

    ''' <summary>The first open window that test accepts, or Nothing.</summary>
    Public Function FindForm(test As Func(Of Form, Boolean)) As Form
        For Each f As Form In Application.OpenForms
            If test(f) Then Return f
        Next
        Return Nothing
    End Function

    ''' <summary>Waits up to seconds for probe to give something; gives it, or Nothing.</summary>
    Public Function WaitFor(Of T As Class)(probe As Func(Of T), seconds As Integer) As T
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            Dim found As T = Nothing
            Try
                found = probe()
            Catch ex As InvalidOperationException ' the list of forms changed while it was read
            End Try
            If found IsNot Nothing OrElse Now > until Then Return found
            Thread.Sleep(100)
        Loop
    End Function
End Module
