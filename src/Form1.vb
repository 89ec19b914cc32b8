' Customer maintenance page that switches between a browse state and an edit state by enabling and
' disabling the grid, the input group box and the toolbar buttons. Activating the page reloads all
' customers. New adds a record and opens the inputs. Save or Undo ends the edit and returns to
' browse. Leaving the group box undoes the current row while lEditmode is set.
Imports MicroFour.StrataFrame.UI
Imports MicroFour.StrataFrame.UI.Windows.Forms
Imports MicroFour.StrataFrame.Business
Public Class Form1
    ''' <summary>
    ''' Flag read by TGBKunden_Leave; Save, Undo and Leave each clear it.
    ''' </summary>
    Dim lEditmode = False

    Private Sub TGBKunden_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TGBKunden.Load

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()

    End Sub

    Private Sub ThemedToolStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ThemedToolStrip2.ItemClicked

    End Sub

    ''' <summary>
    ''' Every activation reloads the full customer list and resets to browse state, with inputs
    ''' locked, save and undo off, and the other buttons on.
    ''' </summary>
    Private Sub PMP1_PageActivated(ByVal e As MicroFour.StrataFrame.UI.Windows.Forms.PanelPageEventArgs) Handles PMP1.PageActivated
        'PMP1 activated:
        CustomersBO1.Fillall()
        TGBKunden.Enabled = False
        cmdkundenneu.Enabled = True
        cmdkundenedit.Enabled = True
        cmdkundensave.Enabled = False
        cmdkundenundo.Enabled = False
        cmdkundendelete.Enabled = True
    End Sub

Private Sub cmdkundenneu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdkundenneu.Click
        ' The grid is disabled so the selection cannot move off the new row while it is being
        ' edited.
        dgvkunden.Enabled = False
        cmdkundenneu.Enabled = False
        cmdkundenedit.Enabled = False
        cmdkundensave.Enabled = True
        cmdkundenundo.Enabled = True
        cmdkundendelete.Enabled = False
        ' The record is added before the group box is enabled and focused, so the inputs show the
        ' new row.
        Me.Add()
        TGBKunden.Enabled = True
        txtfirstname.Focus()
    End Sub

    Private Sub cmdkundensave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdkundensave.Click
        lEditmode = False

        If CustomersBO1.IsDirty = True Then

            ' Focus passes through the helper box, then it is hidden again, so the save runs with
            ' focus off the input fields.
            txtkhelp.Visible = True
            txtkhelp.Focus()
            txtkhelp.Visible = False
            ' Any result other than Success counts as a failure.
            If (CustomersBO1.Save = MicroFour.StrataFrame.Data.SaveUndoResult.Success) = True Then

            Else
                ' After a failed save the page stays in edit mode, so the row can be saved again or
                ' undone.
                MsgBox("Fehler beim Speichern")
                Exit Sub
            End If
        End If

        ' Reached after a successful save, or directly when nothing was changed; both paths return
        ' to browse state.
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
        lEditmode = False
        ' Only the current row is reverted, such as the one just added by New.
        CustomersBO1.Undo(MicroFour.StrataFrame.Business.BusinessUndoType.CurrentRowOnly)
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

    Private Sub TGBKunden_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TGBKunden.Leave
        ' The row is undone only while lEditmode is set; the flag is cleared either way.
        If lEditmode Then
            BBSCustomers.BusinessObject.Undo(MicroFour.StrataFrame.Business.BusinessUndoType.CurrentRowOnly)
        End If
        lEditmode = False

    End Sub

    Private Sub cmdkundenedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdkundenedit.Click
        MsgBox("Nothings happens here")

    End Sub

    Private Sub cmdkundendelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdkundendelete.Click
        MsgBox("Nothings happens here")
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
