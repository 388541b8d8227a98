Namespace Organizer
''' <summary>
''' New AMC: a card for a unit the dealer did not sell (billing type 4, "3rd Party AMC" on the
''' Card No. form), numbered from LastNo like every card, with its AMC period and amount.
''' </summary>
Public Class frmNewAMC
    Implements ITransaction

    ''' <summary>
    ''' Filled by the module-rights check at load; wb_Add decides whether Save is enabled.
    ''' </summary>
    Private wb_Add, wb_Edit As Boolean
    ''' <summary>
    ''' One transaction object serves the form's whole life; wp_Add begins a transaction on it for
    ''' each card and either commits or rolls back.
    ''' </summary>
    Private OAccessTrans As New clsDataStore.Access.Transaction

#Region "ITransaction Members"

    ''' <summary>
    ''' A card needs its billing customer and a serial number; the amount, when given, a number.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Every check runs even after one fails, so each field's error icon is set or cleared on
        ' the same pass. Each failing field takes focus in turn, so the last failing one keeps it:
        ' a missing customer and a bad amount leave focus on the amount.
        wf_Isvalid = True
        If IsNothing(cboCustomer.SelectedValue) Then
            wf_Isvalid = False
            epNewAMC.SetError(cboCustomer, "Please select a Customer")
            cboCustomer.Focus()
        Else
            epNewAMC.SetError(cboCustomer, "")
        End If
        If Trim(txtSerialNo.Text) = "" Then
            wf_Isvalid = False
            epNewAMC.SetError(txtSerialNo, "Please enter a Serial No")
            txtSerialNo.Focus()
        Else
            epNewAMC.SetError(txtSerialNo, "")
        End If
        ' A blank amount passes, and wp_Add's Val turns it into 0.
        If Trim(txtAMCAmount.Text) <> "" And Not IsNumeric(txtAMCAmount.Text) Then
            wf_Isvalid = False
            epNewAMC.SetError(txtAMCAmount, "Please enter a valid Amount")
            txtAMCAmount.Focus()
        Else
            epNewAMC.SetError(txtAMCAmount, "")
        End If
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ll_CardNo As Long
        Dim ls_Sql As String
        Try
            OAccessTrans.BeginTransaction()
            ' Appending "" turns a Nothing or null result into text, so Val gives 0 when no CardNo
            ' counter row exists. The counter is then created at 0, which makes the first card
            ' number 1.
            If Val(OAccessTrans.GetSingleValue("SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & eLastNo.CardNo) & "") = 0 Then
                OAccessTrans.InsertStatement("INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) VALUES(?, " & eLastNo.CardNo & ",0,'CardNo',?)", comm_lw_depID, comm_lw_YearID)
            End If
            ' The next number is the stored last number plus one: a stored 41 gives card 42.
            ll_CardNo = OAccessTrans.GetSingleValue("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = " & eLastNo.CardNo) + 1
            ls_Sql = "INSERT INTO SerialNo(cusID, srnCardNo, srnBillingType_lstID, srnWarrantyType_lstID, srnSerialNumber, srnBrandName, SrnModelName, srnTon, " & _
                     "srnInstallationName, srnInstallationAddress, srnInstallationTelephone, srnAmcDate, srnAmcExpireDate, srnAmcAmount, srnRemarks) " & _
                     "VALUES(?, ?, 4, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            ' The ? placeholders are filled by position, so these 14 values must stay in column
            ' order; billing type 4 is written literally. An unselected warranty type gives
            ' Nothing & "", which Val turns into 0.
            OAccessTrans.InsertStatement(ls_Sql, CLng(cboCustomer.SelectedValue), ll_CardNo, CLng(Val(cboType.SelectedValue & "")), wf_Text(txtSerialNo), _
                                         wf_Text(txtBrandName), wf_Text(txtModelName), wf_Text(txtTonnage), wf_Text(txtName), wf_Text(txtAddress), _
                                         wf_Text(txtPhone), dtpAMCDate.Value.Date, dtpAMCExpiryDate.Value.Date, Val(txtAMCAmount.Text), wf_Text(txtNote))
            ' The counter moves up only after the card row is inserted, and both commit together.
            ' A failed insert rolls back and leaves the counter where it was.
            OAccessTrans.UpdateStatement("UPDATE LastNo SET lnoLastNumber = ? WHERE lnoType_lstID = " & eLastNo.CardNo, ll_CardNo)
            OAccessTrans.CommitTransaction()
            ' The message comes after the commit, so the number shown is the one stored.
            MsgBox("New Card No. " & ll_CardNo, MsgBoxStyle.Information, "Service - New AMC")
            ' Fields are cleared only on success; after a rollback the entries stay for another
            ' try.
            wp_Clear()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_Sql = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        For Each lo_Text As TextBox In New TextBox() {txtName, txtAddress, txtPhone, txtSerialNo, txtBrandName, txtModelName, txtTonnage, txtAMCAmount, txtNote}
            lo_Text.Clear()
        Next
        ' Each list is reset only when it holds items; -1 leaves no entry picked, which wf_Isvalid
        ' then reports for the customer.
        If cboCustomer.Items.Count > 0 Then cboCustomer.SelectedIndex = -1
        If cboType.Items.Count > 0 Then cboType.SelectedIndex = -1
        ' Setting the start date fires dtpAMCDate_ValueChanged only when the date actually
        ' changes. The expiry is therefore also set here, for when the start was already today.
        dtpAMCDate.Value = Today
        dtpAMCExpiryDate.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Year, 1, Today))
        For Each lo_Control As Control In New Control() {cboCustomer, txtSerialNo, txtAMCAmount}
            epNewAMC.SetError(lo_Control, "")
        Next
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        ' Only active customers and active warranty types are offered; the type list is the
        ' sysChild rows under the WarrantyType parent.
        cboCustomer.DataSource = clsDataStore.Access.FillStatement("SELECT cusID, cusName FROM Customer WHERE cusIsActive = ? ORDER BY cusName", True)
        cboCustomer.DisplayMember = "cusName"
        cboCustomer.ValueMember = "cusID"
        cboType.DataSource = clsDataStore.Access.FillStatement("SELECT lstID, lstName FROM sysChild WHERE pstID = " & esysParent.WarrantyType & " AND lstIsActive = ?", True)
        cboType.DisplayMember = "lstName"
        cboType.ValueMember = "lstID"
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

#End Region

    Private Sub frmNewAMC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' On a laptop, Save stays disabled whatever the rights. With profile -1, no rights
            ' check runs and Save keeps its current state.
            If bg_Laptop = True Then
                tsbSave.Enabled = False
            ElseIf log_ProfileID <> -1 Then
                ModLogin.wf_CheckModuleRights(eModules.Service_NewAMC, wb_Add, wb_Edit)
                tsbSave.Enabled = wb_Add
            End If
            ' Lists are filled before wp_Clear so that clearing finds items to deselect.
            wp_Fill()
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmNewAMC_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the shared reference so it no longer points at this closing form.
        objfrmNewAMC = Nothing
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        wp_Clear()
        cboCustomer.Focus()
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' The free trial stops once 10 AMC cards exist.
            If lg_LicenseType = 0 Then
                ' For license type 0, the count of billing type 4 rows is compared with
                ' log_DataLock; at or above it, the save stops before validation.
                If clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM SerialNo WHERE srnBillingType_lstID = 4") >= log_DataLock Then
                    If MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & _
                           "If you wish to purchase kindly mail us at sales@vendor.example" & _
                           vbNewLine & vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER") = MsgBoxResult.Yes Then
                        ' Yes opens the default mail handler through a mailto link with the
                        ' edition in the subject; either answer ends the save.
                        Process.Start("mailto:" + "sales@vendor.example support@vendor.example" + "?subject=" + "Intersted to buy Organizer " & Product_Edition & " Edition")
                    End If
                    Exit Sub
                End If
            End If
            ' wp_Add runs only when every check in wf_Isvalid passed.
            If wf_Isvalid() = True Then
                wp_Add()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The billing customer's name, address and telephone are offered as the installation's.
    ''' </summary>
    Private Sub cboCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCustomer.SelectionChangeCommitted
        Dim odt As New DataTable
        Try
            ' SelectionChangeCommitted fires for the user's own choice, not when wp_Clear sets
            ' SelectedIndex to -1, so clearing does not refill these fields. A choice does
            ' overwrite any installation details already typed.
            odt = clsDataStore.Access.FillStatement("SELECT cusName, cusAddress, cusTelephone FROM Customer WHERE cusID = ?", CLng(cboCustomer.SelectedValue))
            ' If no row comes back, the fields stay as they are; ToString turns null columns into
            ' empty text.
            If odt.Rows.Count > 0 Then
                txtName.Text = odt.Rows(0)("cusName").ToString()
                txtAddress.Text = odt.Rows(0)("cusAddress").ToString()
                txtPhone.Text = odt.Rows(0)("cusTelephone").ToString()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' An AMC runs a year less a day, as frmChangeAMCDate sets it.
    ''' </summary>
    Private Sub dtpAMCDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAMCDate.ValueChanged
        ' Uses the date part only: a start on the 10th of a month gives an expiry on the 9th of
        ' that month a year later.
        dtpAMCExpiryDate.Value = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Year, 1, dtpAMCDate.Value.Date))
    End Sub

    ''' <summary>
    ''' Every text value written to SerialNo passes through this trim.
    ''' </summary>
    Private Function wf_Text(ByVal Box As TextBox) As String
        Return Trim(Box.Text)
    End Function

End Class
End Namespace
