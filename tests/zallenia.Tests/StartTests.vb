''' <summary>
''' Walks the program's window sequence on its own UI thread. The start screen's Button1 hides it
''' and shows the menu, the menu's Button1 hides itself and shows the documents screen held in f1,
''' and Button9 hides that screen and shows the menu again. Closing the documents screen also
''' returns to the menu, whose Button1 then builds a new f1, and closing the menu ends the program
''' thread.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Form12_leads_to_Form4_then_Form1_and_Back_returns_to_Form4()
        Ui.Start()
        Dim start As Form12 = Shown(Of Form12)()
        Click(start.Button1)
        Dim menu As Form4 = Shown(Of Form4)()
        Assert.NotNull(menu)
        Assert.False(Run(Function() start.Visible))

        Click(menu.Button1)
        Dim documents As Form1 = Shown(Of Form1)()
        Assert.Same(Run(Function() f1), documents)
        Assert.False(Run(Function() menu.Visible))

        Click(documents.Button9)
        Assert.False(Run(Function() documents.Visible))
        Assert.NotNull(Shown(Of Form4)())
    End Sub

    <Fact>
    Public Sub Closing_Form1_returns_to_a_menu_that_makes_Form1_anew_and_closing_the_menu_ends_the_program()
        Dim closed As Form1 = OpenForm1()
        Act(Sub() closed.Close())
        Dim menu As Form4 = Shown(Of Form4)()
        Assert.NotNull(menu)

        Click(menu.Button1)
        Dim documents As Form1 = Shown(Of Form1)()
        Assert.NotSame(closed, documents)
        Assert.Same(Run(Function() f1), documents)

        Click(documents.Button9)
        Act(Sub() Shown(Of Form4)().Close())
        Assert.True(Ended())
    End Sub

End Class
