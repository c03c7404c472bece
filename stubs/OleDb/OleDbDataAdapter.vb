' Stand-in for System.Data.OleDb.OleDbDataAdapter with the Jet 4.0 provider: Fill and Update are
' handed to a Mono.Data.Sqlite data adapter, which gets the SQLite form of each command. Like the
' real adapter, it opens a closed connection for the call and closes it again. Only the members
' PhotoShield and its TableAdapters call are here.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace OleDb

    Public NotInheritable Class OleDbDataAdapter

        Private ReadOnly m_Inner As New SqliteDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            Me.SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Property SelectCommand() As OleDbCommand

        Public Property InsertCommand() As OleDbCommand

        Public Property UpdateCommand() As OleDbCommand

        Public Property DeleteCommand() As OleDbCommand

        Public ReadOnly Property TableMappings() As DataTableMappingCollection
            Get
                Return m_Inner.TableMappings
            End Get
        End Property

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Run(Function() m_Inner.Fill(dataSet), Me.SelectCommand, Nothing, Nothing, Nothing)
        End Function

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return Run(Function() m_Inner.Fill(dataTable), Me.SelectCommand, Nothing, Nothing, Nothing)
        End Function

        Public Function Update(ByVal dataTable As DataTable) As Integer
            Return Run(Function() m_Inner.Update(dataTable), Nothing, Me.InsertCommand, Me.UpdateCommand, Me.DeleteCommand)
        End Function

        ''' <summary>
        ''' Gives the inner adapter the SQLite form of the commands, on their opened connections,
        ''' runs the work, then disposes the commands and closes what it opened.
        ''' </summary>
        Private Function Run(ByVal work As Func(Of Integer), ByVal cmdSelect As OleDbCommand, ByVal cmdInsert As OleDbCommand, ByVal cmdUpdate As OleDbCommand, ByVal cmdDelete As OleDbCommand) As Integer

            Dim opened As New List(Of OleDbConnection)
            Try
                For Each cmd As OleDbCommand In New OleDbCommand() {cmdSelect, cmdInsert, cmdUpdate, cmdDelete}
                    If cmd IsNot Nothing AndAlso cmd.Connection IsNot Nothing AndAlso cmd.Connection.State = ConnectionState.Closed Then
                        cmd.Connection.Open()
                        opened.Add(cmd.Connection)
                    End If
                Next
                If cmdSelect IsNot Nothing Then m_Inner.SelectCommand = cmdSelect.CreateSqliteCommand()
                If cmdInsert IsNot Nothing Then m_Inner.InsertCommand = cmdInsert.CreateSqliteCommand()
                If cmdUpdate IsNot Nothing Then m_Inner.UpdateCommand = cmdUpdate.CreateSqliteCommand()
                If cmdDelete IsNot Nothing Then m_Inner.DeleteCommand = cmdDelete.CreateSqliteCommand()
                Return work()
            Finally
                For Each cmd As SqliteCommand In New SqliteCommand() {m_Inner.SelectCommand, m_Inner.InsertCommand, m_Inner.UpdateCommand, m_Inner.DeleteCommand}
                    If cmd IsNot Nothing Then cmd.Dispose()
                Next
                m_Inner.SelectCommand = Nothing
                m_Inner.InsertCommand = Nothing
                m_Inner.UpdateCommand = Nothing
                m_Inner.DeleteCommand = Nothing
                For Each cn As OleDbConnection In opened
                    cn.Close()
                Next
            End Try

        End Function

    End Class

End Namespace
