''' <summary>
''' Adds a recipient (out). Form1 offers it in ComboBox2 when a file is chosen.
''' </summary>
Public Class Form3
    Inherits Form2

    Public Sub New()
        MyBase.New()
        table = "out"
        Me.Text = "صادر الى"
    End Sub

    Protected Overrides Sub Added()
    End Sub

End Class
