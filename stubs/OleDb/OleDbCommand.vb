' Stand-in for OLE DB (which Mono lacks): hands commands to SQLite through Mono.Data.Sqlite.
' OleDbCommand runs its CommandText on the SQLite database of its connection. As with OLE DB,
' the "?" placeholders are bound by position, in the order the parameters were added; their
' names are not used. The SQL goes to SQLite unchanged.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Data
Imports Mono.Data.Sqlite

Namespace OleDb

    Public NotInheritable Class OleDbCommand
        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property CommandText As String = ""

        Public Property Connection As OleDbConnection

        Public ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        ''' <summary>The first column of the first row; Nothing when there is no row, DBNull for a null.</summary>
        Public Function ExecuteScalar() As Object
            Using cmd = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>The number of rows changed.</summary>
        Public Function ExecuteNonQuery() As Integer
            Using cmd = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>An SQLite command with the same text and the parameters in the order added.</summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim cmd As New SqliteCommand(CommandText, Connection.Inner)
            For Each value In _parameters.Values
                cmd.Parameters.Add(New SqliteParameter() With {.Value = If(value, DBNull.Value)})
            Next
            Return cmd
        End Function
    End Class

    ''' <summary>The values of a command's parameters, in the order added; their names are not used.</summary>
    Public NotInheritable Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

End Namespace
