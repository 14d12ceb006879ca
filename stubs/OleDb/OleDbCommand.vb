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
        Implements IDisposable

        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String)
            CommandText = cmdText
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

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>An SQLite command with the same text and the parameters in the order added.</summary>
        Friend Function ToSqlite() As SqliteCommand
            If Connection Is Nothing Then
                Throw New InvalidOperationException("The command has no connection.")
            End If
            Dim cmd As New SqliteCommand(CommandText, Connection.Inner)
            For Each p In _parameters.Items
                cmd.Parameters.Add(New SqliteParameter() With {.Value = If(p.Value, DBNull.Value)})
            Next
            Return cmd
        End Function
    End Class

    Public NotInheritable Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of OleDbParameter)

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            Items.Add(p)
            Return p
        End Function

        Public Sub Clear()
            Items.Clear()
        End Sub
    End Class

End Namespace
