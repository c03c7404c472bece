' Stand-in for System.Data.OleDb.OleDbParameter, OleDbParameterCollection and OleDbType with the
' Jet 4.0 provider. As in OLE DB, parameters bind by position to the "?" placeholders; their
' names are not used. Each becomes an unnamed Mono.Data.Sqlite parameter. Only the members
' PhotoShield and its TableAdapters call are here.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports Mono.Data.Sqlite

Namespace OleDb

    ''' <summary>
    ''' The OLE DB types of the catalogue's columns: Jet Long, Date/Time and Text (same values as
    ''' System.Data.OleDb.OleDbType).
    ''' </summary>
    Public Enum OleDbType
        [Integer] = 3
        [Date] = 7
        WChar = 130
    End Enum

    Public NotInheritable Class OleDbParameter

        Private ReadOnly m_DbType As DbType?
        Private ReadOnly m_SourceColumn As String
        Private ReadOnly m_SourceVersion As DataRowVersion = DataRowVersion.Current
        Private ReadOnly m_SourceColumnNullMapping As Boolean

        Public Sub New(ByVal name As String, ByVal value As Object)
            Me.Value = value
        End Sub

        ''' <summary>
        ''' The form the TableAdapters use. Every parameter is an input; size, precision and scale
        ''' do not matter to SQLite.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal precision As Byte, ByVal scale As Byte, ByVal sourceColumn As String, ByVal sourceVersion As DataRowVersion, ByVal sourceColumnNullMapping As Boolean, ByVal value As Object)
            Select Case dataType
                Case OleDbType.Integer : m_DbType = DbType.Int32
                Case OleDbType.Date : m_DbType = DbType.DateTime
                Case Else : m_DbType = DbType.String
            End Select
            m_SourceColumn = sourceColumn
            m_SourceVersion = sourceVersion
            m_SourceColumnNullMapping = sourceColumnNullMapping
            Me.Value = value
        End Sub

        Public Property Value() As Object

        ''' <summary>
        ''' The unnamed SQLite parameter this one stands for. A DataAdapter's Update fills it from
        ''' its source column.
        ''' </summary>
        Friend Function CreateSqliteParameter() As SqliteParameter
            Dim p As New SqliteParameter
            If m_DbType.HasValue Then p.DbType = m_DbType.Value
            p.SourceColumn = m_SourceColumn
            p.SourceVersion = m_SourceVersion
            p.SourceColumnNullMapping = m_SourceColumnNullMapping
            p.Value = Me.Value
            Return p
        End Function

    End Class

    Public NotInheritable Class OleDbParameterCollection
        Implements IEnumerable

        Private ReadOnly m_List As New List(Of OleDbParameter)

        Default Public ReadOnly Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return m_List(index)
            End Get
        End Property

        Public Function Add(ByVal value As OleDbParameter) As OleDbParameter
            m_List.Add(value)
            Return value
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Private Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function

    End Class

End Namespace
