''' <summary>
''' Start screen that Application.Run keeps. Closing it ends the program.
''' </summary>
Public Class Form12

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As New Form4
        f.Show()
        Me.Hide()
    End Sub

End Class
