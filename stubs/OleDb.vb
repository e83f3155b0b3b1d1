' Stand-in for the Jet OLE DB provider, which Mono does not have. It holds only the
' System.Data.OleDb members that the forms call, and each hands on to SQLite through
' Mono.Data.Sqlite: the file named by Data Source is a SQLite database. Compiled into Cook.exe
' only where the OS is not Windows.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Friend ReadOnly Inner As SqliteConnection

        ' SQLite reads Data Source and passes over the Provider part.
        Public Sub New(ByVal connectionString As String)
            Inner = New SqliteConnection(connectionString)
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand(Inner.CreateCommand())
        End Function

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Friend ReadOnly Inner As SqliteCommand
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Friend Sub New(ByVal command As SqliteCommand)
            Inner = command
        End Sub

        Public Property CommandText As String
            Get
                Return Inner.CommandText
            End Get
            Set(ByVal value As String)
                Inner.CommandText = value
            End Set
        End Property

        ' Jet's "?" placeholders go by position, so the values are handed on without names.
        Friend Sub BindParameters()
            Inner.Parameters.Clear()
            For Each value As Object In Parameters
                Inner.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
        End Sub

        Public Function ExecuteScalar() As Object
            BindParameters()
            Return Inner.ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery() As Integer
            BindParameters()
            Return Inner.ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.Generic.List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable
        Friend ReadOnly Inner As SqliteDataAdapter
        Private ReadOnly Command As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Command = selectCommand
            Inner = New SqliteDataAdapter(selectCommand.Inner)
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Command.BindParameters()
            Return Inner.Fill(dataTable)
        End Function

        Public Function Update(ByVal dataTable As DataTable) As Integer
            Return Inner.Update(dataTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    ' Builds the adapter's INSERT, UPDATE and DELETE from the last SELECT it ran.
    Public Class OleDbCommandBuilder
        Private ReadOnly Inner As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub
    End Class

End Namespace
