' Stand-in for System.Data.OleDb.OleDbCommand with the Jet 4.0 provider: the statement is
' rewritten from Jet SQL (JetSql.vb) and run through Mono.Data.Sqlite, its parameters bound in
' order to the "?" placeholders, as OLE DB binds them. Only the members PhotoShield and its
' TableAdapters call are here.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports Mono.Data.Sqlite

Namespace OleDb

    Public NotInheritable Class OleDbCommand

        Private ReadOnly m_Parameters As New OleDbParameterCollection

        Public Sub New()
            Me.CommandText = ""
            Me.CommandType = CommandType.Text
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Me.New()
            Me.CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property CommandText() As String

        ''' <summary>
        ''' Only Text is carried out, the type every caller sets.
        ''' </summary>
        Public Property CommandType() As CommandType

        Public Property Connection() As OleDbConnection

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return m_Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = CreateSqliteCommand()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' The SQLite command this one stands for, on the open connection. The caller disposes it.
        ''' </summary>
        Friend Function CreateSqliteCommand() As SqliteCommand

            If Me.Connection Is Nothing OrElse Me.Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("The command needs an open and available Connection.")
            End If
            If Me.CommandType <> CommandType.Text Then
                Throw New NotSupportedException("CommandType " & Me.CommandType.ToString & " is not supported.")
            End If

            Dim cmd As New SqliteCommand(JetSql.ToSqlite(Me.CommandText), Me.Connection.Inner)
            For Each p As OleDbParameter In m_Parameters
                cmd.Parameters.Add(p.CreateSqliteParameter())
            Next
            Return cmd

        End Function

    End Class

End Namespace
