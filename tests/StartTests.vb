Imports System.Windows.Forms
Imports Xunit

Public Class StartTests

    ' Starts the program as its users do, looks at the main window once it is shown, then quits it.
    Private Shared Function Started(ByVal arguments() As String, ByVal look As Action(Of Form)) As Boolean
        ' The Windows Forms timer ticks on the message loop that Run starts, so the check runs
        ' only after that loop is going and the window has been shown.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Stopping before the check makes it run once; otherwise it would fire again every
                ' 100 ms.
                timer.Stop()
                look(Application.OpenForms(0))
            End Sub
        timer.Start()
        Dim program As New Global.WindowsApplication1.My.MyApplication()
        ' Run blocks until the program ends, so the check and the quit click both happen inside
        ' this call.
        program.Run(arguments)
        ' True only when every open form has closed after Run returns.
        Return Application.OpenForms.Count = 0
    End Function

    <Fact>
    Sub WithoutArgumentsForm1ListsTheCustomersAndQuitEndsTheProgram()
        Database.Create(TwoCustomers)
        Assert.True(Started({},
            Sub(window)
                Dim form As Form1 = Assert.IsType(Of Form1)(window)
                Assert.Equal("My BBS-Problem", form.Text)
                Assert.True(form.PMP1.Visible)
                Assert.Equal(2, form.dgvkunden.Rows.Count)
                AssertBrowseState(form.TGBKunden, form.ThemedToolStrip2)
                ' The click must end the program, or Run would not return.
                form.ToolStripButton1.PerformClick()
            End Sub))
    End Sub

    <Fact>
    Sub WithArgumentForm2Form2ListsTheCustomersAndQuitEndsTheProgram()
        Database.Create(TwoCustomers)
        Assert.True(Started({"Form2"},
            Sub(window)
                Dim form As Form2 = Assert.IsType(Of Form2)(window)
                Assert.Equal(2, form.dgvkunden.Rows.Count)
                AssertBrowseState(form.TGBKunden, form.ThemedToolStrip2)
                form.cmdquit.PerformClick()
            End Sub))
    End Sub

End Class
