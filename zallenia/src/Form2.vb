''' <summary>
''' Adds a name to the files table. Form3 (out) and Form5 (pcode) are the same dialog on their
''' own tables. An empty name is refused as ValidateFields refuses an empty field.
''' </summary>
Public Class Form2
    Protected table As String = "files"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Len(Trim(TextBox1.Text)) = 0 Then
            ErrorProvider1.SetError(TextBox1, "        الرجاءادخال الاسم")
            TextBox1.Focus()
            Exit Sub
        Else
            ErrorProvider1.SetError(TextBox1, "")
        End If

        Dim cmd As New OleDb.OleDbCommand("Insert into " & table & "(name) values (?)", conn)
        cmd.Parameters.AddWithValue("name", TextBox1.Text)
        Try
            conn.Open()
            cmd.ExecuteNonQuery()
        Catch ex As OleDb.OleDbException
            MsgBox(ex.Message)
            Exit Sub
        Finally
            conn.Close()
        End Try
        Added()
        Me.Close()
    End Sub

    ''' <summary>
    ''' A new file reaches Form1's file list and tree at once.
    ''' </summary>
    Protected Overridable Sub Added()
        f1.ShowData1()
        f1.showtree()
    End Sub

End Class
