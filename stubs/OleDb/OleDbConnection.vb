' Stand-in for OLE DB (which Mono lacks): hands commands to SQLite through Mono.Data.Sqlite.
' OleDbConnection takes an OLE DB connection string such as
' "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=/path/etx.mdb" and opens the file named by
' Data Source as an SQLite database. The other keys (Provider, ...) are ignored.
Option Strict On
Option Explicit On

Imports Mono.Data.Sqlite

Namespace OleDb

    Public NotInheritable Class OleDbConnection
        Private _inner As SqliteConnection

        ''' <summary>The OLE DB connection string as given.</summary>
        Public Property ConnectionString As String = ""

        ''' <summary>Opens the SQLite file named by Data Source; the file must exist.</summary>
        Public Sub Open()
            Inner.Open()
        End Sub

        ''' <summary>The SQLite connection that the commands and data adapters of this stand-in use.</summary>
        Friend ReadOnly Property Inner As SqliteConnection
            Get
                If _inner Is Nothing Then
                    _inner = New SqliteConnection(SqliteConnectionString(ConnectionString))
                End If
                Return _inner
            End Get
        End Property

        ''' <summary>Turns the OLE DB connection string into an SQLite one for the same file.</summary>
        Private Shared Function SqliteConnectionString(ByVal oleDbString As String) As String
            Dim given As New System.Data.Common.DbConnectionStringBuilder()
            given.ConnectionString = oleDbString
            Dim sqlite As New SqliteConnectionStringBuilder()
            sqlite.DataSource = CStr(given("Data Source"))
            sqlite.Version = 3
            sqlite.FailIfMissing = True
            Return sqlite.ConnectionString
        End Function
    End Class

End Namespace
