' Stand-in for AxMCDBURNERCONLib, the Windows Forms wrapper (AxImp output) of the CD/DVD burner
' ActiveX control that PhotoShield uses on its Burn screen and in the Setup Wizard. Mono hosts no
' ActiveX, so this is a plain Control with one burner drive whose disc is a folder:
'   PHOTOSHIELD_DISC      the disc folder (default <temporary folder>/PhotoShield/disc)
'   PHOTOSHIELD_DISC_MB   the disc size in MB (default 700, a CD-R; above 900 the disc is a DVD-R)
'   PHOTOSHIELD_BURNERS   the number of burner drives, 1 (default) or 0 for a machine without one
'   PHOTOSHIELD_BURN_KBPS the write speed in KB per second (default: as fast as the files copy)
' Only the members the program calls are here.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms

Namespace AxMCDBURNERCONLib

    ''' <summary>
    ''' Arguments of OnWriteDone. success is False when the files could not all be written.
    ''' </summary>
    Public Class _DMCDBurnerEvents_OnWriteDoneEvent
        Public success As Boolean

        Public Sub New(ByVal success As Boolean)
            Me.success = success
        End Sub
    End Class

    Public Delegate Sub _DMCDBurnerEvents_OnWriteDoneEventHandler(ByVal sender As Object, ByVal e As _DMCDBurnerEvents_OnWriteDoneEvent)

    ''' <summary>
    ''' One burner drive whose disc is a folder. The files of the last session burned are the
    ''' folder's files; the file ".sessions" in it holds one line per session burned (size in
    ''' blocks, label, finalized, time), so SessionsOnDisc, FreeBlocksOnDisc and VolumeID are read
    ''' from the disc itself. An empty or missing folder is a blank disc.
    ''' </summary>
    Public Class AxMCDBurner
        Inherits Control
        Implements ISupportInitialize

#Region "Private Variables"
        Private Const BLOCK_SIZE As Integer = 2048
        ' System area, volume descriptors and path tables of the file system written with each
        ' session.
        Private Const FS_BLOCKS As Integer = 20
        Private Const SESSION_FILE As String = ".sessions"

        Private m_OcxState As AxHost.State
        Private m_strAuthorizationName As String = ""
        Private m_strAuthorizationKey As String = ""
        Private m_iSelected As Short = 0
        Private m_bLocked As Boolean
        Private m_bJoliet As Boolean
        Private m_bFinalizeDisc As Boolean
        Private m_strVolumeID As String = Nothing

        ' The layout staged by CreateDir/InsertFile/InsertDir, as disc paths ("Trip/a.jpg").
        Private m_Dirs As New List(Of String)
        Private m_Files As New SortedDictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private m_bImported As Boolean
        Private m_iImageSize As Integer

        ' Burn state, shared with the writing thread.
        Private m_bBusy As Boolean
        Private m_bDone As Boolean
        Private m_bSuccess As Boolean
        Private m_iBlocksWritten As Integer
        Private WithEvents m_DoneTimer As System.Windows.Forms.Timer
#End Region

        Public Event OnWriteDone As _DMCDBurnerEvents_OnWriteDoneEventHandler

        Public Sub New()
            MyBase.New()
            ' The drive has no face at run time.
            Me.Visible = False
        End Sub

#Region "Designer"
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' The designers assign the state saved in the form's .resx; it is kept and not used.
        ''' </summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property OcxState() As AxHost.State
            Get
                Return m_OcxState
            End Get
            Set(ByVal Value As AxHost.State)
                m_OcxState = Value
            End Set
        End Property
#End Region

#Region "Device"
        Public Property AuthorizationName() As String
            Get
                Return m_strAuthorizationName
            End Get
            Set(ByVal Value As String)
                m_strAuthorizationName = Value
            End Set
        End Property

        Public Property AuthorizationKey() As String
            Get
                Return m_strAuthorizationKey
            End Get
            Set(ByVal Value As String)
                m_strAuthorizationKey = Value
            End Set
        End Property

        Public ReadOnly Property DeviceCount() As Short
            Get
                Dim s As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_BURNERS")
                If s IsNot Nothing AndAlso s.Trim() = "0" Then Return 0
                Return 1
            End Get
        End Property

        Public ReadOnly Property DeviceName(ByVal index As Short) As String
            Get
                If index < 0 OrElse index >= DeviceCount Then Return ""
                Return "CD/DVD Writer (" & DiscFolder() & ")"
            End Get
        End Property

        ''' <summary>
        ''' The first device is selected from the start.
        ''' </summary>
        Public Function SelectDevice(ByVal index As Short) As Boolean
            m_iSelected = index
            Return DeviceIsBurner
        End Function

        Public ReadOnly Property DeviceIsBurner() As Boolean
            Get
                Return m_iSelected >= 0 AndAlso m_iSelected < DeviceCount
            End Get
        End Property

        ''' <summary>
        ''' Codes 1 to 7 read and 11 to 17 write CD-R, CD-RW, DVD-RAM, DVD-R, DVD-RW, DVD+R,
        ''' DVD+RW. The drive reads them all and writes all but DVD-RAM.
        ''' </summary>
        Public ReadOnly Property DeviceCan(ByVal capability As Short) As Boolean
            Get
                If Not DeviceIsBurner Then Return False
                Select Case capability
                    Case 1 To 7, 11, 12, 14 To 17
                        Return True
                    Case Else
                        Return False
                End Select
            End Get
        End Property

        Public Function TestUnitReady() As Boolean
            Return DeviceIsBurner AndAlso Not m_bBusy
        End Function

        Public Function LockMedium() As Boolean
            If Not DeviceIsBurner Then Return False
            m_bLocked = True
            Return True
        End Function

        Public Function UnlockMedium() As Boolean
            m_bLocked = False
            Return True
        End Function

        ''' <summary>
        ''' The tray opens and closes again on the same disc.
        ''' </summary>
        Public Function EjectMedium() As Boolean
            If m_bBusy Then Return False
            m_bLocked = False
            Return True
        End Function
#End Region

#Region "Disc"
        ''' <summary>
        ''' 0 Unknown, 1 CD-R, 2 CD-RW, 3 DDCD-R, 4 DDCD-RW, 5 DVD-RAM, 6 DVD-R, 7 DVD-RW, 8 DVD+R,
        ''' 9 DVD+RW.
        ''' </summary>
        Public ReadOnly Property DiscIs() As Short
            Get
                If Not DeviceIsBurner Then Return 0
                If DiscMB() > 900 Then Return 6
                Return 1
            End Get
        End Property

        Public ReadOnly Property Writable() As Boolean
            Get
                If Not DeviceIsBurner Then Return False
                Return Not ReadSessions().Finalized AndAlso FreeBlocksOnDisc > 0
            End Get
        End Property

        Public ReadOnly Property TotalBlocksOnDisc() As Integer
            Get
                If Not DeviceIsBurner Then Return 0
                Return CInt(Math.Min(DiscMB() * 512L, Integer.MaxValue))
            End Get
        End Property

        Public ReadOnly Property FreeBlocksOnDisc() As Integer
            Get
                If Not DeviceIsBurner Then Return 0
                Dim s As DiscSessions = ReadSessions()
                If s.Finalized Then Return 0
                Return CInt(Math.Max(0L, TotalBlocksOnDisc - s.UsedBlocks))
            End Get
        End Property

        Public ReadOnly Property SessionsOnDisc() As Integer
            Get
                If Not DeviceIsBurner Then Return 0
                Return ReadSessions().Count
            End Get
        End Property

        ''' <summary>
        ''' Reads the label of the disc; a label set here is written with the next burn.
        ''' </summary>
        Public Property VolumeID() As String
            Get
                If m_strVolumeID IsNot Nothing Then Return m_strVolumeID
                Return ReadSessions().Label
            End Get
            Set(ByVal Value As String)
                m_strVolumeID = Value
            End Set
        End Property

        Public Property JolietFileSystem() As Boolean
            Get
                Return m_bJoliet
            End Get
            Set(ByVal Value As Boolean)
                m_bJoliet = Value
            End Set
        End Property

        ''' <summary>
        ''' When set, the next burn closes the disc: nothing more can be written to it.
        ''' </summary>
        Public Property FinalizeDisc() As Boolean
            Get
                Return m_bFinalizeDisc
            End Get
            Set(ByVal Value As Boolean)
                m_bFinalizeDisc = Value
            End Set
        End Property
#End Region

#Region "Image layout"
        ''' <summary>
        ''' Empties the staged layout, so the next session starts with nothing on it.
        ''' </summary>
        Public Sub ClearAll()
            m_Dirs.Clear()
            m_Files.Clear()
            m_bImported = False
            m_iImageSize = 0
            m_strVolumeID = Nothing
        End Sub

        ''' <summary>
        ''' Takes the files of the disc's last session into the new session, so they stay visible
        ''' after the burn. Returns False when the disc holds no such session.
        ''' </summary>
        Public Function ImportSession(ByVal session As Short, ByVal path As String) As Boolean
            If session < 0 OrElse session >= SessionsOnDisc Then Return False
            m_bImported = True
            Return True
        End Function

        Public Function CreateDir(ByVal parentPath As String, ByVal name As String) As Boolean
            If name Is Nothing OrElse name.Trim().Length = 0 Then Return False
            If name.IndexOfAny(New Char() {"\"c, "/"c, ":"c, "*"c, "?"c, """"c, "<"c, ">"c, "|"c}) >= 0 Then Return False
            AddDir(JoinDiscPath(DiscRelative(parentPath), name))
            Return True
        End Function

        Public Function InsertFile(ByVal discPath As String, ByVal sourceFile As String) As Boolean
            Dim strSource As String = LocalPath(sourceFile)
            If Not File.Exists(strSource) Then Return False
            Dim strDir As String = DiscRelative(discPath)
            AddDir(strDir)
            m_Files(JoinDiscPath(strDir, Path.GetFileName(strSource))) = strSource
            Return True
        End Function

        ''' <summary>
        ''' Adds the files of sourceDir that fit mask ("*.*", or several joined with ";") under
        ''' discPath. recurse takes the subfolders too; keepPaths keeps them as folders on the disc
        ''' (otherwise their files all go to discPath).
        ''' </summary>
        Public Function InsertDir(ByVal discPath As String, ByVal sourceDir As String, ByVal mask As String, ByVal recurse As Boolean, ByVal keepPaths As Boolean) As Boolean
            Dim strSource As String = LocalPath(sourceDir).TrimEnd("/"c, "\"c)
            If strSource.Length = 0 Then strSource = "/"
            If Not Directory.Exists(strSource) Then Return False
            If mask Is Nothing OrElse mask.Trim().Length = 0 Then mask = "*.*"
            Dim strRoot As String = DiscRelative(discPath)
            Try
                AddDir(strRoot)
                InsertDirFiles(strRoot, strSource, mask, recurse, keepPaths)
            Catch ex As Exception
                Return False
            End Try
            Return True
        End Function

        Private Sub InsertDirFiles(ByVal strDiscDir As String, ByVal strSource As String, ByVal mask As String, ByVal recurse As Boolean, ByVal keepPaths As Boolean)
            Dim strMask As String
            For Each strMask In mask.Split(";"c)
                If strMask.Trim().Length = 0 Then Continue For
                Dim strFile As String
                For Each strFile In Directory.GetFiles(strSource, strMask.Trim())
                    m_Files(JoinDiscPath(strDiscDir, Path.GetFileName(strFile))) = strFile
                Next
            Next
            If recurse Then
                Dim strSub As String
                For Each strSub In Directory.GetDirectories(strSource)
                    Dim strSubDisc As String = strDiscDir
                    If keepPaths Then
                        strSubDisc = JoinDiscPath(strDiscDir, Path.GetFileName(strSub))
                        AddDir(strSubDisc)
                    End If
                    InsertDirFiles(strSubDisc, strSub, mask, recurse, keepPaths)
                Next
            End If
        End Sub

        ''' <summary>
        ''' Sizes the image of the staged layout: the file system, one block per folder and the
        ''' files in whole blocks. Imported files are on the disc already and take no new room.
        ''' </summary>
        Public Function Prepare() As Boolean
            Dim lngBlocks As Long = FS_BLOCKS + 1 + m_Dirs.Count
            If m_bImported Then
                Dim strDisc As String = DiscFolder()
                If Directory.Exists(strDisc) Then
                    lngBlocks += Directory.GetDirectories(strDisc, "*", SearchOption.AllDirectories).Length
                End If
            End If
            Dim strSource As String
            For Each strSource In m_Files.Values
                If File.Exists(strSource) Then
                    lngBlocks += (New FileInfo(strSource).Length + BLOCK_SIZE - 1) \ BLOCK_SIZE
                End If
            Next
            m_iImageSize = CInt(Math.Min(lngBlocks, Integer.MaxValue))
            Return True
        End Function

        ''' <summary>
        ''' Blocks of the image sized by the last Prepare.
        ''' </summary>
        Public ReadOnly Property ImageSize() As Integer
            Get
                Return m_iImageSize
            End Get
        End Property

        ''' <summary>
        ''' Blocks written so far by the burn under way (or the last one).
        ''' </summary>
        Public ReadOnly Property BlocksWritten() As Integer
            Get
                Return Thread.VolatileRead(m_iBlocksWritten)
            End Get
        End Property
#End Region

#Region "Burn"
        ''' <summary>
        ''' Starts writing the prepared image and returns at once; OnWriteDone is raised on this
        ''' control's thread when it is done. Returns False when the disc cannot take the image.
        ''' </summary>
        Public Function Burn() As Boolean
            If m_bBusy OrElse Not DeviceIsBurner Then Return False
            If Not Writable Then Return False
            If m_iImageSize = 0 Then Prepare()
            If m_iImageSize > FreeBlocksOnDisc Then Return False

            Dim job As New BurnJob
            job.Disc = DiscFolder()
            job.Dirs = New List(Of String)(m_Dirs)
            job.Files = New List(Of KeyValuePair(Of String, String))(m_Files)
            job.Imported = m_bImported
            job.Blocks = m_iImageSize
            job.Label = VolumeID
            job.CloseDisc = m_bFinalizeDisc
            job.KBps = EnvInteger("PHOTOSHIELD_BURN_KBPS", 0)

            m_bBusy = True
            m_bDone = False
            m_bSuccess = False
            Thread.VolatileWrite(m_iBlocksWritten, 0)

            ' The timer runs on this thread, so OnWriteDone reaches the form where its handlers
            ' may touch the controls.
            m_DoneTimer = New System.Windows.Forms.Timer
            m_DoneTimer.Interval = 50
            m_DoneTimer.Enabled = True

            Dim t As New Thread(AddressOf WriteImage)
            t.IsBackground = True
            t.Start(job)
            Return True
        End Function

        Private Class BurnJob
            Public Disc As String
            Public Dirs As List(Of String)
            Public Files As List(Of KeyValuePair(Of String, String))
            Public Imported As Boolean
            Public Blocks As Integer
            Public Label As String
            Public CloseDisc As Boolean
            Public KBps As Integer
        End Class

        Private Sub WriteImage(ByVal state As Object)
            Dim job As BurnJob = DirectCast(state, BurnJob)
            Dim bSuccess As Boolean = False
            Try
                Directory.CreateDirectory(job.Disc)
                ' A session that does not import the last one hides its files, as a new table
                ' of contents would.
                If Not job.Imported AndAlso ReadSessions(job.Disc).Count > 0 Then
                    ClearFolder(job.Disc)
                End If

                Dim started As DateTime = DateTime.UtcNow
                Dim lngBytes As Long = FS_BLOCKS * BLOCK_SIZE
                Dim strDir As String
                For Each strDir In job.Dirs
                    If strDir.Length > 0 Then Directory.CreateDirectory(Path.Combine(job.Disc, strDir))
                Next
                Dim buffer(65535) As Byte
                Dim entry As KeyValuePair(Of String, String)
                For Each entry In job.Files
                    Dim strDest As String = Path.Combine(job.Disc, entry.Key)
                    Directory.CreateDirectory(Path.GetDirectoryName(strDest))
                    Using src As New FileStream(entry.Value, FileMode.Open, FileAccess.Read, FileShare.ReadWrite), dst As New FileStream(strDest, FileMode.Create, FileAccess.Write)
                        Dim n As Integer = src.Read(buffer, 0, buffer.Length)
                        Do While n > 0
                            dst.Write(buffer, 0, n)
                            lngBytes += n
                            ReportProgress(job, lngBytes, started)
                            n = src.Read(buffer, 0, buffer.Length)
                        Loop
                    End Using
                    ' Each file ends on a block boundary.
                    lngBytes = ((lngBytes + BLOCK_SIZE - 1) \ BLOCK_SIZE) * BLOCK_SIZE
                    File.SetLastWriteTime(strDest, File.GetLastWriteTime(entry.Value))
                Next

                WriteSession(job)
                bSuccess = True
            Catch ex As Exception
                bSuccess = False
            End Try
            If bSuccess Then Thread.VolatileWrite(m_iBlocksWritten, job.Blocks)
            m_bSuccess = bSuccess
            Thread.MemoryBarrier()
            m_bDone = True
        End Sub

        Private Sub ReportProgress(ByVal job As BurnJob, ByVal lngBytes As Long, ByVal started As DateTime)
            Dim lngBlocks As Long = Math.Min(lngBytes \ BLOCK_SIZE, job.Blocks)
            Thread.VolatileWrite(m_iBlocksWritten, CInt(lngBlocks))
            If job.KBps > 0 Then
                ' Waits until the bytes written fit the speed asked for.
                Dim dblDue As Double = lngBytes / 1024.0 / job.KBps
                Dim dblWait As Double = dblDue - (DateTime.UtcNow - started).TotalSeconds
                If dblWait > 0 Then Thread.Sleep(CInt(Math.Min(dblWait * 1000, 1000)))
            End If
        End Sub

        Private Sub m_DoneTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_DoneTimer.Tick
            If Not m_bDone Then Exit Sub
            m_DoneTimer.Enabled = False
            m_DoneTimer.Dispose()
            m_DoneTimer = Nothing
            m_bBusy = False
            m_strVolumeID = Nothing
            RaiseEvent OnWriteDone(Me, New _DMCDBurnerEvents_OnWriteDoneEvent(m_bSuccess))
        End Sub

        Private Shared Sub ClearFolder(ByVal strDisc As String)
            Dim strFile As String
            For Each strFile In Directory.GetFiles(strDisc)
                If Path.GetFileName(strFile) <> SESSION_FILE Then File.Delete(strFile)
            Next
            Dim strDir As String
            For Each strDir In Directory.GetDirectories(strDisc)
                Directory.Delete(strDir, True)
            Next
        End Sub
#End Region

#Region "Disc folder"
        Private Class DiscSessions
            Public Count As Integer
            Public UsedBlocks As Long
            Public Label As String = ""
            Public Finalized As Boolean
        End Class

        Private Shared Function DiscFolder() As String
            Dim s As String = Environment.GetEnvironmentVariable("PHOTOSHIELD_DISC")
            If s Is Nothing OrElse s.Trim().Length = 0 Then
                s = Path.Combine(Path.Combine(Path.GetTempPath(), "PhotoShield"), "disc")
            End If
            Return s
        End Function

        Private Shared Function DiscMB() As Long
            Dim mb As Integer = EnvInteger("PHOTOSHIELD_DISC_MB", 700)
            If mb <= 0 Then mb = 700
            Return mb
        End Function

        Private Shared Function EnvInteger(ByVal strName As String, ByVal iDefault As Integer) As Integer
            Dim n As Integer
            If Integer.TryParse(Environment.GetEnvironmentVariable(strName), n) Then Return n
            Return iDefault
        End Function

        Private Shared Function ReadSessions() As DiscSessions
            Return ReadSessions(DiscFolder())
        End Function

        ''' <summary>
        ''' Each line of ".sessions": blocks TAB label TAB finalized (1/0) TAB time burned.
        ''' </summary>
        Private Shared Function ReadSessions(ByVal strDisc As String) As DiscSessions
            Dim s As New DiscSessions
            Dim strFile As String = Path.Combine(strDisc, SESSION_FILE)
            If Not File.Exists(strFile) Then Return s
            Dim strLine As String
            For Each strLine In File.ReadAllLines(strFile)
                Dim fields() As String = strLine.Split(ControlChars.Tab)
                If fields.Length < 3 Then Continue For
                Dim lngBlocks As Long
                Long.TryParse(fields(0), lngBlocks)
                s.Count += 1
                s.UsedBlocks += lngBlocks
                s.Label = fields(1)
                If fields(2) = "1" Then s.Finalized = True
            Next
            Return s
        End Function

        Private Shared Sub WriteSession(ByVal job As BurnJob)
            Dim strLabel As String = If(job.Label, "").Replace(ControlChars.Tab, " "c).Replace(ControlChars.Cr, " "c).Replace(ControlChars.Lf, " "c)
            File.AppendAllText(Path.Combine(job.Disc, SESSION_FILE), _
                job.Blocks.ToString() & ControlChars.Tab & strLabel & ControlChars.Tab & _
                If(job.CloseDisc, "1", "0") & ControlChars.Tab & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & vbLf)
        End Sub

        ''' <summary>
        ''' The program writes Windows paths; on this system "\" is a file name character.
        ''' </summary>
        Private Shared Function LocalPath(ByVal p As String) As String
            If p Is Nothing Then Return ""
            If Path.DirectorySeparatorChar <> "\"c Then p = p.Replace("\"c, Path.DirectorySeparatorChar)
            Return p
        End Function

        ''' <summary>
        ''' "\Trip\Day 1" becomes "Trip/Day 1"; the root is "".
        ''' </summary>
        Private Shared Function DiscRelative(ByVal discPath As String) As String
            If discPath Is Nothing Then Return ""
            Dim parts() As String = discPath.Split(New Char() {"\"c, "/"c}, StringSplitOptions.RemoveEmptyEntries)
            Return String.Join("/", parts)
        End Function

        Private Shared Function JoinDiscPath(ByVal strDir As String, ByVal strName As String) As String
            Dim strRel As String = DiscRelative(strName)
            If strDir.Length = 0 Then Return strRel
            If strRel.Length = 0 Then Return strDir
            Return strDir & "/" & strRel
        End Function

        Private Sub AddDir(ByVal strDir As String)
            If strDir.Length = 0 Then Exit Sub
            ' Parents first, so every folder on the disc is counted once.
            Dim i As Integer = strDir.LastIndexOf("/"c)
            If i > 0 Then AddDir(strDir.Substring(0, i))
            If Not m_Dirs.Exists(Function(d) String.Equals(d, strDir, StringComparison.OrdinalIgnoreCase)) Then
                m_Dirs.Add(strDir)
            End If
        End Sub
#End Region

    End Class

End Namespace
