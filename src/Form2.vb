' A customer maintenance form that drives a StrataFrame customer business object through
' BBSCustomers. The grid dgvkunden lists the records, and the TGBKunden group holds the fields
' used to edit one. Button clicks move the form between two states. In browse state the grid and
' New/Edit/Delete are usable. In edit state only Save and Undo are usable and the grid is locked.
' The leditmode flag tracks whether a new record is still pending.
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.Data
Imports MicroFour.StrataFrame.Business.UI
Imports MicroFour.StrataFrame.UI.TypeSelection.Business
Public Class Form2

    ''' <summary>
    ''' The flag is set to True by New and again after a failed Save. Save, Undo and Quit clear it,
    ''' and Quit reads it to decide whether to discard a pending record.
    ''' </summary>
    Dim leditmode = False


    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CustomersBO1_ParentFormLoading() Handles CustomersBO1.ParentFormLoading
        ' The form opens in browse state with the field group disabled.
        CustomersBO1.Fillall()
        TGBKunden.Enabled = False
        cmdkundenneu.Enabled = True
        cmdkundenedit.Enabled = True
        cmdkundensave.Enabled = False
        cmdkundenundo.Enabled = False
        cmdkundendelete.Enabled = True
    End Sub

    Private Sub cmdkundenneu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdkundenneu.Click
        dgvkunden.Enabled = False
        cmdkundenneu.Enabled = False
        cmdkundenedit.Enabled = False
        cmdkundensave.Enabled = True
        cmdkundenundo.Enabled = True
        cmdkundendelete.Enabled = False
        ' Add creates the new record first, so that the following Edit applies to that record.
        BBSCustomers.BusinessObject.Add()
        BBSCustomers.BusinessObject.Edit()
        leditmode = True
        TGBKunden.Enabled = True
        txtfirstname.Focus()

    End Sub



    Private Sub cmdkundensave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdkundensave.Click
        leditmode = False

        If CustomersBO1.IsDirty Then
            txtkhelp.Visible = True
            txtkhelp.Focus()
            txtkhelp.Visible = False
            ' If the save fails, leditmode is set back to True so that Quit still undoes the
            ' unsaved record.
            If BBSCustomers.BusinessObject.Save = SaveUndoResult.Success Then

            Else
                MsgBox("Fehler beim Speichern")
                leditmode = True
                Exit Sub
            End If
        End If


        ' This runs when nothing was dirty or Save succeeded; after a failed Save the record can be
        ' saved again or undone.
        cmdkundenneu.Enabled = True
        cmdkundenedit.Enabled = True
        cmdkundensave.Enabled = False
        cmdkundenundo.Enabled = False
        cmdkundendelete.Enabled = True
        TGBKunden.Enabled = False
        dgvkunden.Enabled = True
        BBSCustomers.BusinessObject.Refresh()
        dgvkunden.Focus()

    End Sub

    Private Sub cmdkundenundo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdkundenundo.Click

        leditmode = False

        ' Undo discards the pending changes before the buttons return to browse state.
        BBSCustomers.BusinessObject.Undo()

        TGBKunden.Enabled = False
        cmdkundenneu.Enabled = True
        cmdkundenedit.Enabled = True
        cmdkundensave.Enabled = False
        cmdkundenundo.Enabled = False
        cmdkundendelete.Enabled = True
        TGBKunden.Enabled = False
        dgvkunden.Enabled = True
        dgvkunden.Focus()

    End Sub


    Private Sub TGBKunden_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If leditmode Then BBSCustomers.BusinessObject.Undo()
        leditmode = False

    End Sub

    Private Sub cmdkundenedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdkundenedit.Click
        MsgBox("Nothings happens here")
    End Sub

    Private Sub cmdkundendelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdkundendelete.Click
        MsgBox("Nothings happens here")
    End Sub

    Private Sub cmdquit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdquit.Click
        ' The pending record is undone before closing only when leditmode shows one is open.
        If leditmode Then BBSCustomers.BusinessObject.Undo()
        leditmode = False

        Me.Close()



    End Sub

End Class
