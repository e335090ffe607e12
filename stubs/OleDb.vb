' Stand-in for the Jet OLE DB provider, which can't be had off Windows (Mono's own System.Data.OleDb
' throws NotImplementedException). Only the members that the program calls; the SQL is handed on
' to SQLite through Mono.Data.Sqlite. db.mdb is an SQLite file here, made from db.sql beside it
' when it does not exist yet. SQLite has no database password: the Jet password is ignored.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Friend Inner As SqliteConnection
        Dim path As String

        Public WriteOnly Property ConnectionString() As String
            Set(ByVal value As String)
                Dim b As New DbConnectionStringBuilder
                b.ConnectionString = value
                path = CStr(b("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar)
                Inner = New SqliteConnection("Data Source=" & path)
            End Set
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Dim isNew As Boolean = Not File.Exists(path)
            Inner.Open()
            If isNew Then
                Using cmd As New SqliteCommand(File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(path), "db.sql")), Inner)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        ' OleDb binds ? placeholders by position, whatever name a parameter has.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Function ExecuteScalar() As Object
            Using cmd As New SqliteCommand(CommandText, Connection.Inner)
                For Each value In Parameters
                    cmd.Parameters.Add(New SqliteParameter With {.Value = value})
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Function
    End Class

    Public Class OleDbDataAdapter
        Friend Inner As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Inner = New SqliteDataAdapter(selectCommandText, selectConnection.Inner)
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Return Inner.Fill(dataTable)
        End Function

        Public Function Update(ByVal dataTable As DataTable) As Integer
            Return Inner.Update(dataTable)
        End Function
    End Class

    Public Class OleDbCommandBuilder
        Dim inner As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub
    End Class

End Namespace
