' Stand-in for System.Data.OleDb.OleDbConnection with the Jet 4.0 provider (the PhotoShield
' catalogue, an Access .mdb). Mono's System.Data.OleDb throws NotImplementedException, so this
' assembly's top-level namespace OleDb takes its place: VB binds the program's "OleDb.X" to it
' before the project's System.Data import. The work is handed on to Mono.Data.Sqlite.
' The connection string keeps its Jet form; its Data Source is opened as a SQLite file
' (|DataDirectory| = the AppDomain's DataDirectory, else the program's folder; "\" separates
' folders). When the file does not exist it is created from the program's schema script: the
' database's name with ".sql", beside the program (PhotoShield.mdb -> PhotoShield.sql).
' Only the members PhotoShield and its TableAdapters call are here.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Common
Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

Namespace OleDb

    ''' <summary>
    ''' A connection to the catalogue database. Open switches on foreign keys, as the .mdb's
    ''' relationships enforce them.
    ''' </summary>
    Public NotInheritable Class OleDbConnection

        ' Two connections (the UI thread and the thumbnail worker) must not both create the file.
        Private Shared ReadOnly CreateLock As New Object

        Friend ReadOnly Inner As New SqliteConnection

        Public Sub New()
            Me.ConnectionString = ""
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString() As String

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()

            If Inner.State <> ConnectionState.Closed Then
                Throw New InvalidOperationException("The connection is already Open (state=" & Inner.State.ToString & ").")
            End If

            Dim strFile As String = DatabaseFile(Me.ConnectionString)
            SyncLock CreateLock
                If Not File.Exists(strFile) Then CreateDatabase(strFile)
            End SyncLock

            Inner.ConnectionString = SqliteConnectionString(strFile)
            Inner.Open()
            Using cmd As New SqliteCommand("PRAGMA foreign_keys = ON", Inner)
                cmd.ExecuteNonQuery()
            End Using

        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        ''' <summary>
        ''' The full path of the Jet connection string's Data Source.
        ''' </summary>
        Private Shared Function DatabaseFile(ByVal strConnection As String) As String

            Const DataDirectory As String = "|DataDirectory|"
            Dim csb As New DbConnectionStringBuilder
            Dim value As Object = Nothing
            Dim strSource As String

            csb.ConnectionString = strConnection
            If Not csb.TryGetValue("Data Source", value) OrElse CStr(value).Trim.Length = 0 Then
                Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            End If

            strSource = CStr(value).Trim.Replace("\"c, Path.DirectorySeparatorChar)
            If strSource.StartsWith(DataDirectory, StringComparison.OrdinalIgnoreCase) Then
                Dim strDir As String = TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String)
                If String.IsNullOrEmpty(strDir) Then strDir = ProgramFolder()
                strSource = Path.Combine(strDir, strSource.Substring(DataDirectory.Length).TrimStart(Path.DirectorySeparatorChar))
            End If
            Return Path.GetFullPath(strSource)

        End Function

        ''' <summary>
        ''' The entry assembly's folder, or the application's base folder when there is none.
        ''' </summary>
        Private Shared Function ProgramFolder() As String
            Dim entry As Assembly = Assembly.GetEntryAssembly()
            If entry IsNot Nothing AndAlso entry.Location.Length > 0 Then Return Path.GetDirectoryName(entry.Location)
            Return AppDomain.CurrentDomain.BaseDirectory
        End Function

        Private Shared Function SqliteConnectionString(ByVal strFile As String) As String
            Dim csb As New SqliteConnectionStringBuilder
            csb.DataSource = strFile
            Return csb.ConnectionString
        End Function

        ''' <summary>
        ''' Makes the database from the schema script beside the program. The script runs into a
        ''' temporary file that is moved into place, so a failed run leaves no database behind.
        ''' </summary>
        Private Shared Sub CreateDatabase(ByVal strFile As String)

            Dim strName As String = Path.GetFileNameWithoutExtension(strFile) & ".sql"
            Dim strSchema As String = Path.Combine(ProgramFolder(), strName)
            If Not File.Exists(strSchema) Then strSchema = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strName)
            If Not File.Exists(strSchema) Then
                Throw New FileNotFoundException("Could not find file '" & strFile & "', nor the schema '" & strName & "' to create it from.", strFile)
            End If

            Dim strTemp As String = strFile & ".new"
            Directory.CreateDirectory(Path.GetDirectoryName(strFile))
            If File.Exists(strTemp) Then File.Delete(strTemp)
            Try
                Using cn As New SqliteConnection(SqliteConnectionString(strTemp))
                    cn.Open()
                    Using tr As SqliteTransaction = cn.BeginTransaction()
                        Using cmd As New SqliteCommand(File.ReadAllText(strSchema), cn, tr)
                            cmd.ExecuteNonQuery()
                        End Using
                        tr.Commit()
                    End Using
                End Using
                File.Move(strTemp, strFile)
            Finally
                If File.Exists(strTemp) Then File.Delete(strTemp)
            End Try

        End Sub

    End Class

End Namespace
