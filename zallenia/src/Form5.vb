''' <summary>
''' Adds a copy recipient (pcode). Form1 offers it in ComboBox3 when a recipient is chosen.
''' </summary>
Public Class Form5
    Inherits Form2

    Public Sub New()
        MyBase.New()
        table = "pcode"
        Me.Text = "صــــوره الى"
    End Sub

    Protected Overrides Sub Added()
    End Sub

End Class
