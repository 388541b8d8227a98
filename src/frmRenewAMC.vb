Namespace Organizer
''' <summary>
''' Renew AMC: a card whose AMC runs out gets a new card (next card number from LastNo) for the
''' new period, linked back to it by srnold_SrnID as the Card No. form steps between them; the old
''' card is cancelled as renewed, so that only the new one takes complaints and AMC letters.
''' </summary>
Public Class frmRenewAMC
    Implements ITransaction

    ''' <summary>
    ''' wl_SrnID is the srnID of the old card loaded for renewal; 0 means none is loaded, and
    ''' validation then fails. wl_CardNo is that card's number: grid clicks and Enter set it before
    ''' wp_Retrieve, and the success message shows it.
    ''' </summary>
    Private wl_SrnID, wl_CardNo As Long
    ''' <summary>
    ''' These are filled by wf_CheckModuleRights on load. Only wb_Add (Save) and wb_Print (AMC
    ''' letter) change the toolbar.
    ''' </summary>
    Private wb_Add, wb_Edit, wb_Print, wb_Delete As Boolean
    ''' <summary>
    ''' One transaction object serves every save of this form. wp_Add begins it and then either
    ''' commits or rolls back.
    ''' </summary>
    Private OAccessTrans As New clsDataStore.Access.Transaction

#Region "ITransaction Members"

    ''' <summary>
    ''' Both checks always run, so both error marks can show together; when both fail, focus ends on
    ''' the amount box. A blank amount passes and is saved as 0 through Val.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        wf_Isvalid = True
        If wl_SrnID = 0 Then
            wf_Isvalid = False
            epRenewAMC.SetError(txtCardNo, "Please enter Card No")
            txtCardNo.Focus()
        Else
            epRenewAMC.SetError(txtCardNo, "")
        End If
        If Trim(txtAMCAmount.Text) <> "" And Not IsNumeric(txtAMCAmount.Text) Then
            wf_Isvalid = False
            epRenewAMC.SetError(txtAMCAmount, "Please enter a valid Amount")
            txtAMCAmount.Focus()
        Else
            epRenewAMC.SetError(txtAMCAmount, "")
        End If
    End Function

    ''' <summary>
    ''' The new card copies the unit, customer and installation of the old one.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ll_CardNo As Long
        Dim ls_Sql As String
        Try
            ' Every step up to CommitTransaction is in one transaction. A failure anywhere rolls
            ' back the new card, the cancelling of the old card and the counter update together.
            OAccessTrans.BeginTransaction()
            ' When no LastNo row exists for card numbers, one is created with a last number of 0,
            ' so the first renewed card gets number 1. Appending "" lets Val turn an empty result
            ' into 0.
            If Val(OAccessTrans.GetSingleValue("SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & eLastNo.CardNo) & "") = 0 Then
                OAccessTrans.InsertStatement("INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) VALUES(?, " & eLastNo.CardNo & ",0,'CardNo',?)", comm_lw_depID, comm_lw_YearID)
            End If
            ' The new number is the stored last number plus one: a stored 250 gives card 251. The
            ' counter itself is written only after the insert succeeds.
            ll_CardNo = OAccessTrans.GetSingleValue("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = " & eLastNo.CardNo) + 1
            ' The INSERT ... SELECT copies the old card's row. The old srnID goes into
            ' srnold_SrnID. Placeholders, in order: card number, warranty type, AMC start, AMC
            ' expiry, amount, then the srnID of the source row.
            ls_Sql = "INSERT INTO SerialNo(proID, cusID, RegID, iadID, srnold_SrnID, srnSerialNumber, srnCompressorNo, srnFanMotorNo, srnBrandName, SrnModelName, srnTon, " & _
                     "srnCardNo, srnBillingType_lstID, srnWarrantyType_lstID, srnParentInvoiceNo, srnParentInvoiceDate, srnInstalledDate, srnInstalledAT, " & _
                     "srnInstallationName, srnInstallationAddress, srnInstallationTelephone, srnAmcDate, srnAmcExpireDate, srnAmcAmount, srnRemarks) " & _
                     "SELECT proID, cusID, RegID, iadID, srnID, srnSerialNumber, srnCompressorNo, srnFanMotorNo, srnBrandName, SrnModelName, srnTon, " & _
                     "?, srnBillingType_lstID, ?, srnParentInvoiceNo, srnParentInvoiceDate, srnInstalledDate, srnInstalledAT, " & _
                     "srnInstallationName, srnInstallationAddress, srnInstallationTelephone, ?, ?, ?, srnRemarks FROM SerialNo WHERE srnID = ?"
            ' An empty warranty type or amount reaches the database as 0 through Val.
            OAccessTrans.InsertStatement(ls_Sql, ll_CardNo, CLng(Val(cboType.SelectedValue & "")), dtpAMCDate.Value.Date, dtpAMCExpiryDate.Value.Date, Val(txtAMCAmount.Text), wl_SrnID)
            ' The old card is cancelled with today's date and a reason naming the new number.
            ' wp_Retrieve and the grid both skip cancelled cards, so it is no longer offered for
            ' renewal.
            OAccessTrans.UpdateStatement("UPDATE SerialNo SET srnCancelledDate = ?, srnCancelledReason = ? WHERE srnID = ?", Today, "Renewed as Card No. " & ll_CardNo, wl_SrnID)
            OAccessTrans.UpdateStatement("UPDATE LastNo SET lnoLastNumber = ? WHERE lnoType_lstID = " & eLastNo.CardNo, ll_CardNo)
            OAccessTrans.CommitTransaction()
            MsgBox("Card No. " & wl_CardNo & " is renewed as Card No. " & ll_CardNo, MsgBoxStyle.Information, "Service - Renew AMC")
            wp_Clear()
            wp_FillGridRenewAMC()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        wl_SrnID = 0
        wl_CardNo = 0
        ' The Expiring Till filter is not reset, so the grid keeps its current range.
        For Each lo_Text As TextBox In New TextBox() {txtCardNo, txtName, txtSerialNo, txtModelName, txtOldExpiryDate, txtAMCAmount}
            lo_Text.Clear()
        Next
        If cboType.Items.Count > 0 Then cboType.SelectedIndex = -1
        dtpAMCDate.Value = Today
        ' The default period is one year less a day: it ends the day before the same date next
        ' year.
        dtpAMCExpiryDate.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Year, 1, Today))
        epRenewAMC.SetError(txtCardNo, "")
        epRenewAMC.SetError(txtAMCAmount, "")
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        ' Only active warranty types are offered. The enum value is joined into the SQL as a
        ' number.
        cboType.DataSource = clsDataStore.Access.FillStatement("SELECT lstID, lstName FROM sysChild WHERE pstID = " & esysParent.WarrantyType & " AND lstIsActive = ?", True)
        cboType.DisplayMember = "lstName"
        cboType.ValueMember = "lstID"
    End Sub

    ''' <summary>
    ''' Loads the card numbered wl_CardNo that is not cancelled; the new period starts the day after
    ''' the old one ends.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odt As New DataTable
        ' wl_CardNo is copied first because wp_Clear sets it to 0. The copy is what gets searched
        ' for and written back.
        Dim ll_CardNo As Long = wl_CardNo
        Try
            wp_Clear()
            odt = clsDataStore.Access.FillStatement("SELECT srnID, srnCardNo, srnInstallationName, srnSerialNumber, srnBrandName, SrnModelName, srnTon, srnWarrantyType_lstID, srnAmcExpireDate, srnAmcAmount " & _
                                                    "FROM SerialNo WHERE srnCancelledDate IS NULL AND srnCardNo = ?", ll_CardNo)
            ' When nothing matches, the form stays cleared with wl_SrnID at 0, so Save fails
            ' validation.
            If odt.Rows.Count = 0 Then
                MsgBox("Card No. does not exists !", MsgBoxStyle.Exclamation, "Invalid Card No.")
                Exit Sub
            End If
            With odt.Rows(0)
                wl_SrnID = .Item("srnID")
                wl_CardNo = ll_CardNo
                txtCardNo.Text = ll_CardNo
                txtName.Text = .Item("srnInstallationName").ToString()
                txtSerialNo.Text = .Item("srnSerialNumber").ToString()
                ' The model is shown as brand, model and tonnage joined with hyphens.
                txtModelName.Text = .Item("srnBrandName").ToString() & "-" & .Item("SrnModelName").ToString() & "-" & .Item("srnTon").ToString()
                txtAMCAmount.Text = .Item("srnAmcAmount").ToString()
                ' The old card's warranty type is preselected; the user may change it before
                ' saving.
                cboType.SelectedValue = .Item("srnWarrantyType_lstID")
                If Not .IsNull("srnAmcExpireDate") Then
                    txtOldExpiryDate.Text = CDate(.Item("srnAmcExpireDate")).ToShortDateString()
                    ' Setting the start date fires dtpAMCDate_ValueChanged, which sets the expiry
                    ' one year less a day later. An old expiry on the last day of a month gives a
                    ' new period from the 1st of the next month to that same last day a year on. A
                    ' null old expiry leaves the wp_Clear defaults.
                    dtpAMCDate.Value = DateAdd(DateInterval.Day, 1, CDate(.Item("srnAmcExpireDate")))
                End If
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

    Private Sub frmRenewAMC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            If bg_Laptop = True Then
                tsbSave.Enabled = False
            ElseIf log_ProfileID <> -1 Then
                ' On a laptop only Save is disabled. Otherwise Save follows the add right and the
                ' AMC letter button follows the print right.
                ModLogin.wf_CheckModuleRights(eModules.Service_RenewAMC, wb_Add, wb_Edit, wb_Print, wb_Delete)
                tsbSave.Enabled = wb_Add
                tsbAMCLetter.Enabled = wb_Print
            End If
            ' By default the grid lists cards expiring up to one month from today.
            dtpExpiringTill.Value = DateAdd(DateInterval.Month, 1, Today)
            ' wp_Fill runs before wp_Clear so that cboType has items when wp_Clear blanks its
            ' selection.
            wp_Fill()
            wp_Clear()
            wp_FillGridRenewAMC()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmRenewAMC_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' This drops the shared reference to this form once it closes.
        objfrmRenewAMC = Nothing
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        wp_Clear()
        grdRenewAMC.ClearSelection()
        txtCardNo.Focus()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() = True Then
                wp_Add()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The AMC letter of the loaded card, or the letter form alone to pick a range.
    ''' </summary>
    Private Sub tsbAMCLetter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAMCLetter.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only one letter form is kept. If it is already open, it is only brought to the front
            ' and the current wl_SrnID is not passed to it again.
            If IsNothing(objfrmAMCLetterReport) Then
                objfrmAMCLetterReport = New frmAMCLetter_Report
                objfrmAMCLetterReport.wl_SrnID_AMCLetter = wl_SrnID
                objfrmAMCLetterReport.MdiParent = ow_Main
                objfrmAMCLetterReport.Show()
            End If
            objfrmAMCLetterReport.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        wp_FillGridRenewAMC()
    End Sub

    Private Sub grdRenewAMC_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRenewAMC.CellClick
        If grdRenewAMC.RowCount > 0 Then
            ' The card number is read by column name. wp_Retrieve then looks up the uncancelled
            ' card with that number.
            wl_CardNo = CLng(grdRenewAMC.Item("srnCardNo", grdRenewAMC.CurrentRow.Index).Value)
            wp_Retrieve()
        End If
    End Sub

    Private Sub txtCardNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCardNo.KeyPress
        ' Only Enter with numeric text starts a lookup. Selecting all afterwards lets the next
        ' number typed replace the old one.
        If Asc(e.KeyChar) = Keys.Enter AndAlso IsNumeric(txtCardNo.Text) Then
            wl_CardNo = CLng(txtCardNo.Text)
            wp_Retrieve()
            txtCardNo.SelectAll()
        End If
    End Sub

    Private Sub dtpAMCDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAMCDate.ValueChanged
        ' The expiry always follows the start date, so an expiry entered by hand is overwritten
        ' whenever the start date changes.
        dtpAMCExpiryDate.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Year, 1, dtpAMCDate.Value.Date))
    End Sub

    ''' <summary>
    ''' Cards not cancelled whose AMC runs out by the chosen date, the earliest first.
    ''' </summary>
    Private Sub wp_FillGridRenewAMC()
        Try
            ' srnCardNo > 0 leaves out rows without a card number. Only the date part of Expiring
            ' Till is compared, and a card expiring on that day is included.
            grdRenewAMC.DataSource = clsDataStore.Access.FillStatement("SELECT srnID, srnCardNo, srnInstallationName, srnAmcExpireDate FROM SerialNo " & _
                "WHERE srnCardNo > 0 AND srnCancelledDate IS NULL AND srnAmcExpireDate <= ? ORDER BY srnAmcExpireDate", dtpExpiringTill.Value.Date)
            grdRenewAMC.Columns(0).Visible = False
            grdRenewAMC.Columns(1).HeaderText = "Card No."
            grdRenewAMC.Columns(2).HeaderText = "Installation Name"
            grdRenewAMC.Columns(2).Width = 220
            grdRenewAMC.Columns(3).HeaderText = "AMC Expiry Date"
            ' No row shows as selected until the user clicks one.
            grdRenewAMC.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace
