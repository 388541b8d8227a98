' A form for looking up, editing and deleting card records kept in the SerialNo table, shown
' alongside customer, delivery and bill details. On load it applies rights, or laptop restrictions
' when bg_Laptop is True, then prepares the grids and combos and, when wl_SrnID or wl_CusID is
' set, fills the card grid for that record. Paging keys in the card number box and a card choice
' both set wl_CardNo and call wp_Retrieve, which loads one row into the controls and the
' form-level fields wl_SrnID, wl_CusID, wl_CardTemp and wl_BillingType. wp_Edit and wp_Delete then
' act on whatever wl_SrnID holds at that moment, so a record must have been retrieved before a
' save or delete targets it.
Namespace Organizer
Partial Public Class frmCardNo
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' The order matters: the data table and serial labels are set up before any grid fill, and
    ''' wp_AddtblCardNo runs only after a fill has taken place. If any step throws, the steps after
    ''' it are skipped and the error is shown in a message box, so the combos may be left unfilled.
    ''' </summary>
    Private Sub frmCardNo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo

            ' Rights are looked up only when bg_Laptop is False. In laptop mode the toolbar items
            ' at index 2 and 4 and both cancel/new card controls are simply disabled, and no
            ' rights check runs.
            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()

            ElseIf bg_Laptop = True Then 'DISABLE FOR LAPTOP SECURITY PURPOSE
                tsCardNo.Items(2).Enabled = False

                tsCardNo.Items(4).Enabled = False

                Me.btnCancelCard.Enabled = False

                Me.tsbnewcard.Enabled = False
                Me.tsbcancelcard.Enabled = False
            End If

            wp_DataTable()
            wp_SetSerialNoLables()

            ' wl_SrnID takes precedence over wl_CusID. If both are non-zero, only the serial-based
            ' fill runs. If both are zero, the card grid is not filled here at all.
            If wl_SrnID <> 0 Then
                wp_FillGridCardNo_SerialID(wl_SrnID)
                wp_AddtblCardNo()
            ElseIf wl_CusID <> 0 Then
                wp_FillGridCardNo_CusID(wl_CusID)
                wp_AddtblCardNo()
            End If

            wp_CheckRightsView()

            wp_AddTableStyles()

            wp_Fill()

            lblBillType.Text = ""

            ' Only a log_ProfileID of -1 unhides the first item of each of the three type context
            ' menus and toolbar items 10 and 11. For any other profile their visibility is left as
            ' it already was.
            If log_ProfileID = -1 Then
                cmsChangeType1.Items(0).Visible = True
                cmsChangeType2.Items(0).Visible = True
                cmsChangeType3.Items(0).Visible = True

                tsCardNo.Items(10).Visible = True

                tsCardNo.Items(11).Visible = True
            End If

            ' This runs last, so any control state it sets is applied after the rights, laptop and
            ' profile changes above.
            wp_SetControlEdition()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Renames the first serial label. The InputBox is prefilled with the current label text. The
    ''' value is written with wf_WriteINI_CompanyType under key SrNo1 before the label changes, so a
    ''' write that throws leaves the label as it was.
    ''' </summary>
    Private Sub tsmiCType1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCType1.Click
        Try
            Dim ws_Input As String
            ' Cancelling the InputBox returns an empty string, and Trim turns input made only of
            ' spaces into an empty string too, so both exit without any change.
            ws_Input = Trim(InputBox("Please enter the Type", "Add Type", lblSrNo1.Text))
            If ws_Input = "" Then
                Exit Sub
            End If

            ' Input rejected by wf_CheckValidSerialNo is neither written nor shown. The user only
            ' sees the message.
            If wf_CheckValidSerialNo(ws_Input) = True Then
                Me.Cursor = Cursors.WaitCursor
                wf_WriteINI_CompanyType("SrNo1", ws_Input)
                lblSrNo1.Text = Trim(ws_Input)
                ws_Input = Nothing
                Me.Cursor = Cursors.Arrow
            Else
                MsgBox("Please avoid the use of Special symbols", MsgBoxStyle.Critical, "ORGANiZER")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as tsmiCType1_Click, but the value is written under key SrNo2 and shown in
    ''' lblSrNo2.
    ''' </summary>
    Private Sub tsmiCT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCT2.Click
        Try
            Dim ws_Input As String
            ws_Input = Trim(InputBox("Please enter the Type", "Add Type", lblSrNo2.Text))
            If ws_Input = "" Then
                Exit Sub
            End If

            If wf_CheckValidSerialNo(ws_Input) = True Then
                Me.Cursor = Cursors.WaitCursor
                wf_WriteINI_CompanyType("SrNo2", ws_Input)
                lblSrNo2.Text = Trim(ws_Input)
                ws_Input = Nothing
                Me.Cursor = Cursors.Arrow
            Else
                MsgBox("Please avoid the use of Special symbols", MsgBoxStyle.Critical, "ORGANiZER")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as tsmiCType1_Click, but the value is written under key SrNo3 and shown in
    ''' lblSrNo3.
    ''' </summary>
    Private Sub tsmiCT3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCT3.Click
        Try
            Dim ws_Input As String
            ws_Input = Trim(InputBox("Please enter the Type", "Add Type", lblSrNo3.Text))
            If ws_Input = "" Then
                Exit Sub
            End If
            If wf_CheckValidSerialNo(ws_Input) = True Then
                Me.Cursor = Cursors.WaitCursor
                wf_WriteINI_CompanyType("SrNo3", ws_Input)
                lblSrNo3.Text = Trim(ws_Input)
                ws_Input = Nothing
                Me.Cursor = Cursors.Arrow
            Else
                MsgBox("Please avoid the use of Special symbols", MsgBoxStyle.Critical, "ORGANiZER")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The rights check runs only outside laptop mode. Afterwards the form is reset by wp_New, the
    ''' grid selection is cleared and focus goes to the card number box, ready for entry.
    ''' </summary>
    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnNew()
            End If

            wp_New()
            Me.grdCardNo.ClearSelection()
            txtCardNo.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' wp_Edit runs only when wf_Isvalid returns True. wp_Edit can still skip the save if the user
    ''' answers No to the duplicate-serial prompt. In either case the General tab is selected again
    ''' afterwards.
    ''' </summary>
    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() = True Then
                wp_Edit()
                Me.utccardno.Tabs.Item("General").Selected = True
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
    ''' PageUp and PageDown step the card number by one and load that card straight away. When
    ''' lg_Edition is 2, this stepping is turned off entirely.
    ''' </summary>
    Private Sub txtCardNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCardNo.KeyDown
        Try
            Dim wl_edition As Long
            wl_edition = lg_Edition
            If wl_edition = 2 Then
                Exit Sub
            End If

            Dim ua As Integer
            ua = e.KeyValue

            Select Case ua
                Case Keys.PageUp
                    ' Val reads only the leading numeric part of the text. For example, "12abc"
                    ' gives 12 + 1 = 13, and empty text gives 0 + 1 = 1. IsNumeric then confirms
                    ' the rebuilt text before CLng stores it in wl_CardNo.
                    txtCardNo.Text = Val(txtCardNo.Text) + 1
                    If IsNumeric(txtCardNo.Text) Then
                        wl_CardNo = CLng(txtCardNo.Text)
                        ' The rights check runs before every retrieve, so the loaded card is shown
                        ' under the current user's rights.
                        wp_CheckRightsOnGridClick()
                        wp_Retrieve()
                        txtCardNo.SelectAll()
                    End If

                Case Keys.PageDown
                    ' PageDown from 0 gives -1, which still passes IsNumeric and is looked up like
                    ' any other card number.
                    txtCardNo.Text = Val(txtCardNo.Text) - 1
                    If IsNumeric(txtCardNo.Text) Then
                        wl_CardNo = CLng(txtCardNo.Text)
                        wp_CheckRightsOnGridClick()
                        wp_Retrieve()
                        txtCardNo.SelectAll()
                    End If

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#Region "INTERFACE MEMBERS"
    ''' <summary>
    ''' Loads the card whose srnCardNo equals wl_CardNo. It clears the form, runs one joined query,
    ''' and copies row 0 into the controls and form fields, turning NULLs into blank text, "0", 0 or
    ''' Today. If several rows match, only the first is used. Afterwards, the value of wl_SrnID and
    ''' the cancelled date decide the display: missing card, cancelled card, or active card.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ws_SQL As String

        Dim dt_SerialNo As New DataTable
        Try
            wp_Clear()
            ' The RIGHT JOIN keeps every SerialNo row even when it has no delivery detail. The
            ' bihCancelledReason IS NULL filter keeps rows with no bill, because a missing bill
            ' yields a NULL reason. Rows whose bill carries a cancel reason are dropped.
            ws_SQL = "SELECT SerialNo.srnID, SerialNo.cusID, Customer.cusName, SerialNo.srnSerialNumber, " _
                & "SerialNo.srnCardNo, SerialNo.srnBillingType_lstID, SerialNo.srnAmcDate, " _
                & "SerialNo.srnAmcExpireDate, SerialNo.srnParentInvoiceNo, SerialNo.srnInstallationName, " _
                & "SerialNo.srnInstallationAddress, SerialNo.srnParentInvoiceDate, SerialNo.srnInstallationTelephone, " _
                & "SerialNo.srnBrandName, SerialNo.SrnModelName, SerialNo.srnTon, " _
                & " SerialNo.RegID, SerialNo.srnInstalledAT, SerialNo.srnCompressorNo, SerialNo.srnFanMotorNo, " _
                & "SerialNo.srnCancelledDate,  SerialNo.srnCancelledReason, SerialNo.srnRemarks, " _
                & "SerialNo.srnAmcAmount, SerialNo.srnWarrantyType_lstID, " _
                & "dcHeader.dchNumber, BillHeader.bihNumber,BillHeader.bihCancelledReason, dcHeader.dchDate, " _
                & "BillHeader.bihDate, SerialNo.srnParentInvoiceNo,  " _
                & "SerialNo.srnParentInvoiceDate " _
                & "FROM (dcHeader LEFT JOIN BillHeader ON dcHeader.dchID = BillHeader.dchID) RIGHT JOIN ((SerialNo " _
                & "LEFT JOIN Customer ON SerialNo.cusID = Customer.cusID) LEFT JOIN dcDetail ON SerialNo.dcdID = " _
                & "dcDetail.dcdID) ON dcHeader.dchID = dcDetail.dchID WHERE  SerialNo.srnCardNo = " _
                & "" & wl_CardNo & " AND BillHeader.bihCancelledReason IS NULL "

            clsDataStore.Access.FillStatement(ws_SQL, dt_SerialNo)

            If dt_SerialNo.Rows.Count > 0 Then
                wl_SrnID = dt_SerialNo.Rows(0).Item("srnID")

                ' A missing delivery or bill number shows as "0", while a missing date shows
                ' blank.
                If dt_SerialNo.Rows(0).IsNull("dchNumber") Then
                    txtDCNo.Text = "0"
                Else
                    txtDCNo.Text = dt_SerialNo.Rows(0).Item("dchNumber")
                End If

                If dt_SerialNo.Rows(0).IsNull("bihNumber") Then
                    txtBillNo.Text = "0"
                Else
                    txtBillNo.Text = dt_SerialNo.Rows(0).Item("bihNumber")
                End If

                If dt_SerialNo.Rows(0).IsNull("dchDate") Then
                    txtDCDate.Text = ""
                Else
                    txtDCDate.Text = dt_SerialNo.Rows(0).Item("dchDate")
                End If

                If dt_SerialNo.Rows(0).IsNull("bihDate") Then
                    txtBillDate.Text = ""
                Else
                    txtBillDate.Text = dt_SerialNo.Rows(0).Item("bihDate")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnParentInvoiceNo") Then
                    txtInvoice.Text = ""
                Else
                    txtInvoice.Text = dt_SerialNo.Rows(0).Item("srnParentInvoiceNo")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnParentInvoiceDate") Then
                    ' With no invoice date, the picker falls back to today, because a
                    ' DateTimePicker always holds a value.
                    dtpInvoiceDate.Value = Today
                Else
                    dtpInvoiceDate.Value = dt_SerialNo.Rows(0).Item("srnParentInvoiceDate")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnCancelledReason") Then
                    ws_CancelledRemarks = ""
                Else
                    ws_CancelledRemarks = dt_SerialNo.Rows(0).Item("srnCancelledReason")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnCancelledDate") Then
                    ws_CancelledDate = ""
                Else
                    ws_CancelledDate = dt_SerialNo.Rows(0).Item("srnCancelledDate")
                End If

                If dt_SerialNo.Rows(0).IsNull("cusID") Then
                    wl_CusID = 0
                Else
                    wl_CusID = dt_SerialNo.Rows(0).Item("cusID")
                End If

                ' lblDisplay is assigned only in the non-null branch. With no customer name, this
                ' method leaves its text unchanged.
                If dt_SerialNo.Rows(0).IsNull("cusName") Then
                    txtCustomer.Text = ""
                Else
                    txtCustomer.Text = dt_SerialNo.Rows(0).Item("cusName")
                    lblDisplay.Text = dt_SerialNo.Rows(0).Item("cusName")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnSerialNumber") Then
                    txtSerialNo.Text = ""
                Else
                    txtSerialNo.Text = dt_SerialNo.Rows(0).Item("srnSerialNumber")
                End If

                ' A NULL card number leaves both txtCardNo and wl_CardTemp unchanged. Otherwise
                ' wl_CardTemp keeps the card number exactly as loaded.
                If dt_SerialNo.Rows(0).IsNull("srnCardNo") Then
                Else
                    wl_CardTemp = dt_SerialNo.Rows(0).Item("srnCardNo")
                    txtCardNo.Text = dt_SerialNo.Rows(0).Item("srnCardNo")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnAmcDate") Then
                    txtAMCDate.Text = ""
                Else
                    txtAMCDate.Text = dt_SerialNo.Rows(0).Item("srnAmcDate")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnAmcExpireDate") Then
                    txtAMCExpiryDate.Text = ""
                Else
                    txtAMCExpiryDate.Text = dt_SerialNo.Rows(0).Item("srnAmcExpireDate")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnInstallationName") Then
                    txtName.Text = ""
                Else
                    txtName.Text = dt_SerialNo.Rows(0).Item("srnInstallationName")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnInstallationAddress") Then
                    txtAddress.Text = ""
                Else
                    txtAddress.Text = dt_SerialNo.Rows(0).Item("srnInstallationAddress")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnInstallationTelephone") Then
                    txtPhone.Text = ""
                Else
                    txtPhone.Text = dt_SerialNo.Rows(0).Item("srnInstallationTelephone")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnBrandName") Then
                    txtBrandName.Text = ""
                Else
                    txtBrandName.Text = dt_SerialNo.Rows(0).Item("srnBrandName")
                End If

                If dt_SerialNo.Rows(0).IsNull("SrnModelName") Then
                    txtModelName.Text = ""
                Else
                    txtModelName.Text = dt_SerialNo.Rows(0).Item("SrnModelName")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnTon") Then
                    txtTonnage.Text = ""
                Else
                    txtTonnage.Text = dt_SerialNo.Rows(0).Item("srnTon")
                End If

                If dt_SerialNo.Rows(0).IsNull("RegID") Then
                    cboRegion.SelectedValue = 0
                Else
                    cboRegion.SelectedValue = dt_SerialNo.Rows(0).Item("RegID")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnInstalledAT") Then
                    txtInstalledAt.Text = ""
                Else
                    txtInstalledAt.Text = dt_SerialNo.Rows(0).Item("srnInstalledAT")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnCompressorNo") Then
                    txtCompressor.Text = ""
                Else
                    txtCompressor.Text = dt_SerialNo.Rows(0).Item("srnCompressorNo")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnFanMotorNo") Then
                    txtFanMotorNo.Text = ""
                Else
                    txtFanMotorNo.Text = dt_SerialNo.Rows(0).Item("srnFanMotorNo")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnRemarks") Then
                    txtNote.Text = ""
                Else
                    txtNote.Text = dt_SerialNo.Rows(0).Item("srnRemarks")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnAmcAmount") Then
                    txtAMCAmount.Text = ""
                Else
                    txtAMCAmount.Text = dt_SerialNo.Rows(0).Item("srnAmcAmount")
                End If

                If dt_SerialNo.Rows(0).IsNull("srnBillingType_lstID") Then
                    wl_BillingType = 0
                Else
                    wl_BillingType = dt_SerialNo.Rows(0).Item("srnBillingType_lstID")
                End If
                ' wp_GetBillType always receives a value, which is 0 when the billing type is
                ' NULL.
                wp_GetBillType(wl_BillingType)

                If dt_SerialNo.Rows(0).IsNull("srnWarrantyType_lstID") Then
                    cboType.SelectedValue = 0
                Else
                    cboType.SelectedValue = dt_SerialNo.Rows(0).Item("srnWarrantyType_lstID")
                End If

            End If

            ' Here wl_SrnID being 0 is treated as "no card found". The form is cleared again and
            ' toolbar item 2 is disabled, so nothing acts on a missing card.
            If wl_SrnID = 0 Then
                MsgBox("Card No. does not exists !", MsgBoxStyle.Exclamation, "Invalid Card No.")
                wp_Clear()
                Me.tsCardNo.Items(2).Enabled = False

            ElseIf ws_CancelledDate <> "" Then
                Me.lblCancelRemarks.Visible = True
                Me.lblCancelTitle.Visible = True
                lblCancelRemarks.Text = "Cancelled Date : " & ws_CancelledDate & vbCrLf & "Reason : " & ws_CancelledRemarks

                wp_FillGridServiceHistory()
                wp_AddTableStyles()
            Else
                wp_FillGridServiceHistory()
                wp_FillGridServiceReminder()

                wp_AddTableStyles()

                Me.lblCancelRemarks.Visible = False
                Me.lblCancelTitle.Visible = False


                ' The not-installed label appears only when both AMC dates are blank. One date
                ' present is enough to hide it.
                If txtAMCDate.Text = "" And txtAMCExpiryDate.Text = "" Then
                    Me.lblCardNtInstalled.Visible = True
                Else
                    Me.lblCardNtInstalled.Visible = False
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ws_SQL = Nothing
            dt_SerialNo = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Load calls this after the grids are filled. It fills the region and type combos, whose
    ''' SelectedValue wp_Retrieve sets, and the customer search combo.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            wp_FillComboRegion()
            wp_FillComboType()
            wp_FillComboCusSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Saves via wp_EditCardNo after checking whether another uncancelled SerialNo row already has
    ''' the same serial number. Example: saving srnID 7 with serial AB1 while uncancelled srnID 3
    ''' also holds AB1 shows row 3's card, installation name, brand, model and tonnage, and saves
    ''' only on Yes. With no such row, it saves directly.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim wl_DupSrnID As Long = Nothing
        Dim wl_CardNoTemp As Long = Nothing

        Dim ws_Brand As String = ""
        Dim ws_Model As String = ""
        Dim ws_Customer As String = ""
        Dim ws_Ton As String = ""

        Dim ws_SQL As String
        Dim dt_DuplicateSrNo As New DataTable
        Try

            ' Single quotes are doubled so the value stays inside the SQL string literal. For
            ' example, AB'1 becomes AB''1. The doubled form also appears in the duplicate prompt.
            ws_SerialNo = Trim(txtSerialNo.Text.Replace("'", "''"))

            ' srnID <> wl_SrnID leaves out the record being edited, so re-saving its own unchanged
            ' serial finds no duplicate. Rows with srnCancelledDate set are never counted as
            ' duplicates.
            ws_SQL = " SELECT srnID from SerialNo WHERE srnSerialNumber = " _
                & "'" & ws_SerialNo & "' AND srnCancelledDate IS NULL AND srnID <> " _
                & wl_SrnID

            ' A result of 0 is taken to mean that no other row holds this serial.
            wl_DupSrnID = clsDataStore.Access.GetSingleValue(ws_SQL)

            If wl_DupSrnID <> 0 Then
                ws_SQL = "SELECT srnCardNo,srnInstallationName, srnBrandName, SrnModelName, srnTon FROM SerialNo " _
                         & "WHERE srnID = " & wl_DupSrnID
                clsDataStore.Access.FillStatement(ws_SQL, dt_DuplicateSrNo)
                If dt_DuplicateSrNo.Rows.Count > 0 Then
                    If dt_DuplicateSrNo.Rows(0).IsNull("srnCardNo") Then
                        wl_CardNoTemp = 0
                    Else
                        wl_CardNoTemp = dt_DuplicateSrNo.Rows(0).Item("srnCardNo")
                    End If
                    If dt_DuplicateSrNo.Rows(0).IsNull("srnInstallationName") Then
                        ws_Customer = ""
                    Else
                        ws_Customer = dt_DuplicateSrNo.Rows(0).Item("srnInstallationName")
                    End If
                    If dt_DuplicateSrNo.Rows(0).IsNull("srnBrandName") Then
                        ws_Brand = ""
                    Else
                        ws_Brand = dt_DuplicateSrNo.Rows(0).Item("srnBrandName")
                    End If
                    If dt_DuplicateSrNo.Rows(0).IsNull("SrnModelName") Then
                        ws_Model = ""
                    Else
                        ws_Model = dt_DuplicateSrNo.Rows(0).Item("SrnModelName")
                    End If
                    If dt_DuplicateSrNo.Rows(0).IsNull("srnTon") Then
                        ws_Ton = ""
                    Else
                        ws_Ton = dt_DuplicateSrNo.Rows(0).Item("srnTon")
                    End If

                End If


                ' The prompt uses lblSrNo1's current text as the field name, so a type renamed
                ' through the context menu appears in both the message and its caption.
                If MessageBox.Show(Me.lblSrNo1.Text & " already exist for the following Card." & vbCrLf _
                                       & "   Card No: " & wl_CardNoTemp & vbCrLf _
                                       & "   Serial No:" & ws_SerialNo & vbCrLf _
                                       & "   Customer: " & ws_Customer & vbCrLf _
                                       & "   Brand: " & ws_Brand & vbCrLf _
                                       & "   Model: " & ws_Model & vbCrLf _
                                       & "   Capacity: " & ws_Ton & vbCrLf & vbCrLf _
                                       & "Do you wish to save the details? ", _
                                       "Duplicate " & Me.lblSrNo1.Text & " found", _
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    ws_Brand = Nothing
                    ws_Model = Nothing
                    ws_Customer = Nothing
                    ws_Ton = Nothing

                    wp_EditCardNo()

                    MsgBox("Record Saved ", MsgBoxStyle.Information, "Service - Card No.")

                End If

            ElseIf wl_DupSrnID = 0 Then
                wp_EditCardNo()

                MsgBox("Record Saved ", MsgBoxStyle.Information, "Service - Card No.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            wl_DupSrnID = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the loaded SerialNo row only when CanDeleteStatements accepts the six COUNT queries
    ''' on Complain, dcDetail, Expence, GodownTraffic, ServiceHistory and ServiceReminder. The
    ''' delete runs inside an OAccessTrans transaction that is committed only after the DELETE, and
    ''' is rolled back when deletion is refused or an exception occurs.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim ocol_Collection As New Collection
        Dim ws_SQL As String
        Dim wb_Flag As Boolean
        Try
            ' A wl_SrnID of 0 means no card is loaded, so the user is asked for one and no
            ' transaction is started.
            If wl_SrnID = 0 Then
                MsgBox("Please enter Card No. to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub

            ElseIf MessageBox.Show("Are you sure you want to Delete this Card ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The transaction is begun only after the user confirms, so answering No needs no
                ' rollback.
                OAccessTrans.BeginTransaction()

                ocol_Collection.Add("SELECT COUNT(1) FROM Complain WHERE srnId = " & wl_SrnID)
                ocol_Collection.Add("SELECT COUNT(1) FROM dcDetail WHERE srnID = " & wl_SrnID)
                ocol_Collection.Add("SELECT COUNT(1) FROM Expence WHERE srnID = " & wl_SrnID)
                ocol_Collection.Add("SELECT COUNT(1) FROM GodownTraffic WHERE srnID = " & wl_SrnID)
                ocol_Collection.Add("SELECT COUNT(1) FROM ServiceHistory WHERE srnID = " & wl_SrnID)
                ocol_Collection.Add("SELECT COUNT(1) FROM ServiceReminder WHERE srnID = " & wl_SrnID)

                wb_Flag = clsDataStore.Access.CanDeleteStatements(ocol_Collection)

                If wb_Flag = True Then
                    ws_SQL = "DELETE FROM SerialNo WHERE srnID = " & wl_SrnID
                    OAccessTrans.DeleteStatement(ws_SQL)

                    OAccessTrans.CommitTransaction()
                    ' After the commit, the form is reset and the card grid refilled so the
                    ' deleted card no longer appears.
                    wp_New()
                    wp_FillGridCardNo()
                    Me.txtCardNo.Focus()
                Else
                    OAccessTrans.RollbackTransaction()
                    MsgBox("Card cannot be Deleted" & vbCrLf & "Card already in use !", MsgBoxStyle.Critical, "ORGANiZER")
                End If
            End If
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ws_SQL = Nothing
            ocol_Collection = Nothing
        End Try
    End Sub

#End Region

End Class
End Namespace
