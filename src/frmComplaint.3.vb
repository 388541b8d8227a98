Namespace Organizer
Partial Public Class frmComplaint
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "INTERFACE MEMBERS"

    ''' <summary>
    ''' Name, address and telephone are required (the labels marked *). Every check runs, so all
    ''' error marks show at once.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' The checks run in the order name, address, telephone, and each failing one takes the
        ' focus. The last failing field therefore keeps it. Example: with name and telephone both
        ' empty, focus ends on the telephone box.
        Try
            wf_Isvalid = True
            If Trim(cboCustomer.Text) = "" Then
                wf_Isvalid = False
                epComplaint.SetError(cboCustomer, "Please enter a Name")
                cboCustomer.Focus()
            Else
                epComplaint.SetError(cboCustomer, "")
            End If
            If Trim(txtAddress.Text) = "" Then
                wf_Isvalid = False
                epComplaint.SetError(txtAddress, "Please enter an Address")
                txtAddress.Focus()
            Else
                epComplaint.SetError(txtAddress, "")
            End If
            If Trim(txtTelNo.Text) = "" Then
                wf_Isvalid = False
                epComplaint.SetError(txtTelNo, "Please enter a Telephone No.")
                txtTelNo.Focus()
            Else
                epComplaint.SetError(txtTelNo, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' Saves a new complaint with the next number from LastNo and puts it on the assign list
    ''' through a ServiceReminder row dated the complaint date.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_SQL As String
        Dim ld_Date As Date
        Try
            ' The transaction opens before the number is read. Reading the number, both inserts
            ' and the LastNo update then commit or roll back as one. Example: a LastNo value of 41
            ' gives complaint 42 and stores 42.
            OAccessTrans.BeginTransaction()
            wp_GetComplaintNo()

            ld_Date = dtpComplaintDate.Value.Date
            ' The customer ID is settled before the insert. A combo pick counts only when no card
            ' is loaded; otherwise the card's customer stays.
            wp_SetCustomerID()

            ls_SQL = "INSERT INTO Complain(compNumber, compDate, cusID, srnID, compCardNo, compPreviousComplainNo, compName, compAddress, compTelNo, compPersonCalled, compComplainType, compRemarks, compInWarrenty) VALUES(?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            ' The value InsertStatement returns is kept as wl_CompID and links the reminder row
            ' below. Val turns an empty previous-number box into 0. The arguments must follow the
            ' column order of the ? markers.
            wl_CompID = OAccessTrans.InsertStatement(ls_SQL, wl_ComplaintNo, ld_Date, wl_CusID, wl_SrnID, wl_CardNo, Val(txtPreCompNo.Text), _
                     Trim(cboCustomer.Text), Trim(txtAddress.Text), Trim(txtTelNo.Text), _
                     Trim(txtPersonCalled.Text), Trim(cboComplaintType.Text), Trim(txtCompDetails.Text), wf_InWarranty())

            ls_SQL = "INSERT INTO ServiceReminder(cusId, srnID, compID, svrDate) VALUES(?, ?, ?, ?)"
            OAccessTrans.InsertStatement(ls_SQL, wl_CusID, wl_SrnID, wl_CompID, ld_Date)

            ' Storing the number just used makes the next wp_GetComplaintNo hand out that number
            ' plus one.
            ls_SQL = "UPDATE LastNo SET lnoLastNumber = ? WHERE lnoType_lstID = " & eLastNo.Complaint
            OAccessTrans.UpdateStatement(ls_SQL, wl_ComplaintNo)

            OAccessTrans.CommitTransaction()
            MsgBox("Complaint No. " & wl_ComplaintNo, MsgBoxStyle.Information, "Service - New Complaint No.")
        Catch ex As Exception
            ' Resetting wl_CompID means an add that failed is not later taken for a saved
            ' complaint and edited.
            OAccessTrans.RollbackTransaction()
            wl_CompID = 0
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the complaint; a reminder still waiting to be assigned follows its date and card.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_SQL As String
        Dim ld_Date As Date
        Try
            OAccessTrans.BeginTransaction()
            ' As in wp_Add, wp_SetCustomerID runs before the write so wl_CusID follows the card
            ' when one is loaded.
            ld_Date = dtpComplaintDate.Value.Date
            wp_SetCustomerID()

            ls_SQL = "UPDATE Complain SET compDate = ?, cusID = ?, srnID = ?, compCardNo = ?, compPreviousComplainNo = ?, " & _
                     "compName = ?, compAddress = ?, compTelNo = ?, compPersonCalled = ?, compComplainType = ?, compRemarks = ?, " & _
                     "compInWarrenty = ? WHERE compID = ?"
            ' The arguments are positional and must match the SET order, with wl_CompID last for
            ' the WHERE clause.
            OAccessTrans.UpdateStatement(ls_SQL, ld_Date, wl_CusID, wl_SrnID, wl_CardNo, Val(txtPreCompNo.Text), _
                     Trim(cboCustomer.Text), Trim(txtAddress.Text), Trim(txtTelNo.Text), Trim(txtPersonCalled.Text), _
                     Trim(cboComplaintType.Text), Trim(txtCompDetails.Text), wf_InWarranty(), wl_CompID)

            ' The reminder is matched by compID. If no ServiceReminder row has this compID, the
            ' UPDATE changes nothing and raises no error.
            ls_SQL = "UPDATE ServiceReminder SET cusId = ?, srnID = ?, svrDate = ? WHERE compID = ?"
            OAccessTrans.UpdateStatement(ls_SQL, wl_CusID, wl_SrnID, ld_Date, wl_CompID)

            OAccessTrans.CommitTransaction()
            MsgBox("Record Saved ", MsgBoxStyle.Information, "Service - Complaint")
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' A complaint can be deleted only while it has not been assigned (no ServiceHistory row).
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim ocol_Collection As New Collection
        Try
            ' A form with no complaint loaded has wl_CompID at 0, so there is nothing to delete.
            If wl_CompID = 0 Then
                MsgBox("Please select a Complaint to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
            ElseIf MessageBox.Show("Are you sure you want to Delete this Complaint ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The count query is handed to CanDeleteStatements, and the delete goes ahead only
                ' when it returns True.
                ocol_Collection.Add("SELECT COUNT(1) FROM ServiceHistory WHERE compID = " & wl_CompID)
                If clsDataStore.Access.CanDeleteStatements(ocol_Collection) = True Then
                    OAccessTrans.BeginTransaction()
                    ' Both deletes share one transaction, so neither the reminder nor the
                    ' complaint can be removed without the other.
                    OAccessTrans.DeleteStatement("DELETE FROM ServiceReminder WHERE compID = ?", wl_CompID)
                    OAccessTrans.DeleteStatement("DELETE FROM Complain WHERE compID = ?", wl_CompID)
                    OAccessTrans.CommitTransaction()
                    ' After a delete the form is cleared, the grid reloads the latest ten, and the
                    ' trial counter is refreshed.
                    wp_New()
                    wp_FillGridComplaint()
                    wp_TrialCount()
                Else
                    MsgBox("Complaint cannot be Deleted" & vbCrLf & "Complaint already assigned !", MsgBoxStyle.Critical, "ORGANiZER")
                End If
            End If
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ocol_Collection = Nothing
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' The grid must be bound before wp_AddTblStyles, which styles columns by index.
            wp_FillComboCustomer()
            wp_FillComboComplaintType()
            wp_FillGridComplaint()
            wp_AddTblStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Loads complaint wl_CompID with its card, customer and service status.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odt_Data As DataTable
        ' wp_Clear sets wl_CompID to 0, so the ID is saved here and restored right after. Without
        ' that, the query would look for complaint 0.
        Dim ll_CompID As Long = wl_CompID
        Try
            wp_Clear()
            wl_CompID = ll_CompID
            odt_Data = clsDataStore.Access.FillStatement("SELECT * FROM Complain WHERE compID = ?", wl_CompID)
            If odt_Data.Rows.Count = 0 Then
                ' A missing complaint leaves wl_CompID at 0, so a later Save adds a new complaint
                ' instead of editing one.
                wl_CompID = 0
                MsgBox("Complaint No. does not exists !", MsgBoxStyle.Exclamation, "Invalid Complaint No.")
                Exit Sub
            End If
            With odt_Data.Rows(0)
                wl_ComplaintNo = .Item("compNumber")
                txtComplaintNo.Text = wl_ComplaintNo
                ' The complaint date is set before wp_RetrieveCard because the card's warranty
                ' check compares its expiry with this picker.
                If Not .IsNull("compDate") Then dtpComplaintDate.Value = .Item("compDate")
                wl_CusID = IIf(.IsNull("cusID"), 0, .Item("cusID"))
                wl_SrnID = IIf(.IsNull("srnID"), 0, .Item("srnID"))
                ' wl_CompID is non-zero here, so wp_RetrieveCard leaves name, address and
                ' telephone alone. It does replace wl_CusID with the card's cusID, so the customer
                ' details below come from the card's customer when a card is linked.
                If wl_SrnID <> 0 Then wp_RetrieveCard("srnID = ?", wl_SrnID)
                ' With False, only fax, e-mail, note and balance are filled. The contact fields
                ' come from the complaint row just below.
                wp_RetrieveCustomer(False)
                cboCustomer.Text = .Item("compName").ToString()
                txtAddress.Text = .Item("compAddress").ToString()
                txtTelNo.Text = .Item("compTelNo").ToString()
                txtPersonCalled.Text = .Item("compPersonCalled").ToString()
                cboComplaintType.Text = .Item("compComplainType").ToString()
                txtCompDetails.Text = .Item("compRemarks").ToString()
                ' A null or 0 previous complaint number is shown as an empty box.
                txtPreCompNo.Text = IIf(.IsNull("compPreviousComplainNo") OrElse .Item("compPreviousComplainNo") = 0, "", .Item("compPreviousComplainNo").ToString())
                ' A stored False or null forces the one-time-call entry. A stored True keeps
                ' whatever wp_RetrieveCard chose from the expiry date, or index 0 from wp_Clear
                ' when there is no card.
                If .IsNull("compInWarrenty") OrElse .Item("compInWarrenty") = False Then cboWarrentyType.SelectedIndex = 0
            End With
            ' A saved complaint keeps its card until Change is pressed.
            txtCardNo.ReadOnly = True
            lblDisplay.Text = cboCustomer.Text
            ' The status runs last so it uses the restored wl_CompID and fills the status boxes
            ' that wp_Clear emptied.
            wp_RetrieveStatus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odt_Data = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_CompID = 0
            wl_ComplaintNo = 0
            wl_CardNo = 0
            wl_SrnID = 0
            wl_CusID = 0
            wo_CancelledDate = Nothing
            ws_CancelledReason = ""
            ws_ExpiryDate = ""
            ws_RecordNumber = ""
            ' "<<NEW>>" is not numeric, so Enter in this box does nothing. PageUp turns it into 1,
            ' because Val gives 0.
            txtComplaintNo.Text = "<<NEW>>"
            dtpComplaintDate.Value = Today
            txtCardNo.Clear()
            txtCardNo.ReadOnly = False
            If cboCustomer.Items.Count > 0 Then cboCustomer.SelectedIndex = -1
            cboCustomer.Text = ""
            If cboComplaintType.Items.Count > 0 Then cboComplaintType.SelectedIndex = -1
            cboComplaintType.Text = ""
            ' Index 0 is the not-in-warranty entry. wf_InWarranty treats any higher index as in
            ' warranty.
            cboWarrentyType.SelectedIndex = 0
            ' Every box cleared for a new complaint is listed here. A new TextBox on the form must
            ' be added to this array to be cleared.
            For Each lo_Text As TextBox In New TextBox() {txtAddress, txtPersonCalled, txtBalance, txtCompDetails, txtPreCompNo, txtExpiryDate, txtType, txtBrandName, txtSerialNo, txtModelNo, txtTelNo, txtFax, txtEmail, txtPendingRemarks, txtCardNote, txtCustomerNote, txtAssignedDate, txtAssignName, txtSolvedDate, txtSolvedName, txtSolvedRemarks, txtCapacity}
                lo_Text.Clear()
            Next
            lblDisplay.Text = ""
            epComplaint.SetError(cboCustomer, "")
            epComplaint.SetError(txtAddress, "")
            epComplaint.SetError(txtTelNo, "")
            epComplaint.SetError(txtCardNo, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Form Events"

    Private Sub frmComplaint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Only the unlicensed copy shows the trial counter.
            lblEnqTotal.Visible = (lg_LicenseType = 0)
            ' Items(2) follows the add or edit right and Items(4) the delete right. On a laptop
            ' copy both stay disabled.
            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsComplaint.Items(2).Enabled = False
                tsComplaint.Items(4).Enabled = False
            End If
            wp_CheckRightsView()
            ' wp_Clear runs after wp_Fill so the freshly bound combos lose their default selection
            ' and text.
            wp_Fill()
            wp_Clear()
            wp_TrialCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmComplaint_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clearing the shared reference lets the next open build a new form, by the same
            ' IsNothing test used below for the customer and parameter forms.
            objfrmComplaint = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            wp_New()
            ' Clearing the grid selection keeps a highlighted row from looking like the loaded
            ' complaint.
            grdComplaint.ClearSelection()
            txtCardNo.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim ll_Total As Long
        Dim ls_Subject As String
        Try
            ' The free trial stops saving once 10 complaints exist.
            If lg_LicenseType = 0 Then
                ' Every Complain row is counted and compared with log_DataLock. At or above that
                ' limit, the mail offer is shown and nothing is saved.
                ll_Total = clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM Complain")
                If ll_Total >= log_DataLock Then
                    If MsgBox("You have reached the maximum limit of 10 trial entries." & vbNewLine & _
                           "If you wish to purchase kindly mail us at sales@vendor.example" & _
                           vbNewLine & vbNewLine & "Do you wish to mail now ?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "ORGANiZER") = MsgBoxResult.Yes Then
                        ls_Subject = "mailto:" + "sales@vendor.example support@vendor.example" + "?subject=" + "Intersted to buy Organizer " & Product_Edition & " Edition"
                        wp_ProcessInfo(ls_Subject)
                    End If
                    Exit Sub
                End If
            End If
            If wf_Isvalid() = True Then
                ' wl_CompID decides the path: 0 adds a new complaint, any other value edits the
                ' loaded one.
                If wl_CompID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' wp_Add and wp_Edit handle their own errors, so the reload and clear run whether
                ' or not the save succeeded.
                wp_FillGridComplaint()
                wp_New()
                wp_TrialCount()
                txtCardNo.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            wp_Delete()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the card of a saved complaint be changed: the card box opens for a new number.
    ''' </summary>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        Try
            ' Only unlocks the box. The new card is loaded by Enter or GO through wp_GoCard, which
            ' ignores a read-only box.
            txtCardNo.ReadOnly = False
            txtCardNo.SelectAll()
            txtCardNo.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnCusSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCusSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The combo is rebound to the active customers whose name contains the typed text.
            wp_FillCboSearch(cboCustomer)
            cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefCus.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillComboCustomer()
            cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCus.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only one customer form exists at a time. A second click brings the open one forward.
            If IsNothing(objfrmCustomer) Then
                objfrmCustomer = New frmCustomer
                objfrmCustomer.MdiParent = ow_Main
                objfrmCustomer.Show()
            Else
                objfrmCustomer.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddCompType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCompType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(objfrmParameter) Then
                objfrmParameter = New frmParameter
                objfrmParameter.MdiParent = ow_Main
                objfrmParameter.Show()
                ' Only a newly created parameter form is switched to the complaint type list. An
                ' already open one keeps its current type.
                objfrmParameter.cboType.SelectedValue = esysParent.ComplaintType
            Else
                objfrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefreshCompType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshCompType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillComboComplaintType()
            cboComplaintType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the record number of the complaint's service entries (frmRecordNo writes it to every
    ''' ServiceHistory row of the complaint).
    ''' </summary>
    Private Sub btnRecordNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecordNo.Click
        Dim lFrm As New frmRecordNo
        Try
            If wl_CompID = 0 Then
                MsgBox("Please select a Complaint", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' The current record number comes from wp_RetrieveStatus. After the dialog closes, the
            ' status is read again so a changed number shows.
            lFrm.ComplaintID = wl_CompID
            lFrm.RecordNo = ws_RecordNumber
            lFrm.ShowDialog()
            wp_RetrieveStatus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lFrm = Nothing
        End Try
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ObjSrchCon As New ClsConditionBuilder
        Dim lo_Field As Object
        Try
            ' The compID > 0 condition gives the query a WHERE clause that the conditions added
            ' below extend.
            ObjSrchCon.BaseQuery = "SELECT compID, compNumber, compDate, compName, compTelNo FROM Complain WHERE compID > 0"
            ' The first search box with a rejected character stops the search.
            For Each lo_Field In New Object() {New Object() {txtSearchName, "compName"}, New Object() {txtSearchAddress, "compAddress"}, _
                                               New Object() {txtSearchPersonCalled, "compPersonCalled"}, New Object() {txtSearchTelephone, "compTelNo"}}
                ' Each entry pairs a search box with its column. Empty boxes add no condition, so
                ' with all boxes empty every complaint is listed.
                If lo_Field(0).Text <> "" Then
                    If HasSpecialChr(lo_Field(0).Text) Then
                        epComplaint.SetError(lo_Field(0), "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                        Exit Sub
                    End If
                    ObjSrchCon.Add(lo_Field(1), ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, lo_Field(0).Text, Nothing, True)
                End If
                ' The error mark is cleared on each box that passed, including empty ones.
                epComplaint.SetError(lo_Field(0), "")
            Next
            ' A search lists every match with the highest number first, unlike the ten rows of
            ' wp_FillGridComplaint.
            grdComplaint.DataSource = clsDataStore.Access.FillStatement(ObjSrchCon.GetQuery() & " ORDER BY compNumber DESC")
            grdComplaint.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ObjSrchCon = Nothing
        End Try
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            epComplaint.SetError(txtSearchName, "")
            epComplaint.SetError(txtSearchAddress, "")
            epComplaint.SetError(txtSearchPersonCalled, "")
            epComplaint.SetError(txtSearchTelephone, "")
            ' Show All returns the grid to the latest ten complaints.
            wp_FillGridComplaint()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the Card No form on the complaint's card.
    ''' </summary>
    Private Sub tsmiThisCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiThisCard.Click
        Try
            If wl_SrnID = 0 Then
                MsgBox("Please enter Card No.", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' A serial ID with customer 0 opens the Card No form on this one card.
            wp_OpenCardNo(wl_SrnID, 0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the Card No form on every card of the complaint's customer.
    ''' </summary>
    Private Sub tsmiAllCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAllCard.Click
        Try
            If wl_CusID = 0 Then
                MsgBox("Please select a Customer", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' Serial 0 with the customer ID opens every card of that customer.
            wp_OpenCardNo(0, wl_CusID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' GO loads the card typed in the card box, as Enter does.
    ''' </summary>
    Private Sub lblGO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGO.Click
        Try
            wp_GoCard()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboCustomer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCustomer.KeyPress
        Me.Cursor = Cursors.WaitCursor
        Try
            If Asc(e.KeyChar) = 13 Then
                wp_FillCboSearch(cboCustomer)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cboCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCustomer.SelectionChangeCommitted
        Try
            ' SelectionChangeCommitted fires only on a user pick. Contact True overwrites address,
            ' telephone and the person called with the customer's own details.
            If Not IsNothing(cboCustomer.SelectedValue) Then
                wl_CusID = cboCustomer.SelectedValue
                wp_RetrieveCustomer(True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub grdComplaint_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdComplaint.CellClick
        ' Both a click and a key release reload the current row, so the arrow keys move through
        ' complaints too.
        wp_GridRetrieve()
    End Sub

    Private Sub grdComplaint_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdComplaint.KeyUp
        wp_GridRetrieve()
    End Sub

    Private Sub txtCardNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCardNo.KeyPress
        Try
            ' Keys.Enter is 13, the same code the other KeyPress handlers test.
            If Asc(e.KeyChar) = Keys.Enter Then
                wp_GoCard()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' PageUp and PageDown step through complaint numbers.
    ''' </summary>
    Private Sub txtComplaintNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtComplaintNo.KeyDown
        Try
            ' Example: with "41" shown, PageUp loads complaint 42 and PageDown loads 40. A number
            ' that does not exist shows a message and clears the form.
            Select Case e.KeyValue
                Case Keys.PageUp
                    txtComplaintNo.Text = Val(txtComplaintNo.Text) + 1
                    wp_RetrieveFromComplaintNo()
                Case Keys.PageDown
                    txtComplaintNo.Text = Val(txtComplaintNo.Text) - 1
                    wp_RetrieveFromComplaintNo()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtComplaintNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComplaintNo.KeyPress
        Try
            ' Non-numeric text such as "<<NEW>>" is ignored.
            If Asc(e.KeyChar) = 13 AndAlso IsNumeric(txtComplaintNo.Text) Then
                wp_RetrieveFromComplaintNo()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' An expiry before today is shown bold red, a later one regular black.
    ''' </summary>
    Private Sub txtExpiryDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExpiryDate.TextChanged
        ' Text that is not a date leaves the colour and font as they were.
        If Trim(txtExpiryDate.Text) <> "" AndAlso IsDate(txtExpiryDate.Text) Then
            If CDate(txtExpiryDate.Text) < Date.Today Then
                txtExpiryDate.ForeColor = Color.Red
                txtExpiryDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Else
                txtExpiryDate.ForeColor = Color.Black
                txtExpiryDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            End If
        End If
    End Sub

#End Region

#Region "WorkPlan"

    Private Sub wp_New()
        Try
            If bg_Laptop = False Then
                ' A new entry enables Save by the add right. Loading a saved complaint switches it
                ' to the edit right.
                tsComplaint.Items(2).Enabled = wb_Add
            End If
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_GridRetrieve()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' CurrentRow can be Nothing after ClearSelection or an empty bind, so no load is
            ' attempted then.
            If grdComplaint.RowCount > 0 AndAlso Not IsNothing(grdComplaint.CurrentRow) Then
                If bg_Laptop = False Then
                    tsComplaint.Items(2).Enabled = wb_Edit
                End If
                ' compID is the hidden column 0 of the grid.
                wl_CompID = CLng(grdComplaint.Item("compID", grdComplaint.CurrentRow.Index).Value)
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_RetrieveFromComplaintNo()
        If Not IsNumeric(txtComplaintNo.Text) Then Exit Sub
        ' The & "" and Val turn a missing row into 0, which the next test reports as not found.
        wl_CompID = Val(clsDataStore.Access.GetSingleValue("SELECT compID FROM Complain WHERE compNumber = ?", CLng(txtComplaintNo.Text)) & "")
        If wl_CompID = 0 Then
            MsgBox("Complaint No. does not exists !", MsgBoxStyle.Exclamation, "Invalid Complaint No.")
            wp_Clear()
        Else
            If bg_Laptop = False Then tsComplaint.Items(2).Enabled = wb_Edit
            wp_Retrieve()
            txtComplaintNo.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Loads the card typed in txtCardNo. A cancelled card cannot take a complaint.
    ''' </summary>
    Private Sub wp_GoCard()
        ' A read-only box means a saved complaint's card is locked until Change is pressed. Text
        ' that is not numeric is ignored.
        If txtCardNo.ReadOnly OrElse Not IsNumeric(txtCardNo.Text) Then Exit Sub
        If wp_RetrieveCard("srnCardNo = ?", CLng(txtCardNo.Text)) = False Then
            MsgBox("Card No. does not exists !", MsgBoxStyle.Exclamation, "Invalid Card No.")
            wp_ClearCard()
        ElseIf Not IsNothing(wo_CancelledDate) Then
            MsgBox("Card No. is Cancelled" & vbNewLine & "Cancelled Date : " & wo_CancelledDate & vbNewLine & "Reason : " & ws_CancelledReason, MsgBoxStyle.Exclamation, "Cancelled Card")
            wp_ClearCard()
        Else
            wp_RetrieveCustomer(False)
            ' The previous complaint is the last one logged on this card.
            txtPreCompNo.Text = Val(clsDataStore.Access.GetSingleValue("SELECT MAX(compNumber) FROM Complain WHERE srnID = ? AND compID <> ?", wl_SrnID, wl_CompID) & "")
            If txtPreCompNo.Text = "0" Then txtPreCompNo.Clear()
            txtCardNo.SelectAll()
        End If
    End Sub

    Private Sub wp_ClearCard()
        ' Only card data is reset. wl_CusID and the customer's name, address and telephone stay as
        ' they were.
        wl_SrnID = 0
        wl_CardNo = 0
        wo_CancelledDate = Nothing
        ws_ExpiryDate = ""
        For Each lo_Text As TextBox In New TextBox() {txtExpiryDate, txtType, txtBrandName, txtSerialNo, txtModelNo, txtCapacity, txtCardNote, txtPreCompNo}
            lo_Text.Clear()
        Next
        cboWarrentyType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Fills the card fields from the SerialNo row matching Condition, whose ? takes Value; for a
    ''' new complaint the installation name, address and telephone are taken as well. Returns False
    ''' when no card matches.
    ''' </summary>
    Private Function wp_RetrieveCard(ByVal Condition As String, ByVal Value As Long) As Boolean
        ' Condition is inserted into the SQL text and Value fills its ?. The LEFT JOIN still finds
        ' a card that has no matching warranty type, with lstName empty.
        Dim odt_Card As DataTable = clsDataStore.Access.FillStatement("SELECT SerialNo.*, sysChild.lstName FROM SerialNo LEFT JOIN sysChild ON SerialNo.srnWarrantyType_lstID = sysChild.lstID WHERE " & Condition, Value)
        If odt_Card.Rows.Count = 0 Then Return False
        With odt_Card.Rows(0)
            wl_SrnID = .Item("srnID")
            wl_CardNo = IIf(.IsNull("srnCardNo"), 0, .Item("srnCardNo"))
            wl_CusID = IIf(.IsNull("cusID"), 0, .Item("cusID"))
            wo_CancelledDate = IIf(.IsNull("srnCancelledDate"), Nothing, .Item("srnCancelledDate"))
            ws_CancelledReason = .Item("srnCancelledReason").ToString()
            ' A card with a null number shows 0.
            txtCardNo.Text = wl_CardNo
            ws_ExpiryDate = .Item("srnAmcExpireDate").ToString()
            txtExpiryDate.Text = IIf(.IsNull("srnAmcExpireDate"), "", ws_ExpiryDate)
            txtType.Text = .Item("lstName").ToString()
            txtBrandName.Text = .Item("srnBrandName").ToString()
            txtSerialNo.Text = .Item("srnSerialNumber").ToString()
            txtModelNo.Text = .Item("SrnModelName").ToString()
            txtCapacity.Text = .Item("srnTon").ToString()
            txtCardNote.Text = .Item("srnRemarks").ToString()
            ' Installation contact details fill the form only for a new complaint. A loaded
            ' complaint keeps its own saved details.
            If wl_CompID = 0 Then
                cboCustomer.Text = .Item("srnInstallationName").ToString()
                txtAddress.Text = .Item("srnInstallationAddress").ToString()
                txtTelNo.Text = .Item("srnInstallationTelephone").ToString()
            End If
        End With
        ' A card whose AMC or warranty runs up to the complaint date is in warranty and shows its
        ' type; any other call is a one time call.
        If txtExpiryDate.Text <> "" AndAlso CDate(txtExpiryDate.Text) >= dtpComplaintDate.Value.Date AndAlso txtType.Text <> "" Then
            ' The type text is added as an item if missing so SelectedItem can match it. Example:
            ' an expiry one day after the complaint date selects the card's type; an expiry one
            ' day before selects index 0.
            If Not cboWarrentyType.Items.Contains(txtType.Text) Then cboWarrentyType.Items.Add(txtType.Text)
            cboWarrentyType.SelectedItem = txtType.Text
        Else
            cboWarrentyType.SelectedIndex = 0
        End If
        Return True
    End Function

    ''' <summary>
    ''' Shows fax, e-mail, note and balance of customer wl_CusID; with Contact set, its name,
    ''' address and telephone too.
    ''' </summary>
    Private Sub wp_RetrieveCustomer(ByVal Contact As Boolean)
        Dim odt_Cus As DataTable = clsDataStore.Access.FillStatement("SELECT * FROM Customer WHERE cusID = ?", wl_CusID)
        ' An unknown customer leaves the fields as they were.
        If odt_Cus.Rows.Count = 0 Then Exit Sub
        With odt_Cus.Rows(0)
            txtFax.Text = .Item("cusFax").ToString()
            txtEmail.Text = .Item("cusEmail").ToString()
            txtCustomerNote.Text = .Item("cusNotes").ToString()
            ' The balance is billed minus paid, with a null taken as 0 by Val, rounded to two
            ' places. Example: 1500 billed and 1249.5 paid gives 250.5.
            txtBalance.Text = Math.Round(Val(.Item("cusBilledAmount") & "") - Val(.Item("cusBilledAmountPaid") & ""), 2)
            If Contact Then
                txtAddress.Text = .Item("cusAddress").ToString()
                txtTelNo.Text = .Item("cusTelephone").ToString()
                txtPersonCalled.Text = .Item("cusContactPerson").ToString()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows the latest service entry of the complaint: who it was assigned to and when, who solved
    ''' it, the work done, the pending reason and the record number.
    ''' </summary>
    Private Sub wp_RetrieveStatus()
        ' TOP 1 with svhID DESC picks the newest service entry. The LEFT JOINs keep it even when
        ' no employee matches the assigned or completed ID.
        Dim odt_Status As DataTable = clsDataStore.Access.FillStatement("SELECT TOP 1 svh.svhAssignedDate, EmpAss.empName AS AssignedTo, svh.svhCompletedDate, EmpSol.empName AS SolvedBy, svh.svhRemarks, svh.svhPendingReason, svh.svhRecordNo " & _
            "FROM (ServiceHistory AS svh LEFT JOIN Employee AS EmpAss ON svh.svhAssigned_empId = EmpAss.empID) LEFT JOIN Employee AS EmpSol ON svh.svhCompleted_EmpID = EmpSol.empID " & _
            "WHERE svh.compID = ? ORDER BY svh.svhID DESC", wl_CompID)
        ' With no service entry yet, the status boxes and ws_RecordNumber keep the empty values
        ' wp_Clear gave them.
        If odt_Status.Rows.Count = 0 Then Exit Sub
        With odt_Status.Rows(0)
            txtAssignedDate.Text = .Item("svhAssignedDate").ToString()
            txtAssignName.Text = .Item("AssignedTo").ToString()
            txtSolvedDate.Text = .Item("svhCompletedDate").ToString()
            txtSolvedName.Text = .Item("SolvedBy").ToString()
            txtSolvedRemarks.Text = .Item("svhRemarks").ToString()
            txtPendingRemarks.Text = .Item("svhPendingReason").ToString()
            ws_RecordNumber = .Item("svhRecordNo").ToString()
        End With
    End Sub

    ''' <summary>
    ''' A name typed that is not a customer keeps the card's customer, or none.
    ''' </summary>
    Private Sub wp_SetCustomerID()
        ' With a card loaded, the card's cusID set by wp_RetrieveCard is kept, even if a customer
        ' is picked in the combo.
        If Not IsNothing(cboCustomer.SelectedValue) AndAlso wl_SrnID = 0 Then
            wl_CusID = cboCustomer.SelectedValue
        End If
    End Sub

    Private Function wf_InWarranty() As Boolean
        ' Index 0 is the one-time-call entry. Any later item is a warranty type added by
        ' wp_RetrieveCard.
        Return cboWarrentyType.SelectedIndex > 0
    End Function

    ''' <summary>
    ''' The next complaint number: complaint numbers run on across departments and years, as card
    ''' numbers do, because Complain has neither.
    ''' </summary>
    Private Sub wp_GetComplaintNo()
        ' This runs on OAccessTrans, so it must follow BeginTransaction in wp_Add. If no counter
        ' row exists, one is created at 0 for the current department and year, making the first
        ' complaint number 1.
        If Val(OAccessTrans.GetSingleValue("SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & eLastNo.Complaint) & "") = 0 Then
            OAccessTrans.InsertStatement("INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) VALUES(?, " & eLastNo.Complaint & ",0,'Complaint',?)", comm_lw_depID, comm_lw_YearID)
        End If
        wl_ComplaintNo = OAccessTrans.GetSingleValue("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = " & eLastNo.Complaint)
        wl_ComplaintNo = wl_ComplaintNo + 1
    End Sub

    Private Sub wp_TrialCount()
        Try
            If lg_LicenseType = 0 Then
                ' The shown text is the complaint count followed by "/10".
                lblEnqTotal.Text = "Trial Version Total : " & clsDataStore.Access.GetSingleValue("SELECT COUNT(1) FROM Complain") & "/10"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillGridComplaint()
        Try
            ' Only the ten highest complaint numbers are loaded.
            grdComplaint.DataSource = clsDataStore.Access.FillStatement("SELECT TOP 10 compID, compNumber, compDate, compName, compTelNo FROM Complain ORDER BY compNumber DESC")
            grdComplaint.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_AddTblStyles()
        Try
            With grdComplaint
                ' The column indexes follow the five columns selected by both wp_FillGridComplaint
                ' and btnSearch_Click. A change to either SELECT must be matched here.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Complaint No."
                .Columns(1).Width = 100
                .Columns(2).HeaderText = "Date"
                .Columns(2).Width = 100
                .Columns(3).HeaderText = "Name"
                .Columns(3).Width = 300
                .Columns(4).HeaderText = "Telephone No."
                .Columns(4).Width = 150
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillComboCustomer()
        Try
            ' Only active customers are listed. The selection is then cleared so no customer is
            ' picked by default.
            cboCustomer.DataSource = clsDataStore.Access.FillStatement("SELECT cusID, CusName FROM Customer WHERE cusIsActive = ? ORDER BY CusName", True)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"
            If cboCustomer.Items.Count > 0 Then cboCustomer.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The typed text matches anywhere in the name; the results replace the combo's list.
    ''' </summary>
    Private Sub wp_FillCboSearch(ByVal Cbo As ComboBox)
        Dim ls_Text As String = Cbo.Text
        Try
            ' The LIKE pattern has % on both ends, so "sha" matches any name that contains it. The
            ' typed text is put back afterwards because rebinding and clearing the selection
            ' replace it.
            Cbo.DataSource = clsDataStore.Access.FillStatement("SELECT cusID, cusName FROM Customer WHERE cusName LIKE ? AND cusIsActive = ? ORDER BY cusName", "%" & ls_Text & "%", True)
            Cbo.DisplayMember = "cusName"
            Cbo.ValueMember = "cusID"
            If Cbo.Items.Count > 0 Then Cbo.SelectedIndex = -1
            Cbo.Text = ls_Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillComboComplaintType()
        Try
            ' The list holds the active sysChild rows under the complaint type parent, by name.
            cboComplaintType.DataSource = clsDataStore.Access.FillStatement("SELECT lstID, lstName FROM sysChild WHERE pstID = " & esysParent.ComplaintType & " AND lstIsActive = ? ORDER BY lstName", True)
            cboComplaintType.DisplayMember = "lstName"
            cboComplaintType.ValueMember = "lstID"
            If cboComplaintType.Items.Count > 0 Then cboComplaintType.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_OpenCardNo(ByVal SerialID As Long, ByVal CusID As Long)
        ' Any open Card No form is closed so a single one shows the requested card or customer.
        ' Its IDs are set before Show, and callers pass 0 for whichever ID is not used.
        If Not IsNothing(objfrmCardNo) Then objfrmCardNo.Close()
        objfrmCardNo = New frmCardNo
        objfrmCardNo.wl_SrnID = SerialID
        objfrmCardNo.wl_CusID = CusID
        objfrmCardNo.MdiParent = ow_Main
        objfrmCardNo.Show()
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' Profile -1 gets every right. For any other profile, wf_CheckModuleRights is given
            ' the three flags, which are then read to enable Save and Delete.
            If log_ProfileID <> -1 Then
                ModLogin.wf_CheckModuleRights(eModules.Service_Complaint, wb_Add, wb_Edit, wb_Delete)
                tsComplaint.Items(2).Enabled = wb_Add
                tsComplaint.Items(4).Enabled = wb_Delete
            Else
                wb_Add = True
                wb_Edit = True
                wb_Delete = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
