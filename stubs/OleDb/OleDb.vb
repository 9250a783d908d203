' Stand-in for System.Data.OleDb with the Jet engine behind it, which Mono does not have: the
' members that zallenia calls, handing the work on to SQLite (Mono.Data.Sqlite). The connection
' string's Data Source file is the SQLite database; when it does not exist yet, it is created
' from the schema file of the same name with the extension .sql beside the program. Jet's own
' SQL forms that SQLite lacks (#date# literals, "Delete * from") are translated, and SQLite's
' errors reach the caller as OleDbException.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class OleDbConnection
    Friend sqlite As SqliteConnection

    Public Property ConnectionString As String

    Public ReadOnly Property State As ConnectionState
        Get
            If sqlite Is Nothing Then Return ConnectionState.Closed
            Return sqlite.State
        End Get
    End Property

    Public Sub Open()
        Dim builder As New Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
        Dim file As String = CStr(builder("Data Source"))
        Dim created As Boolean = Not IO.File.Exists(file)
        sqlite = New SqliteConnection("Data Source=" & file)
        Try
            sqlite.Open()
            If created Then
                Dim schema As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, IO.Path.ChangeExtension(IO.Path.GetFileName(file), ".sql"))
                Using command As New SqliteCommand(IO.File.ReadAllText(schema), sqlite)
                    command.ExecuteNonQuery()
                End Using
            End If
        Catch ex As SqliteException
            Throw New OleDbException(ex.Message)
        End Try
    End Sub

    Public Sub Close()
        If sqlite IsNot Nothing Then sqlite.Close()
    End Sub
End Class

Public Class OleDbCommand
    Public Property CommandText As String
    Public Property Connection As OleDbConnection
    Public ReadOnly Property Parameters As New OleDbParameterCollection

    Public Sub New(ByVal cmdText As String)
        CommandText = cmdText
    End Sub

    Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
        CommandText = cmdText
        Me.Connection = connection
    End Sub

    Public Function ExecuteNonQuery() As Integer
        Try
            Using command As SqliteCommand = ToSqlite()
                Return command.ExecuteNonQuery()
            End Using
        Catch ex As SqliteException
            Throw New OleDbException(ex.Message)
        End Try
    End Function

    Friend Function ToSqlite() As SqliteCommand
        ' Quoted strings are matched first so that a # inside one stays as it is.
        Dim sql As String = Regex.Replace(CommandText, "^\s*Delete\s*\*\s*from", "Delete from", RegexOptions.IgnoreCase)
        sql = Regex.Replace(sql, "'(?:[^']|'')*'|#([^#']*)#", AddressOf DateLiteral)
        Dim command As New SqliteCommand(sql, Connection.sqlite)
        For Each value As Object In Parameters.values
            command.Parameters.Add(New SqliteParameter With {.Value = value})
        Next
        Return command
    End Function

    ' Jet reads #m/d/yyyy# first and the program's own short date format after that.
    Private Shared Function DateLiteral(ByVal m As Match) As String
        Dim value As Date
        If Not m.Groups(1).Success Then Return m.Value
        If Not Date.TryParse(m.Groups(1).Value, CultureInfo.InvariantCulture, DateTimeStyles.None, value) AndAlso
           Not Date.TryParse(m.Groups(1).Value, value) Then Return m.Value
        Return "'" & value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
    End Function
End Class

Public Class OleDbParameterCollection
    Friend ReadOnly values As New List(Of Object)

    Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
        values.Add(value)
    End Sub
End Class

Public Class OleDbDataAdapter
    Public Property SelectCommand As OleDbCommand
    Public Property InsertCommand As OleDbCommand
    Public Property UpdateCommand As OleDbCommand
    Public Property DeleteCommand As OleDbCommand

    Public Function Fill(ByVal dataSet As DataSet) As Integer
        Dim table As New DataTable("Table")
        Try
            Using command As SqliteCommand = SelectCommand.ToSqlite(), reader As SqliteDataReader = command.ExecuteReader()
                For i As Integer = 0 To reader.FieldCount - 1
                    table.Columns.Add(reader.GetName(i), reader.GetFieldType(i))
                Next
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    reader.GetValues(row)
                    table.Rows.Add(row)
                End While
            End Using
        Catch ex As SqliteException
            Throw New OleDbException(ex.Message)
        End Try
        dataSet.Tables.Add(table)
        Return table.Rows.Count
    End Function
End Class

Public Class OleDbException
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class
