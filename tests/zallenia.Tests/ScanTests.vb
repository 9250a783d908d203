Imports System.IO

Public Class ScanTests

    <Fact>
    Public Sub Button11_scans_pages_that_are_shown_listed_and_saved()
        Dim f As Form1 = OpenForm1()
        Click(f.Button1, "ملف")
        Click(f.Button2, "جهة")
        Act(Sub() f.ComboBox1.SelectedIndex = 0)
        Act(Sub() f.ComboBox2.SelectedIndex = 0)

        ' Two scans: the first becomes the main image and the second attachment 1, each an 850 by
        ' 1100 JPEG whose path is kept in extb.
        Click(f.Button11)
        Click(f.Button11)
        Assert.Equal({"النسخة الاصلية", "1"}, Texts(f.ListBox2.Items))
        Assert.Equal(New Size(850, 1100), Run(Function() f.PictureBox1.Image.Size))
        Using first As Image = Image.FromFile(extb(0)), second As Image = Image.FromFile(extb(1))
            Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, first.RawFormat.Guid)
            Assert.Equal(New Size(850, 1100), second.Size)
        End Using

        ' Run is enough here because setting text opens no dialog.
        Run(Function()
                f.TextBox1.Text = "مسح"
                f.TextBox2.Text = "م-1"
                Return 0
            End Function)
        ' Saving writes the scans as 11.jpg and 11(1).jpg in the images folder and stores hm 1.
        Assert.Equal({"تمت عملية الاضافة بنجاح"}, Click(f.Button5))
        Assert.Equal("1", Query("select hm from main").Rows(0)("hm").ToString())
        Assert.True(File.Exists(Application.StartupPath & "\images\11.jpg"))
        Assert.True(File.Exists(Application.StartupPath & "\images\11(1).jpg"))
    End Sub

End Class
