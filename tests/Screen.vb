Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' What a user of the forms sees: a window shown and its events run, and the message boxes it raises.
Module Screen

    Public Const TwoCustomers As String = "insert into Customers (cust_Company, cust_FirstName, cust_LastName, cust_City) values ('ACME', 'Max', 'Muster', 'Bern'), ('Beta AG', 'Eva', 'Kunz', 'Basel')"

    Function Shown(Of T As Form)(ByVal form As T) As T
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ' Runs the action and returns the text of the message box it showed, closing it; Nothing if none.
    Function MessageShownBy(ByVal action As Action) As String
        Dim text As String = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If open.GetType().Name = "MessageBoxForm" Then
                        text = CStr(open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open))
                        open.Close()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return text
    End Function

    Sub AssertBrowseState(ByVal group As Control, ByVal buttons As ToolStrip)
        Assert.False(group.Enabled)
        Assert.Equal({True, True, False, False, True}, ButtonsEnabled(buttons))
    End Sub

    Sub AssertEditState(ByVal group As Control, ByVal buttons As ToolStrip)
        Assert.True(group.Enabled)
        Assert.Equal({False, False, True, True, False}, ButtonsEnabled(buttons))
    End Sub

    ' New, Edit, Save, Undo and Delete, in that order.
    Private Function ButtonsEnabled(ByVal buttons As ToolStrip) As Boolean()
        Return buttons.Items.Cast(Of ToolStripItem).Take(5).Select(Function(b) b.Enabled).ToArray()
    End Function

End Module

' Each test opens a new form of type T over two customers.
Public MustInherit Class FormTests(Of T As {Form, New})
    Implements IDisposable

    Protected ReadOnly form As T

    Protected Sub New()
        Database.Create(TwoCustomers)
        form = Shown(New T())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

End Class
