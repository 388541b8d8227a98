' Runs a local-billing delivery-challan screen. Event handlers on the header grid, the number box,
' the search buttons and the toolbar load, find, save, print and cancel challans, while helper
' routines fill the header grid, the purchase-order combo and a detail table with one row per
' unit. Shared form state ties them together: wl_DchID holds the loaded challan (Nothing means a
' new one), wl_PohID the chosen purchase order, wl_DCNumber a typed number, and
' odt_DCDetailRowwise the detail rows that are shown in grdLBDCdetails and handed to the cancel
' dialog. Queries are built by concatenating comm_lw_depID and comm_lw_YearID, so lists cover only
' the current department and year, and they take only billing type 2.
Imports System.Data.Odbc
Imports Microsoft.Office.Interop
Imports System.ComponentModel

Namespace Organizer
Partial Public Class frmLocalBilling_DC
    Inherits System.Windows.Forms.Form

#Region " Windows Code "

    ''' <summary>
    ''' KeyUp rather than a click, so moving through the grid with arrow keys also reloads the
    ''' challan. Column 0 holds dchID, which goes into wl_DchID before wp_Retrieve reads it. The
    ''' rights check is skipped when bg_Laptop is True. The cursor is reset after the Try block
    ''' because the Catch swallows errors, so a failure still restores it.
    ''' </summary>
    Private Sub grdLBDCHeader_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdLBDCHeader.KeyUp
        Me.Cursor = Cursors.WaitCursor
        Try
            If bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If


            ' Guards against reading CurrentRow from an empty grid, for example after a search
            ' that found nothing.
            If grdLBDCHeader.RowCount > 0 Then
                wl_DchID = grdLBDCHeader.Item(0, grdLBDCHeader.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Cancels the loaded challan only while wf_CheckLBBill returns Nothing, meaning no bill exists
    ''' for it. The dialog gets the challan ID and the same detail table the form shows. Finally
    ''' disposes the dialog on every path, because a form shown with ShowDialog is not disposed when
    ''' it closes.
    ''' </summary>
    Private Sub btnCancelLBDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelLBDC.Click


        Dim DcCancel As New frmCancelLBDC

        Try
            ' Nothing here means no challan is loaded. The save path uses the same test to choose
            ' between wp_Add and wp_Edit.
            If wl_DchID = Nothing Then
                MsgBox("Please select a DC to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
                Return
            End If

            If wf_CheckLBBill() = Nothing Then

                DcCancel.DCHeaderID = wl_DchID
                DcCancel.odt_DeliveryChallnDetails = odt_DCDetailRowwise
                DcCancel.ShowDialog()

                ' The dialog's result is not read. A non-empty remark is taken as the sign that a
                ' cancellation was entered, so the labels then show the date and reason typed in
                ' the dialog.
                If DcCancel.txtCancelRemarks.Text <> "" Then

                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date : " & DcCancel.dtpCancelDate.Text & vbCrLf & "Cancelled Reason : " & vbCrLf & DcCancel.txtCancelRemarks.Text

                End If

            Else
                MsgBox("Bill already generated for the selected DC." & vbCrLf & "Please Cancel the Bill.", MsgBoxStyle.Exclamation, "DC cannot be cancelled.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            DcCancel.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' PageUp and PageDown step the challan number by one and load that challan through
    ''' wp_RetFromOdrNo. Val turns non-numeric text into 0, so "abc" with PageUp becomes "1".
    ''' </summary>
    Private Sub txtLBDCNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLBDCNo.KeyDown
        Try
            Select Case e.KeyValue

                Case Keys.PageUp
                    ' Example: "15" gives Val 15 + 1 = 16, and the Double is written back as the
                    ' text "16". SelectAll then lets the next typed number replace it.
                    txtLBDCNo.Text = Val(txtLBDCNo.Text) + 1

                    If IsNumeric(txtLBDCNo.Text) = True Then
                        wl_DCNumber = txtLBDCNo.Text
                        wp_RetFromOdrNo()
                        txtLBDCNo.SelectAll()
                    End If

                Case Keys.PageDown
                    txtLBDCNo.Text = Val(txtLBDCNo.Text) - 1

                    If IsNumeric(txtLBDCNo.Text) = True Then
                        wl_DCNumber = txtLBDCNo.Text
                        wp_RetFromOdrNo()
                        txtLBDCNo.SelectAll()
                    End If

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub txtLBDCNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLBDCNo.KeyPress
        Try
            ' Asc of the typed Enter character is 13, which equals the value of Keys.Enter.
            ' Non-numeric text is ignored without a message.
            If Asc(e.KeyChar) = Keys.Enter Then
                If IsNumeric(txtLBDCNo.Text) = True Then
                    wl_DCNumber = txtLBDCNo.Text
                    wp_RetFromOdrNo()
                    txtLBDCNo.SelectAll()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Starts from a base query limited to billing type 2, the department and the year.
    ''' ClsConditionBuilder then appends an optional exact-date filter and an optional contains
    ''' filter on delivery name. Unlike wp_FillGridDCHeader, the query has no TOP 10 and no ORDER
    ''' BY, so every match is listed.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim cls As New ClsConditionBuilder
        Dim lsSearchcriteria As String
        Try

            lsSearchcriteria = " SELECT dc.dchID, po.cusID, dc.dchNumber, dc.dchDate, dc.dchDeliveryName, dc.dchDeliveryAddress " & _
                                "FROM dcHeader AS dc LEFT JOIN PoHeader AS po ON dc.pohID = po.pohID" & _
                                " WHERE dc.dchBillingType_lstID = 2 And dc.depId = " & comm_lw_depID & " AND dc.YearID=" & comm_lw_YearID & ""

            cls.BaseQuery = lsSearchcriteria

            If dtpSDCDate.Checked = True Then
                cls.Add("dc.dchDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, dtpSDCDate.Value, Nothing, True)
            End If

            If txtSDeliveryName.Text <> "" Then
                ' A name containing any character listed in the message is rejected before the
                ' query is built, and the grid keeps its previous rows. The error marker is
                ' cleared whenever the name is valid or empty.
                If HasSpecialChr(txtSDeliveryName.Text) Then
                    epLBDC.SetError(txtSDeliveryName, "A search string cannot contain any of the following characters:" + vbNewLine + "',*,[,]")
                    Return
                Else
                    epLBDC.SetError(txtSDeliveryName, "")
                    cls.Add("dc.dchDeliveryName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSDeliveryName.Text, Nothing, True)
                End If
            Else
                epLBDC.SetError(txtSDeliveryName, "")
            End If
            lsSearchcriteria = cls.GetQuery()
            grdLBDCHeader.DataSource = clsDataStore.Access.FillStatement(lsSearchcriteria)
            ' No row appears selected after the reload. wl_DchID keeps its previous value until
            ' the user moves in the grid.
            grdLBDCHeader.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSearchcriteria = Nothing
            cls = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the grid to the latest ten challans and clears any leftover search error on the name
    ''' box.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Try
            wp_FillGridDCHeader()
            epLBDC.SetError(txtSDeliveryName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Prints whatever challan state the form currently holds.
            wp_GetReport()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbSavePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSavePrint.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ls_sql As String
        Dim ll_cnt, ll_msgbox As Int64
        Dim strurl As String
        Try
            ' Trial gate. The count covers every billing-type-2 challan with no department or year
            ' filter, and saving stops once it reaches log_DataLock. With log_DataLock at 10, ten
            ' stored challans block the eleventh save.
            If lg_LicenseType = eLicenseType.FreeTrial Then
                ls_sql = "SELECT COUNT(1) FROM dcHeader WHERE dchBillingType_lstID = 2"
                ll_cnt = clsDataStore.Access.GetSingleValue(ls_sql)
                If ll_cnt >= log_DataLock Then
                    ll_msgbox = MsgBox("You have reached the maximum limit of 10 trial entries." & vbCrLf & _
                                       "If you wish to purchase kindly mail us at sales@vendor.example" & vbCrLf & vbCrLf & _
                                       "Do you wish to mail now ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "ORGANiZER")
                    ' Yes opens a mail link through wp_ProcessInfo. With either answer, Return
                    ' leaves the form without saving.
                    If ll_msgbox = vbYes Then
                        strurl = "mailto:sales@vendor.example support@vendor.example?subject=Intersted to buy Organizer " & Product_Edition & " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(strurl)
                        Me.Cursor = Cursors.Arrow

                    End If
                    Return
                End If
            End If
            If wf_Isvalid() Then
                ' Reset before wp_Add or wp_Edit so an earlier failed save cannot block this one.
                ' When it is set afterwards, the routine returns and leaves the entered data in
                ' place for correction.
                wb_SaveFailed = False
                If wl_DchID = Nothing Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                If wb_SaveFailed Then
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
                ' Order after a save: refresh the grid, print, then start a fresh entry with
                ' wp_New. Printing comes before wp_New so it still works on the challan just
                ' saved.
                wp_FillGridDCHeader()
                wp_GetReport()
                wp_New()
                ' Refilled because the combo lists only orders with undelivered quantity, and the
                ' save may have changed which orders qualify.
                wp_FillComboPO()
                wp_TrialCount()
                cboPONumber.Focus()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmLocalBilling_DC_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Clears the shared objfrmLBDeliveryChallan variable when the form closes.
            objfrmLBDeliveryChallan = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Same logic as btnCancelLBDC_Click. A change to either cancel path needs the same change in
    ''' the other.
    ''' </summary>
    Private Sub tsbcanceldc_Click(sender As Object, e As EventArgs) Handles tsbcanceldc.Click
        Dim DcCancel As New frmCancelLBDC

        Try
            If wl_DchID = Nothing Then
                MsgBox("Please select a DC to cancel", MsgBoxStyle.Exclamation, "ORGANiZER")
                Return
            End If

            If wf_CheckLBBill() = Nothing Then

                DcCancel.DCHeaderID = wl_DchID
                DcCancel.odt_DeliveryChallnDetails = odt_DCDetailRowwise
                DcCancel.ShowDialog()

                If DcCancel.txtCancelRemarks.Text <> "" Then

                    lblCancelTitle.Visible = True
                    lblCancelRemarks.Visible = True
                    lblCancelRemarks.Text = "Cancelled Date : " & DcCancel.dtpCancelDate.Text & vbCrLf & "Cancelled Reason : " & vbCrLf & DcCancel.txtCancelRemarks.Text

                End If

            Else
                MsgBox("Bill already generated for the selected DC." & vbCrLf & "Please Cancel the Bill.", MsgBoxStyle.Exclamation, "DC cannot be cancelled.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            DcCancel.Dispose()
        End Try
    End Sub

#End Region

#Region " General Functions "

    ''' <summary>
    ''' Reads the department's depLBDC_IsAuto flag into a Boolean. True shows the series label and
    ''' box, and False hides both.
    ''' </summary>
    Private Sub wp_CheckDCSeries()
        Dim lb_showDCSeries As Boolean
        Try
            Dim ls_strSql As String = "SELECT depLBDC_IsAuto FROM Department WHERE depID = " & comm_lw_depID

            lb_showDCSeries = clsDataStore.Access.GetSingleValue(ls_strSql)

            If lb_showDCSeries = True Then
                lblDCSeries.Visible = True
                txtDCSeries.Visible = True
            ElseIf lb_showDCSeries = False Then
                lblDCSeries.Visible = False
                txtDCSeries.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lb_showDCSeries = False
        End Try
    End Sub

    ''' <summary>
    ''' Lists the ten newest challans, by highest dchID, for the current department and year.
    ''' </summary>
    Private Sub wp_FillGridDCHeader()
        Dim ls_strsql As String
        Try

            ls_strsql = "SELECT TOP 10 dc.dchID, po.cusID, dc.dchNumber, dc.dchDate, dc.dchDeliveryName, dc.dchDeliveryAddress" & _
                                      " FROM dcHeader AS dc LEFT JOIN PoHeader AS po ON dc.pohID = po.pohID" & _
                                      " WHERE(((dc.dchBillingType_lstID) = 2) AND ((dc.YearID) = " & comm_lw_YearID & _
                                      ") And ((dc.depId)  = " & comm_lw_depID & ")) ORDER BY dc.dchID DESC"

            grdLBDCHeader.DataSource = clsDataStore.Access.FillStatement(ls_strsql)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_strsql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Expands each order line into one detail row per unit still to deliver, using podQty -
    ''' podQtyDelivered. Example: ordered 5 and delivered 2 gives 3 rows, each with that line's
    ''' proID, podID and product name, zero IDs and an empty serial number. wp_DataTableDCDetails
    ''' runs first to prepare odt_DCDetailRowwise.
    ''' </summary>
    Private Sub wp_FillGridDCDetails()
        Dim ilProductcnt As Int64
        Dim ilcnt As Int64
        Dim ilRowcnt As Long
        Dim ls_str As String
        Dim odt_LWdetail As New DataTable

        Try
            ls_str = "SELECT p.proname,pd.proid, pd.podID,pd.podQty-pd.podQtyDelivered AS quantity FROM podetail pd LEFT OUTER JOIN product p  on pd.proid=p.proID WHERE pohID =  " & wl_PohID & ""
            clsDataStore.Access.FillStatement(ls_str, odt_LWdetail)

            wp_DataTableDCDetails()

            ' ilRowcnt is the index of the row just added and runs across both loops, so each new
            ' row lands after all earlier ones. A quantity of 0 or less makes the inner loop run
            ' from 0 to -1 and adds no rows.
            For LoopCnt As Integer = 0 To odt_LWdetail.Rows.Count - 1
                ' Items are read by position in the SELECT list: 0 product name, 1 proid, 2 podID,
                ' 3 remaining quantity.
                ilProductcnt = odt_LWdetail.Rows(LoopCnt).Item(3)
                For ilcnt = 0 To ilProductcnt - 1
                    odt_DCDetailRowwise.Rows.Add()
                    odt_DCDetailRowwise.Rows(ilRowcnt)("dcdID") = 0
                    odt_DCDetailRowwise.Rows(ilRowcnt)("dchID") = 0
                    odt_DCDetailRowwise.Rows(ilRowcnt)("proID") = odt_LWdetail.Rows(LoopCnt).Item(1)
                    odt_DCDetailRowwise.Rows(ilRowcnt)("srnID") = 0
                    odt_DCDetailRowwise.Rows(ilRowcnt)("podID") = odt_LWdetail.Rows(LoopCnt).Item(2)
                    odt_DCDetailRowwise.Rows(ilRowcnt)("proName") = odt_LWdetail.Rows(LoopCnt).Item(0)
                    odt_DCDetailRowwise.Rows(ilRowcnt)("srnSerialNumber") = ""
                    ilRowcnt = ilRowcnt + 1
                Next
            Next
            grdLBDCdetails.DataSource = odt_DCDetailRowwise

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillComboPO()
        Dim ls_sql As String
        Try
            ' Lists billing-type-2 orders in this department that are not cancelled and have at
            ' least one line not fully delivered. DISTINCT merges the repeats produced by the join
            ' to poDetail, and the display text is the order number followed by the billing name.
            ls_sql = "SELECT DISTINCT p.pohID," & ClsFieldParser.ConvertToString("p.pohNumber") & " +' '+p.pohBillingName as BillingName FROM ((poHeader AS p LEFT JOIN poDetail AS pod ON p.pohID = pod.pohID) LEFT JOIN Department AS d ON p.depID = d.depID) LEFT JOIN SysChild AS sc ON p.pohPaymentType_lstID = sc.lstID WHERE p.pohBillingType_lstID=2 AND pod.podQty<>[pod].[podQtyDelivered] AND p.pohCancelledDate Is Null AND p.depID = " & comm_lw_depID
            cboPONumber.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboPONumber.DisplayMember = "BillingName"
            cboPONumber.ValueMember = "pohID"
            ' Binding selects the first item, so the index is reset to -1 and no order is chosen
            ' until the user picks one.
            If cboPONumber.Items.Count > 0 Then
                cboPONumber.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region " Data Store "
    ''' <summary>
    ''' Builds the schemas of odt_DCDetail and odt_ProSerialNo. Each table gets an auto-increment
    ''' static ID, seeded at 1, as its primary key, so every in-memory row has a unique key while
    ''' database IDs still default to 0. The serial view filter is applied at the end through
    ''' wp_FillProSerial.
    ''' </summary>
    Private Sub wp_DataTable()
        Try

            odt_DCDetail = New DataTable
            odt_DCDetail.Columns.Add().ColumnName = "DcdStaticID"
            odt_DCDetail.Columns.Item("DcdStaticID").DataType = GetType(Int64)
            odt_DCDetail.PrimaryKey = New DataColumn() {odt_DCDetail.Columns.Item("DcdStaticID")}
            odt_DCDetail.Columns.Item("DcdStaticID").AutoIncrement = True
            odt_DCDetail.Columns.Item("DcdStaticID").AutoIncrementSeed = 1

            odt_DCDetail.Columns.Add().ColumnName = "dcdID"
            odt_DCDetail.Columns.Item("dcdID").DataType = GetType(Int64)
            odt_DCDetail.Columns.Item("dcdID").DefaultValue = 0

            odt_DCDetail.Columns.Add().ColumnName = "dchID"
            odt_DCDetail.Columns.Item("dchID").DataType = GetType(Int64)
            odt_DCDetail.Columns.Item("dchID").DefaultValue = 0

            odt_DCDetail.Columns.Add().ColumnName = "ProID"
            odt_DCDetail.Columns.Item("ProID").DataType = GetType(Int64)
            odt_DCDetail.Columns.Item("ProID").DefaultValue = 0

            odt_DCDetail.Columns.Add().ColumnName = "srnID"
            odt_DCDetail.Columns.Item("srnID").DataType = GetType(Int64)
            odt_DCDetail.Columns.Item("srnID").DefaultValue = 0

            odt_DCDetail.Columns.Add().ColumnName = "PodID"
            odt_DCDetail.Columns.Item("PodID").DataType = GetType(Int64)
            odt_DCDetail.Columns.Item("PodID").DefaultValue = 0

            odt_DCDetail.Columns.Add().ColumnName = "ProName"
            odt_DCDetail.Columns.Item("ProName").DataType = GetType(String)
            ' DefaultValue 0 on a String column is stored as "0", so a new row gets "0" here
            ' unless a name is assigned. The same holds for the string columns of odt_ProSerialNo.
            odt_DCDetail.Columns.Item("ProName").DefaultValue = 0

            odt_DCDetail.Columns.Add().ColumnName = "srnSerialNumber"
            odt_DCDetail.Columns.Item("srnSerialNumber").DataType = GetType(String)
            odt_DCDetail.Columns.Item("srnSerialNumber").DefaultValue = ""


            '***************************************************************************************
            odt_ProSerialNo = New DataTable
            odt_ProSerialNo.Columns.Add().ColumnName = "srnStaticID"
            odt_ProSerialNo.Columns.Item("srnStaticID").DataType = GetType(Int64)
            odt_ProSerialNo.PrimaryKey = New DataColumn() {odt_ProSerialNo.Columns.Item("srnStaticID")}
            odt_ProSerialNo.Columns.Item("srnStaticID").AutoIncrement = True
            odt_ProSerialNo.Columns.Item("srnStaticID").AutoIncrementSeed = 1

            odt_ProSerialNo.Columns.Add().ColumnName = "srnID"
            odt_ProSerialNo.Columns.Item("srnID").DataType = GetType(Int64)
            odt_ProSerialNo.Columns.Item("srnID").DefaultValue = 0

            odt_ProSerialNo.Columns.Add().ColumnName = "ProID"
            odt_ProSerialNo.Columns.Item("ProID").DataType = GetType(Int64)
            odt_ProSerialNo.Columns.Item("ProID").DefaultValue = 0

            odt_ProSerialNo.Columns.Add().ColumnName = "ProName"
            odt_ProSerialNo.Columns.Item("ProName").DataType = GetType(String)
            odt_ProSerialNo.Columns.Item("ProName").DefaultValue = 0

            odt_ProSerialNo.Columns.Add().ColumnName = "srnSerialNumber"
            odt_ProSerialNo.Columns.Item("srnSerialNumber").DataType = GetType(String)
            odt_ProSerialNo.Columns.Item("srnSerialNumber").DefaultValue = 0

            odt_ProSerialNo.Columns.Add().ColumnName = "srnDealerlDeliveryDate"
            odt_ProSerialNo.Columns.Item("srnDealerlDeliveryDate").DataType = GetType(String)
            odt_ProSerialNo.Columns.Item("srnDealerlDeliveryDate").DefaultValue = 0

            odt_ProSerialNo.Columns.Add().ColumnName = "srnRemarks"
            odt_ProSerialNo.Columns.Item("srnRemarks").DataType = GetType(String)
            odt_ProSerialNo.Columns.Item("srnRemarks").DefaultValue = 0

            ' Rows are marked deleted here rather than removed, and the default view hides them.
            odt_ProSerialNo.Columns.Add().ColumnName = "IsDeleted"
            odt_ProSerialNo.Columns.Item("IsDeleted").DataType = GetType(Boolean)
            odt_ProSerialNo.Columns.Item("IsDeleted").DefaultValue = False

            wp_FillProSerial()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_FillProSerial()
        Try
            ' The filter acts on DefaultView only. Controls bound to that view show rows not
            ' marked deleted, while marked rows stay in the table.
            odt_ProSerialNo.DefaultView.RowFilter = "IsDeleted = FALSE"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region " TableStyle "

    ''' <summary>
    ''' Hides columns 0 to 5 and shows product and serial number read-only. This relies on the bound
    ''' table keeping product name and serial number at positions 6 and 7, as in the odt_DCDetail
    ''' layout, and a different column order would show the wrong fields.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdLBDCdetails
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(6).HeaderText = "Product"
                .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Serial No."
                .Columns(7).Width = 270
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the same column settings after a cancellation, so the detail grid looks the same for
    ''' cancelled challans.
    ''' </summary>
    Private Sub wp_AddTblStlAfterCancel()
        Try
            With grdLBDCdetails
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(6).HeaderText = "Product"
                .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Serial No."
                .Columns(7).Width = 270
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region " Other Functions "

    ''' <summary>
    ''' Copies the chosen order's delivery name and address into the text boxes. A null value gives
    ''' an empty box, and when no row is found both boxes keep their current text.
    ''' </summary>
    Private Sub wp_RetNamenAddress()
        Dim ls_strsql As String
        Dim odt_Retdetail As New DataTable

        Try
            ls_strsql = "SELECT poHeader.pohDeliveryName, poHeader.pohDeliveryAddress FROM poHeader" & _
                        " WHERE pohID = " & wl_PohID

            clsDataStore.Access.FillStatement(ls_strsql, odt_Retdetail)

            If odt_Retdetail.Rows.Count > 0 Then
                If odt_Retdetail.Rows(0).IsNull("pohDeliveryName") = True Then
                    txtDeliveryName.Text = ""
                Else
                    txtDeliveryName.Text = odt_Retdetail.Rows(0).Item("pohDeliveryName")
                    If txtDeliveryName.Text.Length > 50 Then
                        ' Remove from index 50 keeps only the first 50 characters, so a
                        ' 60-character name loses its last 10. The address is cut the same way to
                        ' 255 characters.
                        txtDeliveryName.Text = txtDeliveryName.Text.Remove(50, txtDeliveryName.Text.Length - 50)
                    End If
                End If

                If odt_Retdetail.Rows(0).IsNull("pohDeliveryAddress") = True Then
                    txtDeliveryAddress.Text = ""
                Else
                    txtDeliveryAddress.Text = odt_Retdetail.Rows(0).Item("pohDeliveryAddress")
                    If txtDeliveryAddress.Text.Length > 255 Then
                        txtDeliveryAddress.Text = txtDeliveryAddress.Text.Remove(255, txtDeliveryAddress.Text.Length - 255)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_strsql = Nothing
            odt_Retdetail = Nothing
        End Try
    End Sub

#End Region

End Class
End Namespace
