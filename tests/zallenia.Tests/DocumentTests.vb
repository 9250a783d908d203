Imports System.IO

Public Class DocumentTests

    ''' <summary>
    ''' Page images are stored in the images folder beside the executable, under names such as
    ''' 11.jpg and 11(1).jpg that the assertions below check.
    ''' </summary>
    Private Shared Function Page(ByVal name As String) As String
        Return Application.StartupPath & "\images\" & name
    End Function

    ''' <summary>
    ''' Sets subject, reference and date in one UI-thread call; days defaults to -1, giving
    ''' yesterday, and passing 2 gives a date two days ahead, which save refuses.
    ''' </summary>
    Private Shared Sub Fill(ByVal f As Form1, ByVal subject As String, ByVal reference As String, Optional ByVal days As Integer = -1)
        Run(Function()
                f.TextBox1.Text = subject
                f.TextBox2.Text = reference
                f.DateTimePicker1.Value = Today.AddDays(days)
                Return 0
            End Function)
    End Sub

    ''' <summary>
    ''' The documents screen on a fresh database with a file, a recipient and a copy recipient
    ''' added through their dialogs and chosen, and the fields filled.
    ''' </summary>
    Private Shared Function Ready() As Form1
        Dim f As Form1 = OpenForm1()
        ' Each button opens a name dialog that Act answers with the given text; the combos are
        ' then chosen in order because each list fills only after the one before is chosen.
        Click(f.Button1, "ملف")
        Click(f.Button2, "جهة")
        Click(f.Button10, "نسخة")
        Act(Sub() f.ComboBox1.SelectedIndex = 0)
        Act(Sub() f.ComboBox2.SelectedIndex = 0)
        Act(Sub() f.ComboBox3.SelectedIndex = 0)
        Fill(f, "موضوع", "ر-1")
        Return f
    End Function

    ''' <summary>
    ''' A document with a copy recipient, a main image and two attachments, saved with the
    ''' nature that the file choice shows.
    ''' </summary>
    Private Shared Function Saved() As Form1
        Dim f As Form1 = Ready()
        ' Three JPEGs 40, 41 and 42 pixels wide, so each stored page can be told apart by its
        ' width.
        Dim files() As String = Pages(3)
        ' Button3 adds the chosen copy recipient, Button13 picks the main image through the file
        ' dialog, and each Button7 click adds one attachment.
        Click(f.Button3)
        Click(f.Button13, files(0))
        Click(f.Button7, files(1))
        Click(f.Button7, files(2))
        Assert.Equal({"تمت عملية الاضافة بنجاح"}, Click(f.Button5))
        Return f
    End Function

    ''' <summary>
    ''' The saved document opened from the tree of the documents screen, as the next run shows it
    ''' or on the screen that saved it.
    ''' </summary>
    Private Shared Function OpenFromTree(Optional ByVal f As Form1 = Nothing) As Form1
        If f Is Nothing Then f = OpenForm1(False)
        ' The root's first file node's first document node; double-clicking it shows one message,
        ' 2, the same value the saved row holds in hm.
        Act(Sub() f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(0).Nodes(0))
        Assert.Equal({"2"}, DoubleClick(f.TreeView1))
        Return f
    End Function

    ''' <summary>
    ''' Clicks the button as a user whose locale writes dates day first (Libya's Arabic).
    ''' </summary>
    Private Shared Function ClickDayFirst(ByVal button As Button) As List(Of String)
        ' CurrentCulture is switched only for the click and restored in Finally, so later tests
        ' keep the original culture; callers then check that 3 February 2026 is stored as such,
        ' not as 2 March.
        Return Act(Sub()
                       Dim culture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
                       Globalization.CultureInfo.CurrentCulture = New Globalization.CultureInfo("ar-LY")
                       Try
                           button.PerformClick()
                       Finally
                           Globalization.CultureInfo.CurrentCulture = culture
                       End Try
                   End Sub)
    End Function

    <Fact>
    Public Sub Choosing_a_file_proposes_the_next_number_and_fills_the_recipient_lists()
        Dim f As Form1 = OpenForm1()
        Click(f.Button1, "ملف")
        Click(f.Button1, "ملف 2")
        Click(f.Button2, "ملف")
        Click(f.Button2, "جهة")
        Click(f.Button10, "جهة")
        Click(f.Button10, "ملف")
        Click(f.Button10, "نسخة")
        ' Documents 1, 5 and 2 go straight into file 1, so a proposed 6 shows the highest number
        ' plus one, not the count (4) or the last insert plus one (3).
        For Each number As Integer In {1, 5, 2}
            Act(Sub()
                    m1Public.s = "Insert into main(file_number,document_number) values (1," & number & ")"
                    ExQuery("Insert")
                End Sub)
        Next

        Act(Sub() f.ComboBox1.SelectedItem = "ملف")
        Assert.Equal("6", Run(Function() f.Label9.Text))
        Assert.Equal({"جهة"}, Texts(f.ComboBox2.Items))
        Act(Sub() f.ComboBox2.SelectedIndex = 0)
        Assert.Equal({"نسخة"}, Texts(f.ComboBox3.Items))

        ' A file with no documents proposes 1.
        Act(Sub() f.ComboBox1.SelectedItem = "ملف 2")
        Assert.Equal("1", Run(Function() f.Label9.Text))
    End Sub

    <Fact>
    Public Sub Copy_recipients_are_added_once_removed_and_an_empty_selection_refused()
        Dim f As Form1 = Ready()
        ' The first click adds the copy recipient without a message; the second is refused with a
        ' message and the list keeps a single entry.
        Assert.Empty(Click(f.Button3))
        Assert.Equal({"تم اختيار الصورة الي"}, Click(f.Button3))
        Assert.Equal({"نسخة"}, Texts(f.ListBox1.Items))

        ' Button4 with nothing selected shows a message instead of removing anything.
        Assert.Equal({"الرجاء اختيار العنصر المراد حذفة"}, Click(f.Button4))
        Act(Sub() f.ListBox1.SelectedIndex = 0)
        Assert.Empty(Click(f.Button4))
        Assert.Empty(Texts(f.ListBox1.Items))
    End Sub

    <Fact>
    Public Sub Pages_chosen_from_files_are_listed_viewed_and_removed()
        Dim f As Form1 = Ready()
        Dim files() As String = Pages(3)
        ' An attachment chosen before any main image is refused.
        Assert.Equal({"الرجاء اختيار الصوره الاصليه"}, Click(f.Button7))
        Click(f.Button13, files(0))
        Click(f.Button7, files(1))
        Assert.Equal({"تم اختيار الصوره مسبقا"}, Click(f.Button7, files(1)))
        Click(f.Button7, files(2))
        ' The main image is listed first and attachments are numbered from 1; PictureBox1 shows
        ' the last page added, 42 wide.
        Assert.Equal({"النسخة الاصلية", "1", "2"}, Texts(f.ListBox2.Items))
        Assert.Equal(42, Run(Function() f.PictureBox1.Image.Width))

        Act(Sub() f.ListBox2.SelectedIndex = 0)
        DoubleClick(f.ListBox2)
        Assert.Equal(40, Run(Function() f.PictureBox1.Image.Width))

        ' Removing attachment 1 (41 wide) leaves the 42-wide page as attachment 1, which is saved
        ' as 11(1).jpg with hm 1.
        Act(Sub() f.ListBox2.SelectedIndex = 1)
        Click(f.Button15)
        Assert.Equal({"النسخة الاصلية", "1"}, Texts(f.ListBox2.Items))
        Act(Sub() f.ListBox2.SelectedIndex = 1)
        DoubleClick(f.ListBox2)
        Assert.Equal(42, Run(Function() f.PictureBox1.Image.Width))
        Click(f.Button5)
        Assert.Equal("1", Query("select hm from main").Rows(0)("hm").ToString())
        Using saved As Image = Image.FromFile(Page("11(1).jpg"))
            Assert.Equal(42, saved.Width)
        End Using
    End Sub

    <Fact>
    Public Sub Save_refuses_missing_fields_a_bad_subject_or_date_and_a_number_or_reference_used()
        Dim f As Form1 = Saved()
        ' Clicks Save, checks that the one saved row is still the only row, and returns either the
        ' message texts joined by | or the ErrorProvider text on the given control.
        Dim refused = Function(control As Control, ByVal answers As String())
                          Dim texts As List(Of String) = Click(f.Button5, answers)
                          Assert.Equal(1, Query("select * from main").Rows.Count)
                          Return If(control Is Nothing, String.Join("|", texts), Run(Function() f.ErrorProvider1.GetError(control)))
                      End Function

        ' Same file and number as the saved document, with a new reference: refused as already
        ' entered.
        Fill(f, "موضوع", "ر-2")
        Assert.Equal("المستند مدخل مسبقا", refused(Nothing, {}))
        ' With number 2 free, reusing the saved reference is refused on TextBox2.
        Act(Sub() f.Label9.Text = "2")
        Fill(f, "موضوع", "ر-1")
        Assert.Equal("الرقم الاشارى مدخل مسبقا ", refused(f.TextBox2, {}))
        ' Each case below changes one field only, with number 2 and a new reference, so that field
        ' alone causes the refusal; the expected texts keep their spaces exactly.
        Fill(f, " ", "ر-2")
        Assert.Equal("        الرجاءادخال الموضوع", refused(f.TextBox1, {}))
        Fill(f, "1 موضوع", "ر-2")
        Assert.Equal("الرجاء ادخال الحرف فى البداية  الموضوع", refused(f.TextBox1, {}))
        Fill(f, "موضوع", "")
        Assert.Equal("        الرجاءادخال الرقم", refused(f.TextBox2, {}))
        Fill(f, "موضوع", "ر-2", 2)
        Assert.Equal("ادخالك للتاريخ غير صحيح", refused(Nothing, {}))
        Fill(f, "موضوع", "ر-2")
        Act(Sub() f.ComboBox2.SelectedIndex = -1)
        Assert.Equal("        الرجاءاختيار الصادرالى", refused(f.ComboBox2, {}))
    End Sub

    <Fact>
    Public Sub Save_stores_the_document_its_copy_recipients_and_pages()
        Dim f As Form1 = Saved()
        Assert.True(Run(Function() f.RadioButton1.Checked))
        Dim row As DataRow = Query("select * from main").Rows(0)
        ' File 1, document 1, the filled subject and reference, case 1 for RadioButton1, and hm 2
        ' for the two attachments.
        Assert.Equal({"1", "1", "موضوع", "ر-1", "1", "1", "2"}, {"file_number", "document_number", "document_address", "d_number", "document_case", "few", "hm"}.Select(Function(column) row(column).ToString()).ToArray())
        Assert.Equal(Today.AddDays(-1), row("document_date"))
        ' The single pp row belongs to the one copy recipient; removing that recipient later
        ' empties pp.
        Assert.Equal("1 1 1", String.Join(" ", Query("select * from pp").Rows(0).ItemArray))
        For i As Integer = 0 To 2
            ' i 0 is the main image 11.jpg, 40 wide; i 1 and 2 are 11(1).jpg and 11(2).jpg, 41 and
            ' 42 wide.
            Using saved As Image = Image.FromFile(Page(If(i = 0, "11.jpg", "11(" & i & ").jpg")))
                Assert.Equal(40 + i, saved.Width)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Opening_a_document_from_the_tree_shows_it_with_its_pages()
        Dim f As Form1 = Saved()
        ' The root and a file node open nothing and show no message; only a document node fills
        ' the form.
        Act(Sub()
                f.clear()
                f.RadioButton2.PerformClick()
                f.PictureBox1.Image = Nothing
                f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
            End Sub)
        Assert.Empty(DoubleClick(f.TreeView1))
        Act(Sub() f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(0))
        Assert.Empty(DoubleClick(f.TreeView1))
        OpenFromTree(f)
        Assert.Equal({"موضوع", "ر-1", "جهة", "1"}, Run(Function() {f.TextBox1.Text, f.TextBox2.Text, f.ComboBox2.Text, f.Label9.Text}))
        Assert.Equal(Today.AddDays(-1), Run(Function() f.DateTimePicker1.Value.Date))
        Assert.True(Run(Function() f.RadioButton1.Checked))
        Assert.Equal({"نسخة"}, Texts(f.ListBox1.Items))
        Assert.Equal({"النسخة الاصلية", "1", "2"}, Texts(f.ListBox2.Items))
        ' After opening, the main image is shown, 40 wide, rather than the last attachment.
        Assert.Equal(40, Run(Function() f.PictureBox1.Image.Width))
        ' extb(2) holds the stored path of the second attachment.
        Assert.Equal(Page("11(2).jpg"), extb(2))
    End Sub

    <Fact>
    Public Sub Search_by_number_shows_the_document_and_its_picture_on_f1()
        Saved()
        ' OpenForm1 makes this form f1, so the picture the search loads onto f1 is this form's
        ' PictureBox1.
        Dim f As Form1 = OpenForm1(False)
        Act(Sub()
                f.ComboBox1.SelectedIndex = 0
                f.RadioButton2.Checked = True
                f.TextBox3.Text = "1"
            End Sub)
        Assert.Empty(Click(f.Button12))
        Assert.Equal({"موضوع", "ر-1", "جهة"}, Run(Function() {f.TextBox1.Text, f.TextBox2.Text, f.ComboBox2.Text}))
        Assert.True(Run(Function() f.RadioButton1.Checked))
        Assert.Equal({"نسخة"}, Texts(f.ListBox1.Items))
        Assert.Equal({"النسخة الاصلية", "1", "2"}, Texts(f.ListBox2.Items))
        Assert.Equal(40, Run(Function() f1.PictureBox1.Image.Width))
        ' The confirmation is answered Yes; the update then ends with two messages of 2, and hm
        ' stays 2.
        Assert.Equal({"هل انت متاكدمن التعديل", "تمت عملية التعديل بنجاح", "2", "2"}, Click(f.Button6))
        Assert.Equal("2", Query("select hm from main").Rows(0)("hm").ToString())

        ' A number with no document shows the not-stored message.
        Act(Sub() f.TextBox3.Text = "7")
        Assert.Equal({"المستند غير مخزن في المنظومة"}, Click(f.Button12))
    End Sub

    <Fact>
    Public Sub Update_stores_the_changes_of_a_document_opened_from_the_tree()
        Dim f As Form1 = OpenFromTree(Saved())
        Act(Sub()
                f.TextBox1.Text = "موضوع 2"
                f.DateTimePicker1.Value = New Date(2026, 2, 3)
                f.ListBox1.SelectedIndex = 0
            End Sub)
        ' Button4 removes the selected copy recipient, so after the update pp has no rows.
        Click(f.Button4)
        Assert.Equal({"هل انت متاكدمن التعديل", "تمت عملية التعديل بنجاح", "2", "2"}, ClickDayFirst(f.Button6))
        Dim row As DataRow = Query("select * from main").Rows(0)
        Assert.Equal({"موضوع 2", "2", "1"}, {row("document_address").ToString(), row("hm").ToString(), row("document_case").ToString()})
        Assert.Equal(New Date(2026, 2, 3), row("document_date"))
        Assert.Equal(0, Query("select * from pp").Rows.Count)
    End Sub

    <Fact>
    Public Sub Update_copies_only_the_pages_added_after_opening()
        Saved()
        Dim f As Form1 = OpenFromTree()
        ' Button11 scans one 850-wide page; the update writes only it, as 11(3).jpg, and leaves
        ' 11(1).jpg at 41 wide.
        Click(f.Button11)
        Assert.Equal({"هل انت متاكدمن التعديل", "تمت عملية التعديل بنجاح", "2", "3"}, Click(f.Button6))
        Assert.Equal("3", Query("select hm from main").Rows(0)("hm").ToString())
        Using added As Image = Image.FromFile(Page("11(3).jpg")), kept As Image = Image.FromFile(Page("11(1).jpg"))
            Assert.Equal({850, 41}, {added.Width, kept.Width})
        End Using
    End Sub

    <Fact>
    Public Sub Delete_asks_first_then_removes_the_document_and_its_page_files()
        ' A document saved without any pages can also be deleted once the confirmation is answered
        ' Yes.
        Dim blank As Form1 = Ready()
        Click(blank.Button5)
        Assert.Equal({"هل انت متاكدمن الحذف", "تمت عملية الحذف بنجاح"}, Click(blank.Button8))

        Saved()
        Dim f As Form1 = OpenFromTree()
        ' Answering No keeps the row.
        Assert.Equal({"هل انت متاكدمن الحذف"}, Click(f.Button8, "No"))
        Assert.Equal(1, Query("select * from main").Rows.Count)

        ' Deleting removes the row, its pp rows, all three page files and the tree node, and
        ' clears the picture.
        Assert.Equal({"هل انت متاكدمن الحذف", "تمت عملية الحذف بنجاح"}, Click(f.Button8))
        Assert.Equal(0, Query("select * from main").Rows.Count)
        Assert.Equal(0, Query("select * from pp").Rows.Count)
        Assert.False({"11.jpg", "11(1).jpg", "11(2).jpg"}.Any(Function(name) File.Exists(Page(name))))
        Assert.Null(Run(Function() f.PictureBox1.Image))
        Assert.Equal(0, Run(Function() f.TreeView1.Nodes(0).Nodes(0).Nodes.Count))

        ' After the delete a scan becomes the main image and lists no attachments, so the next
        ' save stores hm 0.
        Click(f.Button11)
        Assert.Equal({"النسخة الاصلية"}, Texts(f.ListBox2.Items))
        Click(f.Button13, Pages(1)(0))
        Fill(f, "موضوع", "ر-3")
        Click(f.Button5)
        Assert.Equal("0", Query("select hm from main").Rows(0)("hm").ToString())
    End Sub

    <Fact>
    Public Sub The_next_document_does_not_take_the_pages_of_the_one_saved_before()
        Dim f As Form1 = Saved()
        Dim files() As String = Pages(2)
        Click(f.Button1, "ملف 2")
        Act(Sub() f.ComboBox1.SelectedItem = "ملف 2")
        Act(Sub() f.ComboBox2.SelectedIndex = 0)
        Fill(f, "موضوع", "ر-2")
        ' The new document gets one attachment of its own; the earlier document's two must not
        ' carry over, so hm is 1.
        Click(f.Button13, files(0))
        Click(f.Button7, files(1))
        Assert.Equal({"النسخة الاصلية", "1"}, Texts(f.ListBox2.Items))
        Act(Sub()
                f.RadioButton2.PerformClick()
                f.DateTimePicker1.Value = New Date(2026, 2, 3)
            End Sub)
        ' Saved with RadioButton2 under a day-first culture: case 2 and the date 3 February 2026.
        ClickDayFirst(f.Button5)
        Dim row As DataRow = Query("select hm, document_case, document_date from main where file_number=2").Rows(0)
        Assert.Equal("1 2", row("hm") & " " & row("document_case"))
        Assert.Equal(New Date(2026, 2, 3), row("document_date"))

        ' The second file node's document opens with 1 and lists only its own page.
        Act(Sub() f.TreeView1.SelectedNode = f.TreeView1.Nodes(0).Nodes(1).Nodes(0))
        Assert.Equal({"1"}, DoubleClick(f.TreeView1))
        Assert.Equal({"النسخة الاصلية", "1"}, Texts(f.ListBox2.Items))
    End Sub

End Class
