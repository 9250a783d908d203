Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: runs the program (m1Public.main) on a UI thread of its own and drives its forms
''' as a user does, answering the message boxes and dialogs that an action opens.
''' </summary>
Module Ui
    Private program As Thread
    Private host As Form

    ''' <summary>
    ''' Starts the program in a new empty folder, so with a fresh dfg.mdb, unless it runs.
    ''' </summary>
    Sub Start()
        If program IsNot Nothing AndAlso program.IsAlive Then Return
        Environment.CurrentDirectory = NewFolder()
        program = New Thread(AddressOf m1Public.main)
        program.SetApartmentState(ApartmentState.STA)
        program.IsBackground = True
        host = Nothing
        program.Start()
        WaitFor(Function() Shown(Of Form12)() IsNot Nothing)
        host = Shown(Of Form12)()
    End Sub

    ''' <summary>
    ''' Waits for the program to end, as it does when its last window closes.
    ''' </summary>
    Function Ended() As Boolean
        Return program.Join(10000)
    End Function

    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' The program's documents screen f1, made anew in a new folder (a fresh database) with no
    ''' page images left in the program's images folder; or, not fresh, as the next run of the
    ''' program shows it.
    ''' </summary>
    Function OpenForm1(Optional ByVal fresh As Boolean = True) As Form1
        Start()
        For Each file As String In Directory.GetFiles(Path.GetDirectoryName(Application.StartupPath))
            If fresh AndAlso file.StartsWith(Application.StartupPath & "\images\") Then IO.File.Delete(file)
        Next
        Return Run(Function()
                       If fresh Then Environment.CurrentDirectory = NewFolder()
                       f1.Dispose()
                       f1 = New Form1
                       f1.Show()
                       Return f1
                   End Function)
    End Function

    ''' <summary>
    ''' Rows read through the program's own ExQuery1.
    ''' </summary>
    Function Query(ByVal sql As String) As DataTable
        Return Run(Function()
                       m1Public.s = sql
                       ExQuery1("Select")
                       Return ds1.Tables(0)
                   End Function)
    End Function

    ''' <summary>
    ''' Page images as a user has them on disk: JPEG files of different sizes in a new folder.
    ''' </summary>
    Function Pages(ByVal count As Integer) As String()
        Dim folder As String = NewFolder()
        Dim files(count - 1) As String
        For i As Integer = 0 To count - 1
            files(i) = Path.Combine(folder, "page" & i & ".jpg")
            Using page As New Bitmap(40 + i, 30)
                page.Save(files(i), Imaging.ImageFormat.Jpeg)
            End Using
        Next
        Return files
    End Function

    ''' <summary>
    ''' The items of a ComboBox or ListBox as the user reads them.
    ''' </summary>
    Function Texts(ByVal items As IList) As String()
        Return Run(Function() items.Cast(Of Object)().Select(Function(item) item.ToString()).ToArray())
    End Function

    Function Run(Of T)(ByVal work As Func(Of T)) As T
        Return CType(host.Invoke(work), T)
    End Function

    ''' <summary>
    ''' Does what a user does on the UI thread and answers each dialog that it opens with the
    ''' next answer (Yes once they run out). Returns the texts of the message boxes.
    ''' </summary>
    Function Act(ByVal action As Action, ByVal ParamArray answers() As String) As List(Of String)
        Dim texts As New List(Of String)
        Dim queue As New Queue(Of String)(answers)
        Dim answered As New Dictionary(Of Form, Date)
        Dim done As IAsyncResult = host.BeginInvoke(action)
        Dim limit As Date = Now.AddSeconds(30)
        Do Until done.IsCompleted
            host.Invoke(Sub() Answer(queue, answered, texts))
            Thread.Sleep(50)
            If Now > limit Then Throw New TimeoutException("the action did not end")
        Loop
        host.EndInvoke(done)
        Return texts
    End Function

    Function Click(ByVal button As Button, ByVal ParamArray answers() As String) As List(Of String)
        Return Act(Sub() button.PerformClick(), answers)
    End Function

    Function DoubleClick(ByVal control As Control, ByVal ParamArray answers() As String) As List(Of String)
        Dim onDoubleClick As MethodInfo = GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return Act(Sub() onDoubleClick.Invoke(control, {EventArgs.Empty}), answers)
    End Function

    ''' <summary>
    ''' Answers each modal dialog once, after the poll that found it has returned: a message box
    ''' by its button (Yes, No or OK), a file dialog with a file name, a name dialog with a name.
    ''' </summary>
    Private Sub Answer(ByVal answers As Queue(Of String), ByVal answered As Dictionary(Of Form, Date), ByVal texts As List(Of String))
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not form.Visible OrElse Not form.Modal Then Continue For
            ' A file dialog that closes while it still makes thumbnails hangs in Mono: a second
            ' passes first, as it does for a user.
            If Not answered.ContainsKey(form) Then answered.Add(form, Now.AddSeconds(1))
            If answered(form) = Date.MaxValue OrElse (form.GetType().Name = "DialogForm" AndAlso Now < answered(form)) Then Continue For
            answered(form) = Date.MaxValue
            Dim answer As String = If(answers.Count > 0, answers.Dequeue(), "Yes")
            If form.GetType().Name = "MessageBoxForm" Then
                texts.Add(CStr(Field(form, "msgbox_text")))
                Dim click As MethodInfo = form.GetType().GetMethod(answer & "Click", BindingFlags.NonPublic Or BindingFlags.Instance)
                form.BeginInvoke(Sub() click.Invoke(form, {form, EventArgs.Empty}))
            ElseIf form.GetType().Name = "DialogForm" Then
                Dim dialog As Object = Field(form, "owner")
                CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = answer
                form.BeginInvoke(Sub() CType(Field(dialog, "openSaveButton"), Button).PerformClick())
            ElseIf TypeOf form Is Form2 Then
                CType(form, Form2).TextBox1.Text = answer
                form.BeginInvoke(Sub() CType(form, Form2).Button1.PerformClick())
            End If
        Next
    End Sub

    Private Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim type As Type = target.GetType()
        Do Until type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>
    ''' The shown form of the type, or Nothing.
    ''' </summary>
    Function Shown(Of T As Form)() As T
        Dim find As Func(Of T) = Function() Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
        If host Is Nothing Then Return find()
        Return Run(find)
    End Function

    Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(30)
        Do Until condition()
            If Now > limit Then Throw New TimeoutException()
            Thread.Sleep(50)
        Loop
    End Sub
End Module
