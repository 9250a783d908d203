' Manages archived documents. Each document belongs to a file chosen in ComboBox1 and is stored as
' a main row, pp rows linking it to pcode entries, and a main image plus numbered page images
' copied into the images folder under the application. Every query is built in the shared string s
' and run through ExQuery or ExQuery1, with rows read from ds or ds1; nested lookups use ExQuery1
' so the rows an outer loop is reading in ds stay in place. Page paths collect in extb from index
' 0, the main image, and are counted by scanvar for scans or by f for pages picked from disk, and
' fromDisk chooses which count save and update store as hm. Loading a document from the tree or by
' number refills extb and sets the counters so that update copies only pages added afterwards.
Option Explicit On
Imports System.IO

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Application.EnableVisualStyles()
    End Sub

#Region "Parameters"
    ''' <summary>
    ''' Set by Button13 when a main image is picked from disk and cleared by Button7 after the first
    ''' attachment, so the main image's ListBox2 item and extb(0) are filled only once.
    ''' </summary>
    Dim firstAttachment As Boolean
    ''' <summary>
    ''' Next extb index for a scanned page; after n scans it equals n, which is why saving stores
    ''' scanvar - 1 as hm. Form1_Load, a ComboBox1 selection and clear reset it to 0.
    ''' </summary>
    Dim scanvar As Integer
    ''' <summary>
    ''' lastPage is the final index Button5 and Button6 copy, hm1 is the stored page index Button12
    ''' reads, and updatef is the stored page index of the document last loaded, after which Button6
    ''' copies new pages.
    ''' </summary>
    Dim lastPage, hm1, updatef As Integer
    ''' <summary>
    ''' fromDisk is True after Button13 and False after a scan or a load, and decides whether f or
    ''' scanvar gives the page count when saving or updating.
    ''' </summary>
    Dim fromDisk, ch, xt As Boolean
    ''' <summary>
    ''' Temporary path for the current scan, set by Button11 before acquiring and read back by
    ''' Twain_OnPostTransfer to show the result.
    ''' </summary>
    Dim strFileName As String

#End Region
    ''' <summary>
    ''' Starts with no main image picked and no pages, fills the file list and the tree, and sets x
    ''' to 2, the value RadioButton2 gives.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        k = False
        f = 0
        scanvar = 0
        ShowData1()
        x = 2
        showtree()
        xt = True

    End Sub

    ''' <summary>
    ''' The local f is a new Form2 and leaves the page counter f used elsewhere in this form
    ''' unchanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim f As New Form2
        f.ShowDialog()

    End Sub
#Region "ShowData"
    ''' <summary>
    ''' Lists the name of every files row in ComboBox1; with no rows the combo stays empty.
    ''' </summary>
    Sub ShowData1()
        ComboBox1.Items.Clear()
        s = "Select * From files "
        ExQuery("Select")

        If ds.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If
        For i = 0 To ds.Tables(0).Rows.Count - 1
            ComboBox1.Items.Add((ds.Tables(0).Rows(i)("name").ToString))
        Next
    End Sub
#End Region

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim f As New Form3
        f.ShowDialog()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim f As New Form5
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs when a file is chosen. It reads the file's code into c, then proposes the next document
    ''' number: rows come ordered by document_number, so the last row holds the highest. For
    ''' documents 1, 2 and 5 Label9 becomes 6, and with no documents it becomes 1. The shown image
    ''' and both page counters are reset. ComboBox1_Click handles the same event.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        s = "select * from files where "
        s = s & "name= '" & Replace(ComboBox1.Text, "'", "''") & "'"

        ExQuery("Select")
        ' Rows(0) is read without a count check, so the chosen name is expected to exist in files.
        c = Val(ds.Tables(0).Rows(0)("code").ToString)
        s = "select * from main "
        s = s & "where file_number=" & c

        s = s & " order by document_number"

        ExQuery("Select")

        If ds.Tables(0).Rows.Count <> 0 Then
            Label9.Text = CStr(CDbl(ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)("document_number").ToString) + 1)
        Else
            Label9.Text = CStr(1)
        End If
        PictureBox1.Image = Nothing
        scanvar = 0
        f = 0
    End Sub

    ''' <summary>
    ''' Adds the ComboBox3 selection to ListBox1 unless the same text is already listed, in which
    ''' case a message is shown and nothing is added.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        For i = 0 To ListBox1.Items.Count - 1

            If ListBox1.Items(i) = ComboBox3.Text Then
                MsgBox("تم اختيار الصورة الي", MsgBoxStyle.Information, "انتبه")
                Exit Sub
            End If
        Next
        ListBox1.Items.Add(ComboBox3.Text)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ListBox1.SelectedIndex < 0 Then
            MsgBox("الرجاء اختيار العنصر المراد حذفة")
            ListBox1.Focus()
        Else
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        End If

    End Sub

    ''' <summary>
    ''' Saves a new document. The checks run in order, and each failure exits before anything is
    ''' written: field validation, a row with the same file and document number, then a row with the
    ''' same d_number. Then the main row is inserted, one pp row per ListBox1 entry is added, and
    ''' the page files are copied.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If Not ValidateFields() Then
            Exit Sub
        End If

        s = "select * from files where "
        s = s & "name='" & Replace(ComboBox1.Text, "'", "''") & "'"
        ExQuery("Select")


        c = Val(ds.Tables(0).Rows(0)("code").ToString)


        s = "select * from main where "
        s = s & "file_number=" & c
        s = s & " and document_number=" & Val(Label9.Text)

        ExQuery("Select")


        If ds.Tables(0).Rows.Count <> 0 Then
            MsgBox("المستند مدخل مسبقا")
            Exit Sub
        End If


        s = "select * from main where "
        ' d_number must be unique across all of main, not only within the chosen file.
        s = s & "d_number='" & Replace(TextBox2.Text, "'", "''") & "'"

        ExQuery("Select")

        If ds.Tables(0).Rows.Count <> 0 Then
            ErrorProvider1.SetError(TextBox2, "الرقم الاشارى مدخل مسبقا ")
            Exit Sub
        Else
            ErrorProvider1.SetError(TextBox2, "")
        End If
        s = "select * from out where "
        s = s & "name= '" & Replace(ComboBox2.Text, "'", "''") & "'"
        ExQuery("Select")

        ' m takes the code of the out row named in ComboBox2 and is stored in the few column.
        m = Val(ds.Tables(0).Rows(0)("code").ToString)


        s = "Insert into main(file_number,document_number,"
        s = s & "document_address,document_date,d_number,document_case,few,hm) values "

        s = s & "(" & c
        s = s & " ," & Val(Label9.Text)
        s = s & ",'" & Replace(TextBox1.Text, "'", "''") & "'"
        ' The date goes between # signs in month/day/year order using the invariant culture, so
        ' the text does not depend on the machine's regional settings.
        s = s & ",#" & DateTimePicker1.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#"
        s = s & ",'" & Replace(TextBox2.Text, "'", "''") & "'"
        ' x is the document_case value, 1 or 2, set by the radio buttons.
        s = s & "," & x
        s = s & "," & m
        ' hm stores the highest page index, not the page count. Example: a main image plus two
        ' attachments chosen from disk (fromDisk True, f = 2) stores 2.
        If fromDisk = True Then
            s = s & "," & f
        Else
            s = s & "," & CStr(scanvar - 1)
        End If
        s = s & ")"

        ' The main row is written before the links and files, so a copy that fails below leaves
        ' the row in place.
        ExQuery("Insert")
        For i = 0 To ListBox1.Items.Count - 1

            s = "select * from pcode where "
            ' Each entry is looked up by name to get its pcode code; Rows(0) is read without a
            ' count check.
            s += ("name =" & "'" & Replace(ListBox1.Items(i), "'", "''") & "'")
            ExQuery("Select")


            z = Val(ds.Tables(0).Rows(0)("code").ToString)
            s = "Insert into pp(file_number,document_number,pictureto) values "
            s = s & "(" & c
            s = s & " ," & Val(Label9.Text)
            s = s & "," & z
            s = s & ")"
            ExQuery("Insert")
        Next
        ' lastPage uses the same rule as hm above, so the loop copies exactly hm + 1 files.
        If fromDisk = True Then
            lastPage = f
        Else
            lastPage = scanvar - 1
        End If
        ' Page 0 is saved under the file code and the document number run together, and page i
        ' adds (i). With c = 3 and Label9 = 12, pages 0 and 2 become 312.jpg and 312(2).jpg.
        ' Loading, updating and deleting rebuild the same names.
        For i = 0 To lastPage

            If i = 0 Then
                FileCopy(extb(i), Application.StartupPath & "\images\" & c & Label9.Text & ".jpg")
            Else
                FileCopy(extb(i), Application.StartupPath & "\images\" & c & Label9.Text & "(" & i & ").jpg")
            End If

        Next i

        showtree()
        MessageBox.Show("تمت عملية الاضافة بنجاح", "أضافة", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' x follows the radio buttons and is stored as document_case; clear sets it back to 1 along
    ''' with RadioButton1.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        x = 2
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        x = 1
    End Sub
    ''' <summary>
    ''' Rebuilds the tree as one root, one child per files row, and one grandchild per
    ''' document_number of that file. The inner query uses ExQuery1 and ds1, so ds still holds the
    ''' files rows for the outer loop. Child i matches files row i because children are added in row
    ''' order.
    ''' </summary>
    Sub showtree()
        TreeView1.Nodes.Clear()
        TreeView1.Nodes.Add("الملفات")
        s = "select *from files "
        ExQuery("Select")

        For i As Integer = 0 To ds.Tables(0).Rows.Count - 1

            TreeView1.Nodes.Item(0).Nodes.Add((ds.Tables(0).Rows(i)("name").ToString))
            s = "select document_number from main where file_number=" + ds.Tables(0).Rows(i)("code").ToString
            ExQuery1("Select")


            For j As Integer = 0 To ds1.Tables(0).Rows.Count - 1
                TreeView1.Nodes.Item(0).Nodes(i).Nodes.Add((ds1.Tables(0).Rows(j)("document_number").ToString))


            Next

        Next
    End Sub





    ''' <summary>
    ''' Loads a document when one of its nodes is double-clicked. The parent node's text is the file
    ''' name and the node's text is the document number. The fields, the out name and the linked
    ''' pcode names are filled from the database, then extb and ListBox2 are rebuilt from the stored
    ''' hm so the pages can be viewed and extended.
    ''' </summary>
    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick

        Dim fileCode As Integer
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        Dim node As TreeNode = sender.selectednode
        ' The root is level 0 and file nodes are level 1, so only document nodes pass.
        If sender.selectednode IsNot Nothing AndAlso node.Level = 2 Then
            If Not (node.Parent.Text = " ") Then
                ComboBox1.Text = node.Parent.Text
            End If

            Label9.Text = node.Text
        Else
            Exit Sub
        End If
        If node.Text Is Nothing Then
            Exit Sub
        End If

        s = "select * from files where name='"
        s = s + "" & Replace(node.Parent.Text, "'", "''") & "'"
        ExQuery("Select")

        If ds.Tables(0).Rows.Count <> 0 Then
            ' If no files row matches, fileCode stays 0.
            fileCode = ds.Tables(0).Rows(0)("code").ToString
        End If
        s = "select * from main where file_number=" + ds.Tables(0).Rows(0)("code").ToString

        s = s & " and  document_number=" & node.Text

        ExQuery("Select")

        Dim hm As Integer = ds.Tables(0).Rows(0)("hm").ToString
        TextBox1.Text = ds.Tables(0).Rows(0)("document_address").ToString
        DateTimePicker1.Value = ds.Tables(0).Rows(0)("document_date")
        TextBox2.Text = ds.Tables(0).Rows(0)("d_number").ToString

        Dim documentCase As Object

        documentCase = ds.Tables(0).Rows(0)("document_case")

        ' A document_case of 2 checks RadioButton2 and 1 checks RadioButton1; any other value
        ' leaves the radio buttons as they were.
        If documentCase = 2 Then
            RadioButton2.Checked = True
        ElseIf documentCase = 1 Then
            RadioButton1.Checked = True
        End If

        s = "select * from out where code=" + ds.Tables(0).Rows(0)("few").ToString

        ' ExQuery1 keeps the main row in ds while the out name is read from ds1.
        ExQuery1("Select")

        ComboBox2.Text = ds1.Tables(0).Rows(0)("name").ToString
        s = "select * from files where name='"
        s = s + "" & Replace(node.Parent.Text, "'", "''") & "'"
        ExQuery("Select")
        ' ds held the main row, so the files row is fetched again to read its code.
        s = "select * from pp where file_number=" + ds.Tables(0).Rows(0)("code").ToString

        s = s & " and  document_number=" & Val(node.Text)

        ExQuery("Select")
        If ds.Tables(0).Rows.Count <> 0 Then


            For i = 0 To ds.Tables(0).Rows.Count - 1

                ' Each pictureto value is resolved to a pcode name through ExQuery1, which leaves
                ' the pp rows in ds for this loop.
                s = "select * from pcode where code=" + ds.Tables(0).Rows(i)("pictureto").ToString

                ExQuery1("Select")

                If ds1.Tables(0).Rows.Count <> 0 Then
                    ListBox1.Items.Add((ds1.Tables(0).Rows(0)("name").ToString))
                End If
            Next
        End If
            Dim strs1(4) As String
            strs1(0) = Application.StartupPath

            strs1(1) = "\images\"
            strs1(2) = (CStr(fileCode))

            strs1(3) = node.Text

            strs1(4) = (".jpg")

            ' If the main image file is missing, the picture is cleared and the method returns
            ' before extb, ListBox2 and the page counters are rebuilt, so they keep their previous
            ' values.
            If FileExists(Join(strs1, "")) Then

                ' A Bitmap built from a path keeps that file open until the image is disposed,
                ' which is why Button8 disposes the shown image before deleting.
                Dim myBmp As New Bitmap(Join(strs1, ""))


                PictureBox1.Image = myBmp
            Else
                PictureBox1.Image = Nothing
                Exit Sub
            End If
            ListBox2.Items.Clear()
            MsgBox((hm))

            ' With fileCode 3, document 12 and hm 2, extb gets 312.jpg, 312(1).jpg and 312(2).jpg,
            ' and ListBox2 shows the main image item followed by 1 and 2.
            For i = 0 To hm
                If i = 0 Then
                    Dim strs(4) As String
                    strs(0) = Application.StartupPath

                    strs(1) = "\images\"
                    strs(2) = (CStr(fileCode))

                    strs(3) = node.Text

                    strs(4) = (".jpg")

                    extb(i) = Join(strs, "")
                    ListBox2.Items.Add("النسخة الاصلية")

                Else
                    Dim strs(6) As String
                    strs(0) = Application.StartupPath

                    strs(1) = "\images\"
                    strs(2) = (CStr(fileCode))

                    strs(3) = node.Text
                    strs(4) = "("
                    strs(5) = CStr(i)
                    strs(6) = (").jpg")

                    extb(i) = Join(strs, "")
                    ListBox2.Items.Add(i)

                End If
            Next


            ' updatef records how many pages were already on disk, so Button6 copies only
            ' pages added after this load; fromDisk False takes that branch.
            updatef = (hm)
            fromDisk = False
            f = (hm)
            ' scanvar = hm + 1 sends the next scan to index hm + 1, and an update with no new
            ' scans stores hm unchanged as scanvar - 1.
            scanvar = hm + 1
    End Sub

    ''' <summary>
    ''' Deletes the document named by ComboBox1 and Label9 after a Yes confirmation: its main row,
    ''' its pp links, and page files 0 to hm.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        s = "select * from files where "
        s = s & "name='" & Replace(ComboBox1.Text, "'", "''") & "'"
        ExQuery("Select")


        Dim icod As Integer = Val(ds.Tables(0).Rows(0)("code").ToString)
        s = "select * from main where "
        s = s & "file_number=" & icod
        s = s & " and document_number=" & Val(Label9.Text)

        ExQuery("Select")

        If ds.Tables(0).Rows.Count = 0 Then
            MsgBox("المستند غير موجود")
            Exit Sub
        Else

            ' hm is read before the row is deleted, because it is needed afterwards to find the
            ' page files.
            Dim hm As Integer = ds.Tables(0).Rows(0)("hm").ToString

            s = "select * from files where name='"
            s = s + "" & Replace(ComboBox1.Text, "'", "''") & "'"
            ExQuery("Select")

            ' The delete text is built before asking but runs only on Yes; No exits with nothing
            ' changed.
            s = " Delete* from main where file_number=" + ds.Tables(0).Rows(0)("code").ToString
            s = s & " and  document_number=" & Val(Label9.Text)
            r = (MsgBox("هل انت متاكدمن الحذف", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "انتبه"))

            If r = MsgBoxResult.Yes Then
                ' The shown image is disposed first so its file is not held open when the pages
                ' are passed to Recycle.
                If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing
                ExQuery("Delete")
            Else
                Exit Sub
            End If
            s = "Delete * from pp where file_number=" + ds.Tables(0).Rows(0)("code").ToString

            s = s & " and  document_number=" & Val(Label9.Text)

            ExQuery("Delete")
            Dim pagePath As String
            ' hm is the stored highest page index, so pages 0..hm are recycled under the names
            ' used when saving.
            For i = 0 To hm

                If i = 0 Then
                    Dim strs(4) As String
                    strs(0) = Application.StartupPath

                    strs(1) = "\images\"
                    strs(2) = (CStr(icod))
                    strs(3) = Label9.Text

                    strs(4) = (".jpg")
                    pagePath = Join(strs, "")
                    Recycle(pagePath)
                Else
                    Dim strs(6) As String
                    strs(0) = Application.StartupPath

                    strs(1) = "\images\"
                    strs(2) = (CStr(icod))
                    strs(3) = Label9.Text
                    strs(4) = "("
                    strs(5) = CStr(i)
                    strs(6) = (").jpg")

                    pagePath = Join(strs, "")
                    Recycle(pagePath)
                End If
            Next

            MsgBox("تمت عملية الحذف بنجاح")
            ' clear resets the fields, the lists and scanvar; f and fromDisk keep their values.
            clear()
            showtree()
        End If
    End Sub

    ''' <summary>
    ''' Updates the current document after a Yes confirmation: the main row is rewritten, the pp
    ''' links are replaced, and page files are copied. The where clause uses c as left by the last
    ''' method that assigned it, a ComboBox1 selection or Button5, so c must refer to the same file.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click


        s = "select * from files where name='"
        s = s + "" & Replace(ComboBox1.Text, "'", "''") & "'"
        ExQuery("Select")


        s = "select * from out where "
        s = s + "name= '" & Replace(ComboBox2.Text, "'", "''") & "'"
        ExQuery("Select")

        m = Val(ds.Tables(0).Rows(0)("code").ToString)
        ' x is read again from the radio buttons here, since setting Checked in code, as the
        ' loaders do, does not raise Click.
        If RadioButton1.Checked = True Then
            x = 1
        End If
        If RadioButton2.Checked = True Then
            x = 2
        End If

        s = "Update main set document_address='" & Replace(TextBox1.Text, "'", "''")
        s += ("', document_date=#" & (DateTimePicker1.Value.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)))
        s += ("#, few=" & m)
        s += (", d_number='" + Replace(TextBox2.Text, "'", "''") + "'")
        s = s & " , document_case=" & x
        ' A loaded document with hm 2 and two new scans has scanvar 5, so hm becomes 4.
        If fromDisk = False Then
            s = s & " ,hm=" & CStr(scanvar - 1)
        Else
            s = s & " ,hm=" & f
        End If

        s = s & "  where file_number=" & c
        s = s & " and  document_number=" & Val(Label9.Text)
        r = (MsgBox("هل انت متاكدمن التعديل", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "انتبه"))

        If r = MsgBoxResult.Yes Then
            ExQuery("Update")
        Else
            Exit Sub
        End If

        ' Deleting every link and then inserting one per ListBox1 entry makes the list the
        ' complete new set, so removed entries disappear and none are doubled.
        s = "Delete * from pp where file_number=" & c

        s = s & " and  document_number=" & Val(Label9.Text)

        ExQuery("Delete")
        For i = 0 To ListBox1.Items.Count - 1

            s = "select * from pcode where "
            s += ("name =" & "'" & Replace(ListBox1.Items(i), "'", "''") & "'")
            ExQuery("Select")


            z = Val(ds.Tables(0).Rows(0)("code").ToString)
            s = "Insert into pp(file_number,document_number,pictureto) values "
            s = s & "(" & c
            s = s & " ," & Val(Label9.Text)
            s = s & "," & z
            s = s & ")"
            ExQuery("Insert")


        Next
        If fromDisk = True Then
            lastPage = f
        Else
            lastPage = scanvar - 1
        End If
        If fromDisk = False Then
            MsgBox(updatef)
            MsgBox(ListBox2.Items.Count - 1)
            ' Only pages after updatef are copied. With updatef 2 and five ListBox2 items, indices
            ' 3 and 4 are written as (3).jpg and (4).jpg, and earlier pages are already on disk.
            ' lastPage is not read in this branch.
            For i = updatef + 1 To ListBox2.Items.Count - 1

                FileCopy(extb(i), Application.StartupPath & "\images\" & c & Label9.Text & "(" & i & ").jpg")

            Next
        Else
            ' When the main image was chosen from disk (fromDisk True), all pages 0..f are copied,
            ' overwriting same-named files.
            For i = 0 To lastPage

                If i = 0 Then
                    FileCopy(extb(i), Application.StartupPath & "\images\" & c & Label9.Text & ".jpg")
                Else
                    FileCopy(extb(i), Application.StartupPath & "\images\" & c & Label9.Text & "(" & i & ").jpg")
                End If

            Next
        End If
        showtree()

    End Sub

    ''' <summary>
    ''' Finds a document by the number in TextBox3 within the file in ComboBox1. It loads the
    ''' document the way a tree double-click does: the fields, the out name, the linked pcode names,
    ''' extb and the page counters. Label9 takes the found number, so later update and delete act on
    ''' it.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ListBox1.Items.Clear()


        ' A blank file name stops here with a message, after ListBox1 has already been cleared.
        If Len(Trim((ComboBox1.Text))) = 0 Then
            MsgBox("الرجاء اختيار الملف", MsgBoxStyle.Exclamation, "انتبه")
        Else

            s = "select * from files where name='"
            s = s + "" & Replace(ComboBox1.Text, "'", "''") & "'"
            ExQuery("Select")
            s = "select * from main where file_number=" + ds.Tables(0).Rows(0)("code").ToString

            s = s & " and  document_number=" & Val(TextBox3.Text)

            ExQuery("Select")
            If ds.Tables(0).Rows.Count <> 0 Then


                Label9.Text = ds.Tables(0).Rows(0)("document_number").ToString
                TextBox1.Text = ds.Tables(0).Rows(0)("document_address").ToString
                DateTimePicker1.Value = ds.Tables(0).Rows(0)("document_date")
                TextBox2.Text = ds.Tables(0).Rows(0)("d_number").ToString

                Dim documentCase As String

                ' document_case is compared as text here, "1" or "2", with the same effect as in
                ' the tree loader.
                documentCase = ds.Tables(0).Rows(0)("document_case").ToString

                If documentCase = CStr(2) Then
                    RadioButton2.Checked = True
                ElseIf documentCase = CStr(1) Then
                    RadioButton1.Checked = True
                End If

                s = "select * from out where code=" + ds.Tables(0).Rows(0)("few").ToString


                ExQuery1("Select")


                ComboBox2.Text = ds1.Tables(0).Rows(0)("name").ToString
                s = "select * from files where name='"
                s = s + "" & Replace(ComboBox1.Text, "'", "''") & "'"
                ExQuery("Select")
                s = "select * from pp where file_number=" + ds.Tables(0).Rows(0)("code").ToString

                s = s & " and  document_number=" & Val(TextBox3.Text)

                ExQuery("Select")
                If ds.Tables(0).Rows.Count <> 0 Then


                    For i = 0 To ds.Tables(0).Rows.Count - 1

                        s = "select * from pcode where code=" + ds.Tables(0).Rows(i)("pictureto").ToString

                        ExQuery1("Select")

                        If ds1.Tables(0).Rows.Count <> 0 Then
                            ListBox1.Items.Add((ds1.Tables(0).Rows(0)("name").ToString))
                        End If
                    Next
                End If
            Else
                MsgBox("المستند غير مخزن في المنظومة", MsgBoxStyle.Information, "ملاحظة")
                Exit Sub

            End If
            s = "select * from files where name='"
            s = s + "" & Replace(ComboBox1.Text, "'", "''") & "'"
            ExQuery("Select")
            Dim fileCode As Integer = ds.Tables(0).Rows(0)("code")
            s = "select * from main where file_number=" + ds.Tables(0).Rows(0)("code").ToString

            s = s & " and  document_number=" & Val(TextBox3.Text)

            ExQuery("Select")
            hm1 = CInt(ds.Tables(0).Rows(0)("hm").ToString)

            Dim strs(4) As String
            strs(0) = Application.StartupPath

            strs(1) = "\images\"
            strs(2) = (CStr(fileCode))

            ' Val turns text such as "012" into 12, matching the number used in the saved file
            ' names.
            strs(3) = CStr(Val(TextBox3.Text))

            strs(4) = (".jpg")

            ' If the main image is missing, the method returns before extb and the counters are
            ' set.
            If FileExists(Join(strs, "")) Then
                f1.PictureBox1.Image = Image.FromFile(Join(strs, ""))
            Else
                f1.PictureBox1.Image = Nothing
                Exit Sub
            End If
            ListBox2.Items.Clear()
            For i = 0 To hm1
                If i = 0 Then
                    extb(i) = (Join(strs, ""))
                    ListBox2.Items.Add("النسخة الاصلية")
                Else
                    Dim strs2(6) As String
                    strs2(0) = Application.StartupPath

                    strs2(1) = "\images\"
                    strs2(2) = (CStr(fileCode))

                    strs2(3) = CStr(Val(TextBox3.Text))
                    strs2(4) = "("
                    strs2(5) = CStr(i)
                    strs2(6) = (").jpg")

                    extb(i) = (Join(strs2, ""))
                    ListBox2.Items.Add(i)

                End If
            Next
            ' The page counters are set as a document opened from the tree sets them.
            updatef = hm1
            fromDisk = False
            f = hm1
            scanvar = hm1 + 1
        End If
    End Sub

    ''' <summary>
    ''' Adds an attachment picked from disk. k is set True only by Button13, so a main image must be
    ''' picked from disk first.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        If k = False Then
            MsgBox("الرجاء اختيار الصوره الاصليه")
            Exit Sub
        End If
        ' ofd.FileName still holds the previous selection here (the main image on the first
        ' attachment) and is kept before the dialog replaces it.
        Dim mainImagePath As String = ofd.FileName
        ofd.Filter = "Image Files (*.bmp) | *.bmp|JPEG Files (*.jpg)|*.jpg|Gif Files (*.gif)|*.gif|AllFiles (*.*)|*.*"

        ofd.FilterIndex = 2

        ofd.Title = "اختار الصورة"

        ofd.CheckFileExists = True

        ofd.CheckPathExists = True

        ofd.ValidateNames = True

        ofd.DereferenceLinks = True

        ofd.InitialDirectory = "C:\"

        ofd.RestoreDirectory = True

        If (ofd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Scanning and re-picking the main image are disabled once attachments start; a
            ' ComboBox1 selection or an emptied ListBox2 enables them again.
            Button11.Enabled = False
            Button13.Enabled = False


            ' A file already held in extb(0) to extb(f) is refused with a message.
            For i = 0 To f

                If extb(i) = ofd.FileName Then
                    MsgBox("تم اختيار الصوره مسبقا")
                    Exit Sub
                End If

            Next


            ' Suppose Button13 picked A, leaving f = 0. Picking B adds the main item and 1, stores
            ' B in extb(1) and sets f to 1; picking C then fills extb(2) and sets f to 2, so
            ' saving stores hm 2 and copies three files. The main image's ListBox2 item is added
            ' only here.
            If firstAttachment = True Then
                ListBox2.Items.Add("النسخة الاصلية")

                extb(0) = mainImagePath

                PictureBox1.Image = Image.FromFile(ofd.FileName)

                f += 1
                ListBox2.Items.Add(f)
                extb(f) = ofd.FileName
                firstAttachment = False


            Else
                PictureBox1.Image = Image.FromFile(ofd.FileName)

                f += 1
                ListBox2.Items.Add(f)
                extb(f) = ofd.FileName

            End If


        End If
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Scans a page into a new temporary file. The first page is the main image and each further
    ''' press adds a page, counted by scanvar as save, update, remove and view read them.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        fromDisk = False
        ' GetTempFileName creates an empty file with a unique name, which the scanner then writes
        ' into.
        strFileName = Path.GetTempFileName()
        Twain.TransferMode = DYNAMICTWAINCTRLLib.enumTW_TRANSFERMODE.TWSX_FILE
        ' extb and scanvar change only when both setting the transfer file and acquiring return
        ' True, so a failed scan leaves the page count as it was.
        If Twain.SetFileXferInfo(strFileName, DYNAMICTWAINCTRLLib.enumTW_FILEFORMAT.TWFF_JFIF) AndAlso Twain.AcquireImage() Then
            extb(scanvar) = strFileName
            ' Index 0 gets the main image item, and later scans show their index, which
            ' ListBox2_DoubleClick reads back with Val.
            If scanvar = 0 Then
                ListBox2.Items.Add("النسخة الاصلية")
            Else
                ListBox2.Items.Add(scanvar)
            End If
            scanvar += 1
        End If
    End Sub

    ''' <summary>
    ''' Shows the file just written by the scan, using the path Button11 put in strFileName before
    ''' acquiring.
    ''' </summary>
    Private Sub Twain_OnPostTransfer(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Twain.OnPostTransfer

        Dim stream As New System.IO.FileStream(strFileName, IO.FileMode.Open)
        PictureBox1.Image = System.Drawing.Image.FromStream(stream)
        stream.Close()

    End Sub

    ''' <summary>
    ''' Picks the main image from disk. fromDisk True makes save and update count pages with f
    ''' rather than scanvar.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        fromDisk = True

        ofd.Filter = "Image Files (*.bmp) | *.bmp|JPEG Files (*.jpg)|*.jpg|Gif Files (*.gif)|*.gif|AllFiles (*.*)|*.*"

        ofd.FilterIndex = 2

        ofd.Title = "اختار الصورة"

        ofd.CheckFileExists = True

        ofd.CheckPathExists = True

        ofd.ValidateNames = True

        ofd.DereferenceLinks = True

        ofd.InitialDirectory = "C:\"

        ofd.RestoreDirectory = True

        If (ofd.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Picking a main image restarts the disk page count at index 0 with f = 0; ListBox2 is
            ' not cleared here.
            PictureBox1.Image = Image.FromFile(ofd.FileName)
            k = True
            firstAttachment = True
            f = 0
            extb(0) = ofd.FileName

        End If
    End Sub

    ''' <summary>
    ''' Opens Form4 and hides this form rather than closing it.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim f As New Form4
        f.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Also handles ComboBox1.SelectedIndexChanged. It fills ComboBox2 with out names other than
    ''' the chosen file name, enables scanning and picking again, and clears the fields and page
    ''' lists, which resets scanvar to 0.
    ''' </summary>
    Private Sub ComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ComboBox2.Items.Clear()

        s = "Select * From out where  out.name<>'" & Replace(ComboBox1.Text, "'", "''") & "'"

        ExQuery("Select")

        If ds.Tables(0).Rows.Count <> 0 Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ComboBox2.Items.Add((ds.Tables(0).Rows(i)("name").ToString))
            Next
        End If
        Button11.Enabled = True
        Button13.Enabled = True
        clear()
    End Sub

    ''' <summary>
    ''' Fills ComboBox3 with pcode names other than the two names chosen in ComboBox1 and ComboBox2;
    ''' with no rows the list stays empty.
    ''' </summary>
    Private Sub ComboBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        ComboBox3.Items.Clear()

        s = "Select * From pcode where  pcode.name<>'" & Replace(ComboBox2.Text, "'", "''") & "'"
        s = s & " and pcode.name<>'" & Replace(ComboBox1.Text, "'", "''") & "'"
        ExQuery("Select")

        If ds.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If
        For i = 0 To ds.Tables(0).Rows.Count - 1
            ComboBox3.Items.Add((ds.Tables(0).Rows(i)("name").ToString))
        Next

    End Sub
#Region "Function ValidateFields"
    ''' <summary>
    ''' Checks the fields in order and stops at the first failure, marking that control with
    ''' ErrorProvider1 and clearing the marks on fields that passed. It overwrites s with the
    ''' subject's first character, so it must run before a query is built in s, as Button5 does.
    ''' </summary>
    Function ValidateFields() As Boolean
        If Len(Trim(ComboBox1.Text)) = 0 Then
            ErrorProvider1.SetError(ComboBox1, "الرجاءاختيارالوارد من")
            ComboBox1.Focus()
            Return (False)
        Else
            ErrorProvider1.SetError(ComboBox1, "")
        End If

        If Len(Trim(TextBox1.Text)) = 0 Then
            ErrorProvider1.SetError(TextBox1, "        الرجاءادخال الموضوع")
            TextBox1.Focus()
            Return (False)
        Else
            ErrorProvider1.SetError(TextBox1, "")

        End If
        s = Mid(TextBox1.Text, 1, 1)
        ' A subject whose first character is a digit, such as "5 copies", is refused.
        If IsNumeric(s) Then
            ErrorProvider1.SetError(TextBox1, "الرجاء ادخال الحرف فى البداية  الموضوع")
            Return (False)
        Else
            ErrorProvider1.SetError(TextBox1, "")
        End If
        If Len(Trim(TextBox2.Text)) = 0 Then
            ErrorProvider1.SetError(TextBox2, "        الرجاءادخال الرقم")
            TextBox2.Focus()
            Return (False)
        Else
            ErrorProvider1.SetError(TextBox2, "")

        End If
        If Len(Trim(ComboBox2.Text)) = 0 Then
            ErrorProvider1.SetError(ComboBox2, "        الرجاءاختيار الصادرالى")
            ComboBox2.Focus()
            Return (False)
        Else
            ErrorProvider1.SetError(ComboBox2, "")

        End If
        ' A date and time later than the current moment is refused.
        If DateTimePicker1.Value > Now Then
            MsgBox("ادخالك للتاريخ غير صحيح")
            Return (False)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Resets the fields, the case to 1 and both lists, and sets scanvar to 0; f, k, fromDisk and
    ''' extb keep their values.
    ''' </summary>
    Sub clear()
        TextBox1.Clear()
        TextBox2.Clear()
        RadioButton1.Checked = True
        x = 1
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        scanvar = 0
    End Sub


#End Region

    ''' <summary>
    ''' Closing this form shows a new Form4.
    ''' </summary>
    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Dim n As New Form4

        n.Show()
        Me.Hide()

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ListBox2.Items.Add(ComboBox3.Text)
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ListBox2.SelectedIndex < 0 Then
            MsgBox("الرجاء اختيار العنصر المراد حذفة")
            ListBox1.Focus()
        Else
            ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected page from ListBox2. With an empty list it only enables scanning and
    ''' picking again and resets f and k. Both scanvar and f drop by one whatever the source, since
    ''' saving reads only the one that fromDisk selects.
    ''' </summary>
    Private Sub Button15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click


        If ListBox2.Items.Count = 0 Then
            ch = False
            Button11.Enabled = True
            Button13.Enabled = True
            f = 0
            k = False
            Exit Sub
        Else
            ch = False
            If ListBox2.SelectedIndex < 0 Then
                MsgBox("الرجاء اختيار العنصر المراد حذفة")
                ListBox2.Focus()
                Exit Sub
            Else
                ' Later pages move down one place in extb and in the list, so item i stays page i.
                Dim d As Integer = ListBox2.SelectedIndex
                ListBox2.Items.RemoveAt(d)
                ' Suppose pages 0 to 3 exist and page 1 is removed, leaving items 0, 2 and 3. The
                ' loop moves extb(2) to 1 and extb(3) to 2 and renames the items 1 and 2. extb(3)
                ' keeps its old path but falls outside the new count.
                For i = d To ListBox2.Items.Count - 1
                    extb(i) = extb(i + 1)
                    If i > 0 Then ListBox2.Items(i) = i
                Next
                scanvar -= 1
                f -= 1
            End If

        End If


        ' Once the last page is removed, the form returns to its state before any image was
        ' picked.
        If ListBox2.Items.Count = 0 Then
            Button11.Enabled = True

            Button13.Enabled = True
            ch = False
            f = 0
            k = False
        End If


    End Sub

    ''' <summary>
    ''' Item 0 shows the main image. Other items hold their extb index as text.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        ' For items after 0, Val of the item text gives the extb index, and the renumbering in
        ' Button15_Click_1 keeps each item pointing at its page.
        If ListBox2.SelectedIndex = 0 Then
            Dim myBmp As New Bitmap(extb(0))
            PictureBox1.Image = myBmp
        End If
        If ListBox2.SelectedIndex > 0 Then
            Dim myBmp As New Bitmap(extb(Val(ListBox2.Items(ListBox2.SelectedIndex))))
            PictureBox1.Image = myBmp
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub

End Class
