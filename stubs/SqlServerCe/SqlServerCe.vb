' Stand-in for System.Data.SqlServerCe (SqlCeConnection, SqlCeCommand, SqlCeDataAdapter, SqlCeCommandBuilder, SqlCeEngine, SqlCeException): a working replacement that hands on to SQLite through Mono.Data.Sqlite, written from this program's calls.
' The .sdf file named by "Data Source=" is a SQLite database; "Password=" is accepted and not enforced.
' Flags live in BIT columns as 1/0, so Fill gives Boolean columns; 'True'/'False' text written into a BIT column is turned into 1/0 after the statement.
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Linq
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeException
        Inherits DbException

        Public Sub New(message As String, inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class SqlCeConnection
        Friend Inner As SqliteConnection

        Public Property ConnectionString As String

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, Inner.State)
            End Get
        End Property

        Public Sub Open()
            If Inner IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim m = Regex.Match(If(ConnectionString, ""), "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
            Dim file = m.Groups(1).Value.Trim().Replace("\"c, IO.Path.DirectorySeparatorChar)
            If file = "" OrElse Not IO.File.Exists(file) Then
                Throw New SqlCeException("The database file cannot be found. Check the path to the database. [ Data Source = " & file & " ]", Nothing)
            End If
            Dim c As New SqliteConnection("Data Source=" & file & ";Version=3")
            Try
                c.Open()
            Catch ex As SqliteException
                Throw New SqlCeException(ex.Message, ex)
            End Try
            Inner = c
        End Sub

        Public Sub Close()
            If Inner Is Nothing Then Return
            Inner.Dispose()
            Inner = Nothing
        End Sub
    End Class

    Public Class SqlCeParameterCollection
        Friend ReadOnly Items As New List(Of KeyValuePair(Of String, Object))

        Public Sub AddWithValue(parameterName As String, value As Object)
            If value Is Nothing Then value = DBNull.Value
            If TypeOf value Is [Enum] Then value = Convert.ToInt32(value)
            Items.Add(New KeyValuePair(Of String, Object)(parameterName, value))
        End Sub

        Public Sub Clear()
            Items.Clear()
        End Sub
    End Class

    Public Class SqlCeCommand
        Public Property Connection As SqlCeConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New SqlCeParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(commandText As String, connection As SqlCeConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        ' The SQLite command for this text and these parameters, on the open connection.
        Friend Function Build() As SqliteCommand
            If Connection Is Nothing OrElse Connection.Inner Is Nothing Then
                Throw New InvalidOperationException("The command requires an open connection.")
            End If
            Dim c As New SqliteCommand(Translate(CommandText), Connection.Inner)
            For Each p In Parameters.Items
                c.Parameters.AddWithValue(p.Key, p.Value)
            Next
            Return c
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using c = Build()
                Try
                    Dim n = c.ExecuteNonQuery()
                    StoreFlags(c)
                    Return n
                Catch ex As SqliteException
                    Throw New SqlCeException(ex.Message, ex)
                End Try
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using c = Build()
                Try
                    Return c.ExecuteScalar()
                Catch ex As SqliteException
                    Throw New SqlCeException(ex.Message, ex)
                End Try
            End Using
        End Function

        ' SQL CE forms SQLite lacks: ALTER TABLE t ADD CONSTRAINT name UNIQUE (cols) becomes a unique index.
        ' (SQLite takes "ALTER TABLE t ADD col type" without COLUMN, and 'True'WHERE, as they are.)
        Private Shared Function Translate(sql As String) As String
            Dim m = Regex.Match(sql, "^\s*ALTER\s+TABLE\s+(\S+)\s+ADD\s+CONSTRAINT\s+(\S+)\s+UNIQUE\s*(\(.*\))\s*;?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then Return "CREATE UNIQUE INDEX " & m.Groups(2).Value & " ON " & m.Groups(1).Value & " " & m.Groups(3).Value
            Return sql
        End Function

        ' SQL CE converts 'True'/'False' text into a bit column; SQLite keeps the text, so after an INSERT or
        ' UPDATE such text in the table's BIT columns is turned into 1/0.
        Private Shared Sub StoreFlags(c As SqliteCommand)
            Dim m = Regex.Match(c.CommandText, "^\s*(?:INSERT\s+INTO|UPDATE)\s+\[?(\w+)\]?", RegexOptions.IgnoreCase)
            If Not m.Success Then Return
            Dim table = m.Groups(1).Value
            Dim flags As New List(Of String)
            Using info As New SqliteCommand("PRAGMA table_info([" & table & "])", c.Connection)
                Using r = info.ExecuteReader()
                    While r.Read()
                        If String.Equals(CStr(r("type")), "BIT", StringComparison.OrdinalIgnoreCase) Then flags.Add("[" & CStr(r("name")) & "]")
                    End While
                End Using
            End Using
            If flags.Count = 0 Then Return
            Dim sets = flags.Select(Function(f) f & " = CASE lower(" & f & ") WHEN 'true' THEN 1 WHEN 'false' THEN 0 ELSE " & f & " END")
            Dim where = flags.Select(Function(f) "typeof(" & f & ") = 'text'")
            Using fix As New SqliteCommand("UPDATE [" & table & "] SET " & String.Join(", ", sets) & " WHERE " & String.Join(" OR ", where), c.Connection)
                fix.ExecuteNonQuery()
            End Using
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Implements IDisposable

        Public Property SelectCommand As SqlCeCommand
        Friend UseBuilder As Boolean

        Public Sub New(selectCommandText As String, selectConnection As SqlCeConnection)
            SelectCommand = New SqlCeCommand(selectCommandText, selectConnection)
        End Sub

        Public Function Fill(dataTable As DataTable) As Integer
            Return Run(Function(a) a.Fill(dataTable))
        End Function

        Public Function Fill(dataSet As DataSet) As Integer
            Return Run(Function(a) a.Fill(dataSet))
        End Function

        ' Writes the changed rows with the commands the command builder derives from the SELECT.
        Public Function Update(dataSet As DataSet) As Integer
            Return Run(Function(a)
                           If Not UseBuilder Then Return a.Update(dataSet)
                           Using b As New SqliteCommandBuilder(a)
                               Return a.Update(dataSet)
                           End Using
                       End Function)
        End Function

        ' A closed connection is opened for the call and closed again, as SQL CE's adapter does.
        Private Function Run(work As Func(Of SqliteDataAdapter, Integer)) As Integer
            Dim conn = SelectCommand.Connection
            Dim opened = conn IsNot Nothing AndAlso conn.State <> ConnectionState.Open
            If opened Then conn.Open()
            Try
                Using c = SelectCommand.Build(), a As New SqliteDataAdapter(c)
                    Return work(a)
                End Using
            Catch ex As SqliteException
                Throw New SqlCeException(ex.Message, ex)
            Finally
                If opened Then conn.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            SelectCommand = Nothing
        End Sub
    End Class

    Public Class SqlCeCommandBuilder
        Public Sub New(adapter As SqlCeDataAdapter)
            adapter.UseBuilder = True
        End Sub
    End Class

    Public Class SqlCeEngine
        Public Sub New(connectionString As String)
        End Sub

        ' SQLite files have no older SQL CE format to upgrade.
        Public Sub Upgrade()
        End Sub
    End Class

End Namespace
