Imports Xunit

''' <summary>
''' Runs Form2 through the same shown-form setup, over the same two seeded customers.
''' </summary>
Public Class Form2Tests
    Inherits FormTests(Of Form2)

    <Fact>
    Sub ChoosingARowShowsItsNamesInBothBoundBoxes()
        form.dgvkunden.CurrentCell = form.dgvkunden.Rows(1).Cells(0)
        Assert.Equal("Eva", form.txtfirstname.Text)
        Assert.Equal("Kunz", form.txtlastname.Text)
    End Sub

    <Fact>
    Sub NewTypeAndSaveWritesTheCustomerAndUndoDropsANewRow()
        form.cmdkundenneu.PerformClick()
        form.txtfirstname.Text = "Anna"
        form.txtlastname.Focus()
        form.txtlastname.Text = "Berg"
        Assert.Null(MessageShownBy(AddressOf form.cmdkundensave.PerformClick))
        Assert.Equal(1L, Database.Execute("select count(*) from Customers where cust_FirstName = 'Anna' and cust_LastName = 'Berg'"))
        AssertBrowseState(form.TGBKunden, form.ThemedToolStrip2)

        form.cmdkundenneu.PerformClick()
        form.txtfirstname.Text = "Ida"
        form.cmdkundenundo.PerformClick()
        ' The first new customer was saved and so stays; only the unsaved second new row is
        ' dropped, leaving three rows in both grid and table.
        Assert.Equal(3, form.dgvkunden.Rows.Count)
        Assert.Equal(3L, Database.Execute("select count(*) from Customers"))
        AssertBrowseState(form.TGBKunden, form.ThemedToolStrip2)
    End Sub

    <Fact>
    Sub SaveThatTheDatabaseRefusesKeepsTheNewRowToUndo()
        Database.Execute("create trigger refuse before insert on Customers begin select raise(abort, 'refused'); end")
        form.cmdkundenneu.PerformClick()
        form.txtfirstname.Text = "Anna"
        Assert.Equal("Fehler beim Speichern", MessageShownBy(AddressOf form.cmdkundensave.PerformClick))
        AssertEditState(form.TGBKunden, form.ThemedToolStrip2)

        ' The refused row is still pending after the failed save, so Undo removes it and nothing
        ' is left to write.
        form.cmdkundenundo.PerformClick()
        Assert.False(form.CustomersBO1.IsDirty)
        Assert.Equal(2, form.dgvkunden.Rows.Count)
        AssertBrowseState(form.TGBKunden, form.ThemedToolStrip2)
    End Sub

    <Fact>
    Sub EditAndDeleteOnBothFormsOnlyShowTheMessage()
        ' A Form1 is shown beside this form over the same database, so the buttons of both forms
        ' are clicked in one pass.
        Using form1 As Form1 = Shown(New Form1())
            For Each button As Windows.Forms.ToolStripButton In {form1.cmdkundenedit, form1.cmdkundendelete, form.cmdkundenedit, form.cmdkundendelete}
                Assert.Equal("Nothings happens here", MessageShownBy(AddressOf button.PerformClick))
            Next
        End Using
        ' No clicked button touched the data, so the seed count holds.
        Assert.Equal(2L, Database.Execute("select count(*) from Customers"))
    End Sub

End Class
