''' <summary>
''' Holds the application's shared state and its database helpers, all of which read or write the
''' public fields here rather than taking arguments. Callers put SQL text in s, then call ExQuery or
''' ExQuery1 with an operation name. These methods run that SQL on the single shared connection conn
''' and leave SELECT results in ds or ds1. Each call opens conn and closes it again, so conn has to
''' be closed beforehand.
''' </summary>
Module m1Public
    Public f1 As Form1 = New Form1
    Public conn As OleDb.OleDbConnection = New OleDb.OleDbConnection
    Public dda As OleDb.OleDbDataAdapter
    Public ds As DataSet
    Public ds1 As DataSet
    Public s As String
    Public r As String
    Public m As String
    ''' <summary>
    ''' The upper bound is 100, so the array has 101 slots, indexed 0 through 100.
    ''' </summary>
    Public extb(100) As String
    Public c, i, x, z, r1, f As Integer
    Public var1 As Integer
    Public var2 As String
    Public k As Boolean
    Public var3 As Date
    Public fop1, fop2, fop3, fop4, fop5, fop6 As Boolean
    Sub main()
        ' The database path is relative, so dfg.mdb is looked up in the process's current
        ' directory.
        conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=dfg.mdb;Persist Security Info=False"
        ' If the file is missing or unreadable, Open throws here, before any form is shown.
        conn.Open()
        If conn.State = ConnectionState.Open Then
        Else
        End If
        ' The connection is closed so that the first ExQuery call can open it without an
        ' already-open error.
        conn.Close()
        Application.EnableVisualStyles()
        Application.DoEvents()

        Application.Run(New Form12)
    End Sub
    ''' <summary>
    ''' Picks the command slot by the exact, case-sensitive name in Operator. Any other value runs
    ''' nothing and leaves ds unchanged.
    ''' </summary>
    Sub ExQuery(ByVal [Operator] As String)
        dda = New OleDb.OleDbDataAdapter
        Try
            With dda
                Select Case [Operator]
                    Case "Insert"
                        .InsertCommand = New OleDb.OleDbCommand(s)
                        .InsertCommand.Connection = conn
                        .InsertCommand.Connection.Open()

                        .InsertCommand.ExecuteNonQuery()
                    Case "Update"
                        .UpdateCommand = New OleDb.OleDbCommand(s)
                        .UpdateCommand.Connection = conn
                        .UpdateCommand.Connection.Open()

                        .UpdateCommand.ExecuteNonQuery()
                        MessageBox.Show("تمت عملية التعديل بنجاح", "تعديل", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case "Delete"
                        .DeleteCommand = New OleDb.OleDbCommand(s)
                        .DeleteCommand.Connection = conn
                        .DeleteCommand.Connection.Open()

                        .DeleteCommand.ExecuteNonQuery()
                    Case "Select"
                        .SelectCommand = New OleDb.OleDbCommand(s)
                        .SelectCommand.Connection = conn
                        .SelectCommand.Connection.Open()

                        .SelectCommand.ExecuteNonQuery()
                        ' Each SELECT replaces ds with a fresh DataSet, so earlier results are
                        ' dropped.
                        ds = New DataSet
                        .Fill(ds)

                End Select
            End With
        Catch ex As OleDb.OleDbException
            ' Only OleDbException is caught. Other exceptions still run Finally and then propagate
            ' to the caller.
            MsgBox(ex.Message)
        Finally
            ' Closes the connection of the command that was just created, so conn is closed again
            ' for the next call.
            Select Case [Operator]
                Case "Insert"
                    dda.InsertCommand.Connection.Close()
                Case "Update"
                    dda.UpdateCommand.Connection.Close()
                Case "Delete"
                    dda.DeleteCommand.Connection.Close()
                Case "Select"
                    dda.SelectCommand.Connection.Close()
            End Select
        End Try
    End Sub
    ''' <summary>
    ''' Same as the Select path of ExQuery, but it fills ds1, so two result sets can be held at
    ''' once.
    ''' </summary>
    Sub ExQuery1(ByVal [Operator] As String)
        dda = New OleDb.OleDbDataAdapter
        Try
            With dda

                Select Case [Operator]
                    Case "Select"
                        .SelectCommand = New OleDb.OleDbCommand(s)
                        .SelectCommand.Connection = conn
                        .SelectCommand.Connection.Open()

                        .SelectCommand.ExecuteNonQuery()
                        ds1 = New DataSet
                        .Fill(ds1)

                End Select
            End With
        Catch ex As OleDb.OleDbException
            MsgBox(ex.Message)
        Finally
            Select Case [Operator]
                Case "Select"
                    dda.SelectCommand.Connection.Close()
            End Select
        End Try
    End Sub
    Function FileExists(ByVal FileFullPath As String) As Boolean
        ' Exists is false for a directory as well as for a missing file.
        Return New System.IO.FileInfo(FileFullPath).Exists
    End Function
    ''' <summary>
    ''' Removes a deleted document's page image. Sending it to the recycle bin fails on Mono, so
    ''' the file is deleted.
    ''' </summary>
    Sub Recycle(ByVal FileFullPath As String)
        ' Kill accepts wildcards, so a path containing * or ? can delete several files. It throws
        ' if nothing matches.
        Kill(FileFullPath)
    End Sub
End Module
