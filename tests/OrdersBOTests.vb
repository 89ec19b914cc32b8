Imports System.ComponentModel
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Data
Imports Xunit

Public Class OrdersBOTests

    Public Sub New()
        ' xUnit builds a new instance for each test, so each test starts from a new database with
        ' two orders, whose keys come out as 1 and 2.
        Database.Create("insert into Orders (or_cust_pk, or_ponumber, or_Created, or_Version) values (1, 'PO-1', '2026-12-01 10:00:00', 1), (2, 'PO-2', '2026-12-02 11:30:00', 3)")
    End Sub

    <Fact>
    Sub FillallReadsEveryOrderAndAnAddedOrderIsSaved()
        Dim orders As New OrdersBO()
        ' The binding source is attached before loading so that setting its Position below moves
        ' the order object's current row.
        Dim rows As New BusinessBindingSource(New Container()) With {.BusinessObject = orders}
        orders.Fillall()
        Assert.Equal({1, 1}, {orders.or_pk, orders.or_cust_pk})
        Assert.Equal("PO-1", orders.or_ponumber)
        rows.Position = 1
        Assert.Equal(2, orders.or_pk)
        Assert.Equal("PO-2", orders.or_ponumber)
        Assert.Equal(#12/2/2026 11:30:00 AM#, orders.or_Created)
        Assert.Equal(3, orders.or_Version)

        orders.Add()
        orders.or_cust_pk = 1
        orders.or_ponumber = "PO-3"
        orders.or_Created = #12/14/2026#
        orders.or_Version = 1
        Assert.Equal(SaveUndoResult.Success, orders.Save())
        ' The added row left or_pk empty, so after the insert it holds the key the database gave
        ' it: the next one after 1 and 2.
        Assert.Equal(3, orders.or_pk)

        Dim again As New OrdersBO()
        Dim againRows As New BusinessBindingSource(New Container()) With {.BusinessObject = again}
        again.Fillall()
        ' A new object reads the table again; position 2 is the third row, the order just saved.
        againRows.Position = 2
        Assert.Equal({3, 1}, {again.or_pk, again.or_cust_pk})
        Assert.Equal("PO-3", again.or_ponumber)
        Assert.Equal(#12/14/2026#, again.or_Created)
    End Sub

    Private Class CheckedOrdersBO
        Inherits OrdersBO

        Public Sub New()
            AddHandler CheckRulesOnCurrentRow, Sub(e) If String.IsNullOrEmpty(or_ponumber) Then AddBrokenRule(OrdersBOFieldNames.or_ponumber, "required")
        End Sub
    End Class

    <Fact>
    Sub ABrokenRuleStopsTheSave()
        Dim orders As New CheckedOrdersBO()
        orders.Add()
        orders.or_ponumber = ""
        Assert.Equal(SaveUndoResult.Failed, orders.Save())
        ' Save returned before writing, so only the two seeded orders exist.
        Assert.Equal(2L, Database.Execute("select count(*) from Orders"))
    End Sub

End Class
