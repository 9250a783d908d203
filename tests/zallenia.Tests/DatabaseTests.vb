Imports System.IO

Public Class DatabaseTests

    <Fact>
    Public Sub ExQuery_inserts_updates_and_deletes_with_the_files_SQL_forms()
        OpenForm1()
        Assert.True(File.Exists("dfg.mdb"))
        Assert.Empty(Act(Sub()
                             ' The quoted 'a#b' keeps its # because quoted strings are matched
                             ' before #…# date literals, while #12/14/2026# is read month first
                             ' and stored as 14 December 2026.
                             m1Public.s = "Insert into main(file_number,document_number,document_address,document_date,d_number,document_case,few,hm) values (3 ,12,'a#b',#12/14/2026#,'r1',2,1,0)"
                             ExQuery("Insert")
                         End Sub))
        Dim row As DataRow = Query("select * from main where file_number=3").Rows(0)
        Assert.Equal("a#b", row("document_address"))
        Assert.Equal(New Date(2026, 12, 14), row("document_date"))

        ' The update reports one message box, while the insert above reports none, so its Act
        ' returns an empty list.
        Assert.Equal({"تمت عملية التعديل بنجاح"}, Act(Sub()
                                                          m1Public.s = "Update main set document_address='b', document_date=#1/2/2025#, few=1  where file_number=3 and  document_number=12"
                                                          ExQuery("Update")
                                                      End Sub))
        row = Query("select * from main where file_number=3").Rows(0)
        Assert.Equal("b", row("document_address"))
        Assert.Equal(New Date(2025, 1, 2), row("document_date"))

        Act(Sub()
                ' The leading space and the missing space before the star exercise the Jet form
                ' "Delete * from", which is rewritten to "Delete from" before SQLite runs it.
                m1Public.s = " Delete* from main where file_number=3 and  document_number=12"
                ExQuery("Delete")
            End Sub)
        Assert.Equal(0, Query("select * from main").Rows.Count)
    End Sub

    <Fact>
    Public Sub A_bad_statement_ends_in_ExQuerys_catch()
        OpenForm1()
        Dim texts As List(Of String) = Act(Sub()
                                               m1Public.s = "Insert into nowhere(name) values ('x')"
                                               ExQuery("Insert")
                                           End Sub)
        ' The failing insert shows exactly one message, whose text names the missing table, and
        ' the connection is left closed afterwards.
        Assert.Contains("nowhere", Assert.Single(texts))
        Assert.Equal(ConnectionState.Closed, Run(Function() conn.State))
    End Sub

End Class
