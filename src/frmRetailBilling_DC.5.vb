' Handles retail billing delivery challans for a purchase order header (wl_PohID): it loads the
' delivery name and address, builds a one-row-per-unit detail table for the grid, checks that a
' serial number was entered, and saves the challan. Saving takes the next challan number from
' LastNo type 13 for the current department and year. It then inserts dcDetail rows under wl_DchID
' and stamps each delivered SerialNo with customer, date, optional card number and installation
' details. It also raises podQtyDelivered, and cancellation lowers it again. The methods share
' odt_DCDetailRowwise, the wl_ counters and the OAccessTrans connection, so counters must be read
' before they are written back.
Namespace Organizer
Partial Public Class frmRetailBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction


#Region "Local Variables"
#End Region


#Region "FunctionsAndProceduresInFormLoad"


#Region "RetrieveNameAndAddress"
    ''' <summary>
    ''' Fills the delivery text boxes from the PO header. A null column gives an empty box, and when
    ''' no header row matches, both boxes keep their current text. Errors are shown in a message box
    ''' and are not rethrown.
    ''' </summary>
    Private Sub wp_RetNamenAddress()
        Dim lc_Str As String
        Dim ldt_DT As New DataTable
        Try
            ' wl_PohID is concatenated into the SQL, so it must already be set when this runs.
            lc_Str = "SELECT poHeader.pohDeliveryName, poHeader.pohDeliveryAddress " & _
                     "FROM poHeader WHERE pohID = " & wl_PohID
            clsDataStore.Access.FillStatement(lc_Str, ldt_DT)
            If ldt_DT.Rows.Count > 0 Then
                If ldt_DT.Rows(0).IsNull("pohDeliveryName") Then
                    Me.txtDeliveryName.Text = ""
                Else
                    Me.txtDeliveryName.Text = ldt_DT.Rows(0)("pohDeliveryName")
                    If Me.txtDeliveryName.Text.Length > 50 Then
                        ' Remove(50, Length - 50) keeps only the first 50 characters, e.g. a
                        ' 62-character name loses its last 12.
                        Me.txtDeliveryName.Text = Me.txtDeliveryName.Text.Remove(50, Me.txtDeliveryName.Text.Length - 50)
                    End If
                End If
                If ldt_DT.Rows(0).IsNull("pohDeliveryAddress") Then
                    Me.txtDeliveryAddress.Text = ""
                Else
                    Me.txtDeliveryAddress.Text = ldt_DT.Rows(0)("pohDeliveryAddress")
                    If Me.txtDeliveryAddress.Text.Length > 255 Then
                        ' The address is cut the same way, to 255 characters.
                        Me.txtDeliveryAddress.Text = Me.txtDeliveryAddress.Text.Remove(255, Me.txtDeliveryAddress.Text.Length - 255)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lc_Str = Nothing
            ldt_DT = Nothing
        End Try
    End Sub
#End Region

#End Region


#Region "FunctionsAndProceduresInValidating"

#Region "Check if atleast one of the serialno appears in the supplier grid"
    ''' <summary>
    ''' Returns True at the first row whose serial number is not empty. With an empty table the loop
    ''' never runs, so the function's default False comes back, which is also what is returned after
    ''' an error message.
    ''' </summary>
    Private Function wf_CheckValidDC() As Boolean
        Try
            Dim ldr_Row As DataRow
            For Each ldr_Row In odt_DCDetailRowwise.Rows
                If ldr_Row.Item("srnSerialNumber") = "" Then
                    wf_CheckValidDC = False
                Else
                    wf_CheckValidDC = True
                    Exit For
                End If

            Next
            Return wf_CheckValidDC
        Catch ex As Exception
            MsgBox(ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function
#End Region

#End Region


#Region "FunctionsAndProceduresInSave"

#Region "Function for getting last no"
    ''' <summary>
    ''' Computes the next challan number into wl_DCNumber but does not store it; wp_UpdateDCNo
    ''' writes it back later.
    ''' </summary>
    Private Sub wp_GetDcNo()
        Dim lc_str As String

        Try
            'There is no Lastno if no Items are credited earlier
            If wf_CheckDCNo() = 0 Then
                ' A zero result from the lookup creates the counter row at 0, so the first challan
                ' of a department and year becomes number 1.
                wp_InitDCNo()
            End If
            lc_str = "SELECT lnoLastNumber FROM LastNo WHERE " & _
                        "lnoType_lstID =" & 13 & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID & ""
            ' Reads the same department/year row that was checked above; e.g. a stored 41 makes
            ' wl_DCNumber 42.
            wl_DCNumber = OAccessTrans.GetSingleValue(lc_str)
            'Increase count 
            wl_DCNumber = wl_DCNumber + 1
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'Function for ChECKing if dc no details are there in lastno table or not   
    Private Function wf_CheckDCNo() As Long
        Dim lc_str As String

        Try
            lc_str = "SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & 13 & _
            " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID & ""
            ' Uses the same type, department and year filter as wp_GetDcNo and wp_UpdateDCNo, so
            ' all three address one counter row.
            wf_CheckDCNo = OAccessTrans.GetSingleValue(lc_str)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    'Function for inserting dc no details into lastno if not present
    Private Sub wp_InitDCNo()
        Dim lc_str As String

        Try
            ' Seeds the counter at 0 with the current department and year.
            lc_str = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) " & _
                            "VALUES(" & ObjectForm.comm_lw_depID & ", " & 13 & _
                            ",0, 'Retail Billing - Delivery Challan'," & ObjectForm.comm_lw_YearID & ")"
            OAccessTrans.InsertStatement(lc_str)

        Catch ex As Exception
            Throw ex
        Finally
            lc_str = Nothing

        End Try
    End Sub
#End Region

    'Function to get the cusid from Poheader
    Private Function wf_GetCustomerID() As Long
        Dim lc_Str As String

        Try
            ' The customer is taken from the PO header, so every serial delivered on this challan
            ' gets the same cusID.
            lc_Str = "SELECT cusID FROM poHeader WHERE pohID = " & wl_PohID
            wf_GetCustomerID = OAccessTrans.GetSingleValue(lc_Str)
        Catch ex As Exception
            Throw ex
        Finally
            lc_Str = Nothing

        End Try
    End Function

#Region "Add Dc Details and Serial No , Card No Details"
    ''' <summary>
    ''' Saves only rows that have a serial (srnID not 0) and are not yet stored (dcdID 0). Earlier
    ''' rows and blank placeholder rows are skipped. Each saved row gets a dcDetail insert, an
    ''' optional card number, a SerialNo update and one more delivered unit on its PO line. wl_DchID
    ''' must already hold the challan header ID.
    ''' </summary>
    Private Sub wp_AddDCDetails()
        Dim ll_DedID As Long
        Dim ll_podID As Long
        Dim ll_ProID As Long
        Dim ll_srnID As Long
        Dim lc_srnDelivedDate As String
        Dim lc_Str As String

        Try
            'Add DC detail
            For Each ldr_Row As DataRow In odt_DCDetailRowwise.Rows
                ll_DedID = ldr_Row.Item("dcdID")
                'if dc details are entered
                If ldr_Row.Item("srnID") <> 0 Then
                    ll_srnID = ldr_Row.Item("srnID")
                    ll_ProID = ldr_Row.Item("ProID")
                    ll_podID = ldr_Row.Item("podID")
                    'as it is a new item
                    If ll_DedID = 0 Then

                        'get the cusID from the po header to update serial no table
                        wl_CusID = wf_GetCustomerID()
                        ' The challan date becomes a quoted yyyy/MM/dd literal that is placed
                        ' straight into the UPDATE below.
                        lc_srnDelivedDate = "'" & Format(dtpRBDCDate.Value.Date, "yyyy/MM/dd") & "'"

                        lc_Str = "INSERT INTO dcDetail(dchID,srnID,proID,podID) values(" & wl_DchID & "," & ll_srnID & "," & ll_ProID & "," & ll_podID & ")"
                        ' The value returned by the insert is used as the new dcdID and written
                        ' into SerialNo.
                        ll_DedID = OAccessTrans.InsertStatement(lc_Str)
                        ' Only products flagged to generate cards take a number from the card
                        ' counter; for the others 0 is stored and the counter is left alone.
                        If wf_CheckGenerateCard(ll_ProID) Then
                            wp_GetCardNo()
                        Else
                            wl_CardNo = 0
                        End If
                        ' Single quotes in the name, address and phone are doubled so they cannot
                        ' end the SQL literal. The WHERE clause matches both srnID and proID, and
                        ' billing type is fixed at 7.
                        lc_Str = "UPDATE SerialNo SET cusID = " & wl_CusID & _
                                        ",podID = " & ll_podID & _
                                        ",srnDelivedDate = " & lc_srnDelivedDate & _
                                        ",srnCardNo = " & wl_CardNo & ",dcdID = " & ll_DedID & _
                                        ",srnInstallationName = '" & txtDeliveryName.Text.Replace("'", "''") & "'" & _
                                        ",srnInstallationAddress = '" & txtDeliveryAddress.Text.Replace("'", "''") & "'" & _
                                        ",srnInstallationTelephone = '" & Replace(wf_GetCusPhone(), "'", "''") & "'" & _
                                        ",srnBillingType_lstID = 7 WHERE srnID = " & ll_srnID & " AND proID = " & ll_ProID & ""
                        OAccessTrans.UpdateStatement(lc_Str)
                        ' The card counter is written back only when a number was taken, keeping
                        ' LastNo in step with the last card issued.
                        If wl_CardNo <> 0 Then
                            wp_UpdateCardNo()
                        End If
                        ' Each saved serial counts as one delivered unit on its PO line.
                        wp_UpdateQtyDelivered(ll_podID)
                    End If
                    ll_DedID = 0
                    ll_srnID = 0
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            ll_DedID = Nothing
            ll_podID = Nothing
            ll_ProID = Nothing
            ll_srnID = Nothing
        End Try
    End Sub

#End Region

#Region "Function to check wether CardNo Has to Generate for the Product"
    ''' <summary>
    ''' Converts proGenerateCard to Boolean. After an error it shows a message and returns the
    ''' default False, so no card is issued.
    ''' </summary>
    Private Function wf_CheckGenerateCard(ByVal ProductID As Long) As Boolean
        Dim lc_Str As String
        Try
            lc_Str = "SELECT proGenerateCard FROM Product WHERE proID = " & ProductID
            wf_CheckGenerateCard = OAccessTrans.GetSingleValue(lc_Str)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lc_Str = Nothing
        End Try
    End Function
#End Region

#Region "Function for getting last no"
    ''' <summary>
    ''' Card numbers use LastNo type 7 with no department or year filter, so one sequence runs
    ''' across all of them. For example, a stored 100 gives wl_CardNo 101.
    ''' </summary>
    Private Sub wp_GetCardNo()
        Dim lc_str As String
        Try
            'There is no Lastno if no Card nos are assigned earlier
            If wf_CheckCardNo() = 0 Then
                wp_InitCardNo()
            End If
            lc_str = "SELECT lnoLastNumber FROM LastNo WHERE " & _
                        "lnoType_lstID = " & 7 & ""
            wl_CardNo = OAccessTrans.GetSingleValue(lc_str)
            'Increase count 
            wl_CardNo = wl_CardNo + 1
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'Function for ChECKing if CardNo details are there in lastno table or not   
    Private Function wf_CheckCardNo() As Long
        Dim lc_str As String
        Try
            ' The existence check is also unfiltered by department and year, matching the read
            ' above.
            lc_str = "SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & 7 & ""
            wf_CheckCardNo = OAccessTrans.GetSingleValue(lc_str)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    'Function for inserting CardNo details into lastno if not present
    Private Sub wp_InitCardNo()
        Dim lc_str As String
        Try
            ' The new card counter row records the current department and year, though the lookups
            ' ignore both.
            lc_str = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) " & _
                            "VALUES(" & ObjectForm.comm_lw_depID & ", " & 7 & _
                            ",0,'CardNo'," & ObjectForm.comm_lw_YearID & ")"
            OAccessTrans.InsertStatement(lc_str)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region


    'Function to get the cell phone no from cusID
    Private Function wf_GetCusPhone() As String
        Dim lc_Str As String
        ' Starting from an empty string means an error leaves the phone blank instead of Nothing.
        wf_GetCusPhone = ""
        Try
            ' The customer ID is looked up again from the PO header on every call, once per saved
            ' serial.
            lc_Str = "SELECT cusTelephone FROM Customer WHERE cusID = " & wf_GetCustomerID()
            wf_GetCusPhone = OAccessTrans.GetSingleValue(lc_Str)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

#Region "Update LastNo"


    'Update LastNo
    Private Sub wp_UpdateCardNo()
        Dim lc_str As String
        Try
            ' Writes wl_CardNo as set by wp_GetCardNo, so the two must run in that order for each
            ' card.
            lc_str = "UPDATE LastNo SET lnoLastNumber = " & wl_CardNo & _
                    " WHERE lnoType_lstID = " & 7 & ""
            OAccessTrans.UpdateStatement(lc_str)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region " Update Quantity Delivered"
    ''' <summary>
    ''' Read-modify-write increment of the delivered count, e.g. 3 becomes 4.
    ''' </summary>
    Private Sub wp_UpdateQtyDelivered(ByVal PodID As Long)
        Dim ll_QtydelivevdInv As Long
        Dim lc_Str As String
        Try
            lc_Str = "SELECT podQtyDelivered from poDetail WHERE podID = " & PodID
            ' Both the read and the update run through OAccessTrans, so they share the save's
            ' connection.
            ll_QtydelivevdInv = OAccessTrans.GetSingleValue(lc_Str)
            ll_QtydelivevdInv = ll_QtydelivevdInv + 1
            lc_Str = "UPDATE poDetail SET podQtyDelivered = " & ll_QtydelivevdInv & " WHERE podID = " & PodID
            OAccessTrans.UpdateStatement(lc_Str)
        Catch ex As Exception
            Throw ex
        Finally
            ll_QtydelivevdInv = Nothing
        End Try
    End Sub
#End Region

#Region " Function to Update LastNo of DC"
    Private Sub wp_UpdateDCNo()
        Dim lc_str As String
        Try
            'if existing rec ,simply update 
            lc_str = "UPDATE LastNo set lnoLastNumber = " & wl_DCNumber & " WHERE lnoType_lstID = " & 13 & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID & ""
            OAccessTrans.UpdateStatement(lc_str)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#End Region


#Region "FunctionsAndProceduresInFind"

#Region "Table Style For grdHeaderpue"
    ''' <summary>
    ''' Styles columns by position. Columns 0, 1 and 5 are hidden, and 2 to 4 show number, date and
    ''' delivery name, so the data source's column order must match.
    ''' </summary>
    Private Sub wp_AddTablestyleDCHeader()
        Try
            With grdRBDCHeader
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).HeaderText = "DC No."
                .Columns(2).Width = 70
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "DC Date"
                .Columns(3).Width = 100
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "Delivery Name"
                .Columns(4).Width = 262
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

#Region " Function For Retrieving DC Details"
    Private Sub wp_RetAfterCancel()
        Dim lc_str As String
        Try
            ' Replaces the row-wise table with the query's own columns, so only saved detail rows
            ' appear here, not outstanding PO quantities.
            odt_DCDetailRowwise = New DataTable
            lc_str = "SELECT dd.BidID,dd.dcdID, dd.dchID, dd.proID, s.srnID, dd.podID, p.proName, s.srnSerialNumber FROM (dcDetail AS dd " & _
                     "LEFT JOIN Product AS p ON dd.proID = p.proID) LEFT JOIN SerialNo AS s ON dd.srnID = s.srnID " & _
                     "WHERE dchID = " & wl_DchID
            clsDataStore.Access.FillStatement(lc_str, odt_DCDetailRowwise)
            grdRBDCdetails.DataSource = odt_DCDetailRowwise
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

#Region "Update Details"
    ''' <summary>
    ''' Combines saved detail rows, each with quantity 1, and PO lines still owed (podQty -
    ''' podQtyDelivered &gt; 0) with that remainder as quantity. Each row is then expanded into one
    ''' grid row per unit. For example, a line of 5 with 2 delivered gives three blank rows with
    ''' srnID 0 and an empty serial, ready for entry.
    ''' </summary>
    Private Sub wp_RetrieveDCDetails()
        Dim ldt_RetData As New DataTable
        Dim li_COunt As Long
        Dim lc_Str As String
        Dim ll_quantity As Long
        Dim lc_variation As Long
        Dim li_DcdID As Long
        Try
            lc_Str = " SELECT dd.dcdID, dd.dchID, dd.proID, s.srnID, dd.podID,p.proName, s.srnSerialNumber,1 as quantity FROM (dcDetail AS dd " & _
                   " LEFT JOIN Product AS p ON dd.proID = p.proID) Left JOIN SerialNo AS s ON dd.srnID = s.srnID WHERE dchID  = " & wl_DchID & _
                   " UNION ALL  SELECT 0 AS dcdID,0 AS dchID,pd.proid,0 AS srnID,pd.podID,p.proname, '' AS srnSerialNumber,pd.podQty-pd.podQtyDelivered as quantity " & _
                   " FROM podetail pd left outer join product p  on pd.proid=p.proID where pohID=" & wl_PohID & " AND pd.podQty-pd.podQtyDelivered>0 "
            clsDataStore.Access.FillStatement(lc_Str, ldt_RetData)

            'to add the data in the table in AddInvoiceDetails ie.row-wise
            wp_DataTableDCDetails()
            For li_COunt = 0 To ldt_RetData.Rows.Count - 1
                ' Column 7 is the quantity from the query, and it sets how many copies of the row
                ' are added.
                ll_quantity = ldt_RetData.Rows(li_COunt).Item(7)
                For lc_variation = 0 To ll_quantity - 1

                    ' li_DcdID starts at 0 and counts every row added, so it always indexes the
                    ' row just created in the new table.
                    odt_DCDetailRowwise.Rows.Add()

                    odt_DCDetailRowwise.Rows(li_DcdID)("dcdID") = ldt_RetData.Rows(li_COunt).Item(0)
                    odt_DCDetailRowwise.Rows(li_DcdID)("dchID") = ldt_RetData.Rows(li_COunt).Item(1)
                    odt_DCDetailRowwise.Rows(li_DcdID)("proID") = ldt_RetData.Rows(li_COunt).Item(2)
                    odt_DCDetailRowwise.Rows(li_DcdID)("srnID") = ldt_RetData.Rows(li_COunt).Item(3)
                    odt_DCDetailRowwise.Rows(li_DcdID)("podID") = ldt_RetData.Rows(li_COunt).Item(4)
                    odt_DCDetailRowwise.Rows(li_DcdID)("proName") = ldt_RetData.Rows(li_COunt).Item(5)
                    odt_DCDetailRowwise.Rows(li_DcdID)("srnSerialNumber") = ldt_RetData.Rows(li_COunt).Item(6)
                    li_DcdID = li_DcdID + 1
                Next
            Next



            ' Binding after the loop shows the whole expanded table at once.
            grdRBDCdetails.DataSource = odt_DCDetailRowwise

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_DataTableDCDetails()
        Try
            ' DcdStaticID is an auto-increment key from 1 that gives each unit row its own
            ' identity while dcdID is still 0. The zero defaults on dcdID and srnID are what
            ' wp_AddDCDetails uses to tell new rows and rows without a serial apart.
            odt_DCDetailRowwise = New DataTable
            'Create Auto Increment Column which will be false for changes
            'The dc will have prym key which will be dcdid and all others will be columsn to be added... 
            odt_DCDetailRowwise.Columns.Add().ColumnName = "DcdStaticID"
            odt_DCDetailRowwise.Columns("DcdStaticID").DataType = GetType(Long)
            odt_DCDetailRowwise.PrimaryKey = New DataColumn() {odt_DCDetailRowwise.Columns("DcdStaticID")}
            odt_DCDetailRowwise.Columns("DcdStaticID").AutoIncrement = True
            odt_DCDetailRowwise.Columns("DcdStaticID").AutoIncrementSeed = 1

            odt_DCDetailRowwise.Columns.Add().ColumnName = "dcdID"
            odt_DCDetailRowwise.Columns("dcdID").DataType = GetType(Long)
            odt_DCDetailRowwise.Columns("dcdID").DefaultValue = 0

            odt_DCDetailRowwise.Columns.Add().ColumnName = "dchID"
            odt_DCDetailRowwise.Columns("dchID").DataType = GetType(Long)
            odt_DCDetailRowwise.Columns("dchID").DefaultValue = 0

            odt_DCDetailRowwise.Columns.Add().ColumnName = "ProID"
            odt_DCDetailRowwise.Columns("ProID").DataType = GetType(Long)
            odt_DCDetailRowwise.Columns("ProID").DefaultValue = 0

            odt_DCDetailRowwise.Columns.Add().ColumnName = "srnID"
            odt_DCDetailRowwise.Columns("srnID").DataType = GetType(Long)
            odt_DCDetailRowwise.Columns("srnID").DefaultValue = 0

            odt_DCDetailRowwise.Columns.Add().ColumnName = "PodID"
            odt_DCDetailRowwise.Columns("PodID").DataType = GetType(Long)
            odt_DCDetailRowwise.Columns("PodID").DefaultValue = 0


            odt_DCDetailRowwise.Columns.Add().ColumnName = "ProName"
            odt_DCDetailRowwise.Columns("ProName").DataType = GetType(String)
            odt_DCDetailRowwise.Columns("ProName").DefaultValue = ""
            odt_DCDetailRowwise.Columns.Add().ColumnName = "srnSerialNumber"
            odt_DCDetailRowwise.Columns("srnSerialNumber").DataType = GetType(String)
            odt_DCDetailRowwise.Columns("srnSerialNumber").DefaultValue = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region

#End Region


#Region "FunctionsAndProceduresInCancel"

#Region " Function to Check if any bills have been made for the challan"
    ''' <summary>
    ''' Counts bills not cancelled for this challan, so a non-zero result means bills still depend
    ''' on it. After an error it shows a message and returns 0.
    ''' </summary>
    Private Function wf_CheckLBBill() As Long
        Dim lc_Str As String
        Try
            'Check if local bill is made or not for the DC
            lc_Str = "SELECT count(bihID) FROM BillHeader WHERE bihCancelledDate IS NULL AND dchID = " & wl_DchID
            wf_CheckLBBill = clsDataStore.Access.GetSingleValue(lc_Str)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lc_Str = Nothing
        End Try
    End Function
#End Region

#Region "Revert Delivered Quantity"
    ''' <summary>
    ''' Reverses wp_UpdateQtyDelivered by taking one unit off the PO line's delivered count, e.g. 4
    ''' becomes 3.
    ''' </summary>
    Private Sub wp_RevertDeliveredQuantity(ByVal podID As Long)
        Dim lc_Str As String
        Dim ll_QtyDeliverd As Long
        Try
            lc_Str = "SELECT podQtyDelivered FROM poDetail WHERE podID = " & podID
            ll_QtyDeliverd = OAccessTrans.GetSingleValue(lc_Str)
            ll_QtyDeliverd = ll_QtyDeliverd - 1
            lc_Str = "UPDATE poDetail SET podQtyDelivered = " & ll_QtyDeliverd & " WHERE podID = " & podID
            OAccessTrans.UpdateStatement(lc_Str)
        Catch ex As Exception
            Throw ex
        Finally
            lc_Str = Nothing
            ll_QtyDeliverd = Nothing
        End Try
    End Sub
#End Region

#End Region

End Class
End Namespace
