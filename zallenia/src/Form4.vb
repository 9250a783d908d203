''' <summary>
''' Main menu. Its button shows the documents screen f1, made anew once it has been closed;
''' closing the menu ends the program.
''' </summary>
Public Class Form4

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If f1.IsDisposed Then
            f1 = New Form1
        End If
        f1.Show()
        Me.Hide()
    End Sub

    Private Sub Form4_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Application.Exit()
    End Sub

End Class
