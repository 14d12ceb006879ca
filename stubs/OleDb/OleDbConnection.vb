' Stand-in for OLE DB (which Mono lacks): hands commands to SQLite through Mono.Data.Sqlite.
' OleDbConnection takes an OLE DB connection string such as
' "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=/path/etx.mdb" and opens the file named by
' Data Source as an SQLite database. The other keys (Provider, ...) are ignored.
Option Strict On
Option Explicit On

Imports System.Data
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace OleDb

    Public NotInheritable Class OleDbConnection
        Implements IDisposable

        Private _connectionString As String = ""
        Private _inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>The OLE DB connection string as given.</summary>
        Public Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(ByVal value As String)
                If State <> ConnectionState.Closed Then
                    Throw New InvalidOperationException("The connection string cannot be changed while the connection is open.")
                End If
                _connectionString = If(value, "")
                If _inner IsNot Nothing Then
                    _inner.Dispose()
                    _inner = Nothing
                End If
            End Set
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                If _inner Is Nothing Then Return ConnectionState.Closed
                Return _inner.State
            End Get
        End Property

        ''' <summary>Opens the SQLite file named by Data Source; the file must exist.</summary>
        Public Sub Open()
            If State <> ConnectionState.Closed Then
                Throw New InvalidOperationException("The connection is already open.")
            End If
            Inner.Open()
        End Sub

        Public Sub Close()
            If _inner IsNot Nothing Then _inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If _inner IsNot Nothing Then
                _inner.Dispose()
                _inner = Nothing
            End If
        End Sub

        ''' <summary>The SQLite connection that the commands and data adapters of this stand-in use.</summary>
        Friend ReadOnly Property Inner As SqliteConnection
            Get
                If _inner Is Nothing Then
                    _inner = New SqliteConnection(SqliteConnectionString(_connectionString))
                End If
                Return _inner
            End Get
        End Property

        ''' <summary>
        ''' Turns the OLE DB connection string into an SQLite one for the same file. A Windows path
        ''' (backslashes, e.g. StartupPath &amp; "\etx.mdb") is read with the local separator when the
        ''' file is not found under the name as written.
        ''' </summary>
        Private Shared Function SqliteConnectionString(ByVal oleDbString As String) As String
            Dim given As New DbConnectionStringBuilder()
            given.ConnectionString = oleDbString
            Dim source As Object = Nothing
            If Not given.TryGetValue("Data Source", source) OrElse String.IsNullOrEmpty(CStr(source)) Then
                Throw New InvalidOperationException("The connection string names no Data Source.")
            End If
            Dim path As String = CStr(source)
            If Not File.Exists(path) AndAlso IO.Path.DirectorySeparatorChar <> "\"c AndAlso path.Contains("\") Then
                path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
            End If
            Dim sqlite As New SqliteConnectionStringBuilder()
            sqlite.DataSource = path
            sqlite.Version = 3
            sqlite.FailIfMissing = True
            Return sqlite.ConnectionString
        End Function
    End Class

End Namespace
