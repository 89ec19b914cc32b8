Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Each test gets the base class's new database with two seeded customers and a shown Form1.
''' </summary>
Public Class Form1Tests
    Inherits FormTests(Of Form1)

    Private Sub ClickLink(ByVal title As String)
        ' Single throws unless exactly one menu button carries the title, and Cast throws if the
        ' menu holds anything but buttons.
        form.ThemedLinkMenu1.Controls.Cast(Of Button)().Single(Function(entry) entry.Text = title).PerformClick()
    End Sub

    Private Sub NewCustomer(ByVal firstName As String, ByVal lastName As String)
        form.cmdkundenneu.PerformClick()
        form.txtfirstname.Text = firstName
        ' Moving focus away lets the first-name box raise Leave, which is where a bound Textbox
        ' writes its text into the current row.
        form.txtlastname.Focus()
        form.txtlastname.Text = lastName
    End Sub

    <Fact>
    Sub OrdersShowsItsPageAndCustomersReloadsTheList()
        ClickLink("Orders")
        Assert.True(form.PMP2.Visible)
        Assert.False(form.PMP1.Visible)
        Database.Execute("insert into Customers (cust_FirstName, cust_LastName) values ('Ida', 'Roth')")
        ClickLink("Customers")
        Assert.True(form.PMP1.Visible)
        ' This is the two seeds plus the row inserted directly, so the list must have been read
        ' again. The view allows no new-entry row, so the grid counts no extra row.
        Assert.Equal(3, form.dgvkunden.Rows.Count)
        AssertBrowseState(form.TGBKunden, form.ThemedToolStrip2)
    End Sub

    <Fact>
    Sub ChoosingARowShowsItsNames()
        ' Row 1 is the second seeded customer. Moving the grid's cell moves the business object's
        ' current row, and the boxes follow.
        form.dgvkunden.CurrentCell = form.dgvkunden.Rows(1).Cells(0)
        Assert.Equal("Eva", form.txtfirstname.Text)
        Assert.Equal("Kunz", form.txtlastname.Text)
    End Sub

    <Fact>
    Sub NewTypeAndSaveWritesTheCustomer()
        NewCustomer("Anna", "Berg")
        Assert.Null(MessageShownBy(AddressOf form.cmdkundensave.PerformClick))
        Assert.Equal(1L, Database.Execute("select count(*) from Customers where cust_FirstName = 'Anna' and cust_LastName = 'Berg'"))
        Assert.Equal(3, form.dgvkunden.Rows.Count)
        Assert.True(form.dgvkunden.Enabled)
        AssertBrowseState(form.TGBKunden, form.ThemedToolStrip2)
    End Sub

    <Fact>
    Sub NewThenUndoDropsTheNewRow()
        NewCustomer("Anna", "Berg")
        form.cmdkundenundo.PerformClick()
        Assert.Equal(2, form.dgvkunden.Rows.Count)
        Assert.False(form.CustomersBO1.IsDirty)
        AssertBrowseState(form.TGBKunden, form.ThemedToolStrip2)
    End Sub

    <Fact>
    Sub SaveThatTheDatabaseRefusesShowsTheErrorAndCanBeTriedAgain()
        Database.Execute("create trigger refuse before insert on Customers begin select raise(abort, 'refused'); end")
        NewCustomer("Anna", "Berg")
        Assert.Equal("Fehler beim Speichern", MessageShownBy(AddressOf form.cmdkundensave.PerformClick))
        ' The trigger aborts the insert, so the table still holds only the two seeds.
        Assert.Equal(2L, Database.Execute("select count(*) from Customers"))
        AssertEditState(form.TGBKunden, form.ThemedToolStrip2)

        Database.Execute("drop trigger refuse")
        Assert.Null(MessageShownBy(AddressOf form.cmdkundensave.PerformClick))
        ' The unsaved row is sent again. The aborted insert took no key, so the row gets 3, after
        ' 1 and 2.
        Assert.Equal(1L, Database.Execute("select count(*) from Customers where cust_pk = 3 and cust_FirstName = 'Anna' and cust_LastName = 'Berg'"))
        AssertBrowseState(form.TGBKunden, form.ThemedToolStrip2)
    End Sub

    <Fact>
    Sub SaveWithNothingChangedWritesNothing()
        ' Any UPDATE now aborts, so a Success result proves that Save issued no statement for
        ' unchanged rows.
        Database.Execute("create trigger refuse before update on Customers begin select raise(abort, 'refused'); end")
        form.cmdkundensave.Enabled = True
        Assert.Null(MessageShownBy(AddressOf form.cmdkundensave.PerformClick))
        Assert.Equal(MicroFour.StrataFrame.Data.SaveUndoResult.Success, form.CustomersBO1.Save())
        AssertBrowseState(form.TGBKunden, form.ThemedToolStrip2)
    End Sub

End Class
