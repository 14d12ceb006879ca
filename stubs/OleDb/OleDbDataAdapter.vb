' Stand-in for OLE DB (which Mono lacks): hands commands to SQLite through Mono.Data.Sqlite.
' OleDbDataAdapter fills a DataTable from a SELECT run on the SQLite database of its connection.
' Result columns go into the table's columns of the same name (e.g. n, "-50" ... "50"), converted
' to the types those columns already have; missing columns are added. As with OLE DB, a closed
' connection is opened for the Fill and closed again afterwards.
Option Strict On
Option Explicit On

Imports System.Data
Imports Mono.Data.Sqlite

Namespace OleDb

    Public NotInheritable Class OleDbDataAdapter
        Private ReadOnly _selectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            _selectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ''' <summary>Adds the rows of the SELECT to the table and returns how many were added.</summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Using cmd = _selectCommand.ToSqlite()
                Using adapter As New SqliteDataAdapter(cmd)
                    Return adapter.Fill(dataTable)
                End Using
            End Using
        End Function
    End Class

End Namespace
