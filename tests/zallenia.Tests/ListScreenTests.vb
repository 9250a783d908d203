''' <summary>
''' Checks that each name dialog opened from the documents screen feeds Form1's lists. A file added
''' through Button1's dialog appears in ComboBox1 and as a tree node, and a name with an apostrophe
''' comes back unchanged. A recipient is offered in ComboBox2 only once a file is chosen, and a copy
''' recipient in ComboBox3 only once a recipient is chosen. A blank name is refused with an
''' ErrorProvider text, the dialog stays visible, and nothing is stored.
''' </summary>
Public Class ListScreenTests

    <Fact>
    Public Sub Form2_adds_a_file_that_Form1_lists_and_shows_in_the_tree()
        Dim f As Form1 = OpenForm1()
        Assert.Empty(Click(f.Button1, "ملف O'Hara"))
        Assert.Equal({"ملف O'Hara"}, Texts(f.ComboBox1.Items))
        Assert.Equal("ملف O'Hara", Run(Function() f.TreeView1.Nodes(0).Nodes(0).Text))
    End Sub

    <Fact>
    Public Sub Form3_adds_a_recipient_that_Form1_offers_once_a_file_is_chosen()
        Dim f As Form1 = OpenForm1()
        Click(f.Button1, "ملف")
        Click(f.Button2, "جهة")
        Act(Sub() f.ComboBox1.SelectedIndex = 0)
        Assert.Equal({"جهة"}, Texts(f.ComboBox2.Items))
    End Sub

    <Fact>
    Public Sub Form5_adds_a_copy_recipient_that_Form1_offers_once_a_recipient_is_chosen()
        Dim f As Form1 = OpenForm1()
        Click(f.Button1, "ملف")
        Click(f.Button2, "جهة")
        Click(f.Button10, "نسخة")
        Act(Sub() f.ComboBox1.SelectedIndex = 0)
        Act(Sub() f.ComboBox2.SelectedIndex = 0)
        Assert.Equal({"نسخة"}, Texts(f.ComboBox3.Items))
    End Sub

    <Fact>
    Public Sub An_empty_name_is_refused()
        OpenForm1()
        Dim dialog As Form2 = Run(Function() New Form2)
        Act(Sub()
                dialog.Show()
                dialog.TextBox1.Text = "  "
                dialog.Button1.PerformClick()
            End Sub)
        Assert.NotEqual("", Run(Function() dialog.ErrorProvider1.GetError(dialog.TextBox1)))
        Assert.True(Run(Function() dialog.Visible))
        Assert.Equal(0, Query("select * from files").Rows.Count)
        Act(Sub() dialog.Close())
    End Sub

End Class
