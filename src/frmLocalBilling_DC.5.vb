' Helper routines for a delivery challan form. They number challans and cards from the LastNo
' counter table, write challan detail rows, stamp delivery details onto serial-number records and
' keep purchase-order delivered quantities in step. wp_RetrieveDCDetails fills odt_DCDetailRowwise
' with one row per unit. wp_AddDCDetails later walks that table and, for each row with a serial id
' but no detail id, inserts into dcDetail, updates SerialNo, advances the card counter and adds
' one to podQtyDelivered. The counter readers (wp_GetDcNo, wp_GetCardNo) leave the next number in
' the form fields wl_DCNumber and wl_CardNo, and the matching update routines write those fields
' back, so a read must come before its update.
Namespace Organizer
Partial Public Class frmLocalBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Declaration"

#End Region

#Region "Functions"

    ''' <summary>
    ''' Checks the existence of a valid DC (not with orders)
    ''' </summary>
    ''' <returns>Boolean</returns>
    Private Function wf_CheckValidDC() As Boolean
        ' The function result starts as False, so an empty table, or one where every row has a
        ' blank serial number, returns False. The first row with a non-blank serial number returns
        ' True.
        Try
            For Each oDrow As DataRow In odt_DCDetailRowwise.Rows
                'Check for records having no serial numbers 
                If oDrow.Item("srnSerialNumber") = "" Then
                    'DC not found for releasing
                    wf_CheckValidDC = False
                Else
                    'DC found for releasing
                    wf_CheckValidDC = True
                    ' Leaving the loop here is required; without it a later blank row would
                    ' overwrite True with False, and the result would depend only on the last row.
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' Makes sure a type 5 counter row exists for the current year and department, then puts the
    ''' stored last number plus one into wl_DCNumber. The table is not changed here; wp_UpdateDCNo
    ''' writes the number back later. For example, a stored 41 gives wl_DCNumber 42.
    ''' </summary>
    Private Sub wp_GetDcNo()
        Try
            Dim lstr_SQL As String

            'Check if there is a record in lastno
            If wf_CheckDCNo() = 0 Then 'If not then initialise
                ' wp_InitDCNo seeds lnoLastNumber with 0, so the first challan of a year and
                ' department gets number 1.
                wp_InitDCNo()
            End If

            lstr_SQL = "SELECT lnoLastNumber FROM LastNo " & _
                        "WHERE lnoType_lstID =" & 5 & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID & ""
            wl_DCNumber = OAccessTrans.GetSingleValue(lstr_SQL)

            'Increment the last number
            wl_DCNumber = wl_DCNumber + 1


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Returns the lnoID of the type 5 counter row for the current department and year. wp_GetDcNo
    ''' treats a result of 0 as meaning that no row exists yet.
    ''' </summary>
    Private Function wf_CheckDCNo() As Long
        Try
            Dim lSQLstmt As String

            lSQLstmt = "SELECT lnoID FROM LastNo " & _
                        "WHERE lnoType_lstID = " & 5 & " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID & ""

            wf_CheckDCNo = OAccessTrans.GetSingleValue(lSQLstmt)

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Private Sub wp_InitDCNo()
        Dim lstrSQL As String
        Try
            ' The row is keyed by department, type 5 and year, the same filter used by
            ' wf_CheckDCNo, wp_GetDcNo and wp_UpdateDCNo, so challan numbers run as a separate
            ' sequence for each department and year.
            lstrSQL = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) " & _
            "VALUES(" & ObjectForm.comm_lw_depID & ", " & 5 & ",0, " & _
            "'Local Billing - Delivery Challan'," & ObjectForm.comm_lw_YearID & ")"
            OAccessTrans.InsertStatement(lstrSQL)
        Catch ex As Exception
            Throw ex
        Finally
            lstrSQL = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Get the associated customer ID with the Purchase Order
    ''' </summary>
    Private Function wf_GetCustomerID() As Long
        Dim lstrsql As String
        Try
            'Retrieve CustomerID from poHeader dataTable
            lstrsql = "SELECT cusID FROM poHeader WHERE pohID = " & wl_PohID

            ' Reads the form field wl_PohID, so that field must be set before wp_AddDCDetails or
            ' wf_GetCusPhone runs.
            Return OAccessTrans.GetSingleValue(lstrsql)

        Catch ex As Exception
            Throw ex
        Finally
            lstrsql = Nothing
        End Try
    End Function

    Private Sub wp_AddDCDetails()
        Dim wl_DCDDID As Long
        Dim wl_DCDPrID As Long
        Dim wl_DCDPDID As Long
        Dim wl_DCDSRID As Long
        Try
            Dim lstrSQL As String
            Dim wl_DCDDelivedDate As String

            ' Rows with srnID 0 are pending order units that have no serial number yet, and they
            ' are skipped. Rows whose dcdID is already nonzero are saved detail records and are
            ' also left alone. Each remaining row stands for exactly one delivered unit.
            For Each odr As DataRow In odt_DCDetailRowwise.Rows
                'Initialise the variable with data from the row
                wl_DCDDID = odr.Item("dcdID")

                'Make sure that serial number is not 0
                If odr.Item("srnID") <> 0 Then

                    'Get the serial number id
                    wl_DCDSRID = odr.Item("srnID")

                    'get product id
                    wl_DCDPrID = odr.Item("ProID")

                    'Get the POD id
                    wl_DCDPDID = odr.Item("podID")


                    'This means that no dc details exist, if record exists do NOTHING for that record
                    If wl_DCDDID = 0 Then


                        'Get the customer ID from the purchase order involved
                        wl_CusID = wf_GetCustomerID()

                        ' The challan date picker value is quoted and formatted as yyyy/MM/dd for
                        ' direct insertion into the SerialNo update.
                        wl_DCDDelivedDate = "'" & Format(dtpLBDCDate.Value.Date, "yyyy/MM/dd") & "'"

                        lstrSQL = "INSERT INTO dcDetail(dchID,srnID,proID,podID) values(" & _
                                    wl_DchID & "," & _
                                    wl_DCDSRID & "," & _
                                    wl_DCDPrID & "," & _
                                    wl_DCDPDID & ")"

                        ' The value returned by InsertStatement is kept as the new dcdID and
                        ' stored on the serial record below, which links that serial number to
                        ' this detail row.
                        wl_DCDDID = OAccessTrans.InsertStatement(lstrSQL)

                        'Generate card only if neccessary
                        If wf_CheckGenerateCard(wl_DCDPrID) = True Then
                            wp_GetCardNo()
                        Else
                            wl_CardNo = 0
                        End If

                        'Update the serial number with the delivery details
                        lstrSQL = "UPDATE SerialNo SET cusID = " & wl_CusID & ",podID = " & wl_DCDPDID & ",srnDelivedDate = " & wl_DCDDelivedDate & ",srnCardNo = " & wl_CardNo & _
                                    ",dcdID = " & wl_DCDDID & ",srnInstallationName = '" & txtDeliveryName.Text.Replace("'", "''") & _
                                    "',srnInstallationAddress = '" & txtDeliveryAddress.Text.Replace("'", "''") & "',srnInstallationTelephone = '" & wf_GetCusPhone() & _
                                    "',srnBillingType_lstID = 2 " & _
                                    "WHERE srnID = " & wl_DCDSRID & " AND proID = " & wl_DCDPrID & ""

                        ' Records the customer, order line, delivery date, card number and new
                        ' detail id on the serial record, along with the installation name and
                        ' address (single quotes doubled) and the customer's phone. wf_GetCusPhone
                        ' calls wf_GetCustomerID again, so poHeader is queried a second time for
                        ' each row.
                        OAccessTrans.UpdateStatement(lstrSQL)

                        'UPdate the last number used for the card number
                        If wl_CardNo <> 0 Then
                            ' Runs after the serial update so that the number taken by
                            ' wp_GetCardNo is persisted only once it has been used. A card number
                            ' of 0 leaves the counter untouched.
                            wp_UpdateCardNo()
                        End If

                        'Add quantity delivered against corresponding PO
                        wp_UpdateQtyDelivered(wl_DCDPDID)
                    End If

                    'Initialise DcdID,SrID to 0 (important)
                    wl_DCDDID = 0
                    wl_DCDSRID = 0
                End If
            Next
        Catch ex As Exception
            Throw ex
        Finally
            wl_DCDDID = 0
            wl_DCDSRID = 0
            wl_DCDPrID = 0
            wl_DCDPDID = 0
        End Try
    End Sub

    ''' <summary>
    ''' Returns the product's proGenerateCard value as a Boolean. On error it shows the message and
    ''' returns the default, False, so no card is generated.
    ''' </summary>
    Private Function wf_CheckGenerateCard(ByVal ProductID As Long) As Boolean
        Dim lstrSQL As String
        Try
            lstrSQL = "SELECT proGenerateCard FROM Product " & _
                     "WHERE proID = " & ProductID

            Return OAccessTrans.GetSingleValue(lstrSQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lstrSQL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Unlike the challan counter, the card counter is found by type 7 alone, with no year or
    ''' department filter. Card numbers therefore form one sequence across all departments and
    ''' years, even though wp_InitCardNo stores the current department and year on the row.
    ''' </summary>
    Private Sub wp_GetCardNo()
        Try
            Dim lstr_SQL As String

            'Check if there is a record in lastno
            If wf_CheckCardNo() = 0 Then 'If not then initialise
                wp_InitCardNo()
            End If

            lstr_SQL = "SELECT lnoLastNumber FROM LastNo " & _
                        "WHERE lnoType_lstID = " & 7 & ""
            wl_CardNo = OAccessTrans.GetSingleValue(lstr_SQL)

            'Increment the last number
            wl_CardNo = wl_CardNo + 1

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the lnoID of the type 7 row. On error it shows the message and returns 0, which
    ''' wp_GetCardNo takes to mean that no row exists.
    ''' </summary>
    Private Function wf_CheckCardNo() As Long
        Try
            Dim lSQLstmt As String

            lSQLstmt = "SELECT lnoID FROM LastNo " & _
                        "WHERE lnoType_lstID = " & 7 & ""

            wf_CheckCardNo = OAccessTrans.GetSingleValue(lSQLstmt)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    ''' <summary>
    ''' Seeds the card counter at 0, so the first generated card is number 1.
    ''' </summary>
    Private Sub wp_InitCardNo()
        Try
            Dim lstrSQL As String
            lstrSQL = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) " & _
            "VALUES(" & ObjectForm.comm_lw_depID & ", " & 7 & ",0,'CardNo'," & ObjectForm.comm_lw_YearID & ")"
            OAccessTrans.InsertStatement(lstrSQL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the telephone of the customer linked to order wl_PohID. If the lookup fails, the
    ''' message is shown and an empty string is returned.
    ''' </summary>
    Private Function wf_GetCusPhone() As String
        Dim lstrSQL As String
        Dim lstrPhone As String = ""
        Try
            lstrSQL = "SELECT cusTelephone FROM Customer " & _
                    "WHERE cusID = " & wf_GetCustomerID()

            lstrPhone = OAccessTrans.GetSingleValue(lstrSQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Return lstrPhone

    End Function

    ''' <summary>
    ''' Writes wl_CardNo to every LastNo row of type 7. It must follow wp_GetCardNo within the same
    ''' row's processing.
    ''' </summary>
    Private Sub wp_UpdateCardNo()
        Try
            Dim lstrSQL As String

            lstrSQL = "UPDATE LastNo SET lnoLastNumber = " & wl_CardNo & _
                        " WHERE lnoType_lstID = " & 7 & ""
            OAccessTrans.UpdateStatement(lstrSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Adds exactly one because each row in odt_DCDetailRowwise stands for a single unit. For
    ''' example, a podQtyDelivered of 3 becomes 4. Errors are rethrown to wp_AddDCDetails.
    ''' </summary>
    Private Sub wp_UpdateQtyDelivered(ByVal PodID As Long)
        Dim wlQty As Long
        Dim lstrSQL As String

        Try
            lstrSQL = "SELECT podQtyDelivered from poDetail WHERE podID = " & PodID
            ' This is a read, add one, write sequence on podQtyDelivered. Errors are passed up
            ' to the calling loop.
            wlQty = OAccessTrans.GetSingleValue(lstrSQL)

            wlQty = wlQty + 1

            lstrSQL = "UPDATE poDetail SET podQtyDelivered = " & wlQty & " WHERE podID = " & PodID
            OAccessTrans.UpdateStatement(lstrSQL)

        Catch ex As Exception
            Throw ex
        Finally
            wlQty = 0
        End Try
    End Sub

    ''' <summary>
    ''' Persists wl_DCNumber using the same department, year and type 5 filter as wp_GetDcNo, so it
    ''' is meaningful only after that routine has set the number.
    ''' </summary>
    Private Sub wp_UpdateDCNo()
        Try
            Dim lstrSQL As String

            lstrSQL = "UPDATE LastNo " & _
                "set lnoLastNumber = " & wl_DCNumber & _
                " WHERE lnoType_lstID = " & 5 & " AND YearID = " & ObjectForm.comm_lw_YearID & " AND depID = " & ObjectForm.comm_lw_depID & ""

            OAccessTrans.UpdateStatement(lstrSQL)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Columns are addressed by position, so the order of the columns in the header grid's data
    ''' source matters. Columns 0, 1 and 5 are hidden; columns 2 to 4 are shown read-only with
    ''' widths 70, 100 and 262.
    ''' </summary>
    Private Sub wp_AddTablestyleDCHeader()
        Try
            With grdLBDCHeader
                .Columns.Item(0).Visible = False
                .Columns.Item(1).Visible = False


                .Columns.Item(2).HeaderText = "DC No."
                .Columns.Item(2).Width = 70
                .Columns.Item(2).Resizable = DataGridViewTriState.True
                .Columns.Item(2).ReadOnly = True
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns.Item(3).HeaderText = "DC Date"
                .Columns.Item(3).Width = 100
                .Columns.Item(3).Resizable = DataGridViewTriState.True
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns.Item(4).HeaderText = "Delivery Name"
                .Columns.Item(4).Width = 262
                .Columns.Item(4).Resizable = DataGridViewTriState.True
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(5).Visible = False

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads only the saved dcDetail rows of challan wl_DchID, one per record, and includes
    ''' BidID. The result has none of the pending order units and no DcdStaticID column, unlike the
    ''' table built by wp_DataTableDCDetails.
    ''' </summary>
    Private Sub wp_RetAfterCancel()
        Try
            'Re-initialises the observable collection
            odt_DCDetailRowwise = New DataTable

            Dim strQuery As String = "SELECT dd.BidID,dd.dcdID, dd.dchID, dd.proID, s.srnID, dd.podID, p.proName, s.srnSerialNumber " & _
                                     "FROM (dcDetail AS dd LEFT JOIN Product AS p ON dd.proID = p.proID) LEFT JOIN SerialNo AS s ON dd.srnID = s.srnID " & _
                                     "WHERE dchID = " & wl_DchID


            clsDataStore.Access.FillStatement(strQuery, odt_DCDetailRowwise)

            'Rebind the grid to the new data source
            grdLBDCdetails.DataSource = odt_DCDetailRowwise

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_RetrieveDCDetails()
        Dim llRowIndex As Long
        Try
            'Create a temporary data table
            Dim odt_DCDetailNew As New DataTable

            ' The first query returns saved detail rows, each with quantity 1. The UNION ALL part
            ' adds open order lines with quantity podQty minus podQtyDelivered, only where that is
            ' positive, with zero ids and a blank serial number. The copy loop reads these by
            ' position 0 to 7, so the column order must stay as it is.
            Dim strQuery As String = " SELECT dd.dcdID, dd.dchID, dd.proID, s.srnID, dd.podID,p.proName, s.srnSerialNumber,1 as quantity " & _
                                    "FROM (dcDetail AS dd  LEFT JOIN Product AS p ON dd.proID = p.proID) Left JOIN SerialNo AS s ON dd.srnID = s.srnID " & _
                                    "WHERE dchID  = " & wl_DchID & _
                                    " UNION ALL  SELECT 0 AS dcdID,0 AS dchID,pd.proid,0 AS srnID,pd.podID,p.proname, '' AS srnSerialNumber,pd.podQty-pd.podQtyDelivered as quantity " & _
                                    " FROM podetail pd left outer join product p  on pd.proid=p.proID where pohID=" & wl_PohID & _
                                    " AND pd.podQty-pd.podQtyDelivered>0 "


            'The temporary DT to be merged with orig source
            clsDataStore.Access.FillStatement(strQuery, odt_DCDetailNew)


            'Creates the datatable structure
            wp_DataTableDCDetails()


            ' Expands each result row into as many table rows as its quantity. For example, an
            ' order line with podQty 5 and podQtyDelivered 2 gives quantity 3, so three rows with
            ' srnID 0 are added, each able to take one serial number. llRowIndex counts up from 0
            ' because the table has just been rebuilt empty.
            For llRowDT As Long = 0 To odt_DCDetailNew.Rows.Count - 1
                For LLLoop As Long = 0 To CLng(odt_DCDetailNew.Rows(llRowDT).Item(7)) - 1
                    ' Add a blank row
                    odt_DCDetailRowwise.Rows.Add()

                    ' Get the last row index of the new DT
                    odt_DCDetailRowwise.Rows(llRowIndex).Item("dcdID") = odt_DCDetailNew.Rows(llRowDT).Item(0)
                    ' Source values are copied by ordinal. Destination columns are found by name,
                    ' which DataTable matches without regard to case when there is no exact match,
                    ' so proID and podID resolve to ProID and PodID.
                    odt_DCDetailRowwise.Rows(llRowIndex).Item("dchID") = odt_DCDetailNew.Rows(llRowDT).Item(1)
                    odt_DCDetailRowwise.Rows(llRowIndex).Item("proID") = odt_DCDetailNew.Rows(llRowDT).Item(2)
                    odt_DCDetailRowwise.Rows(llRowIndex).Item("srnID") = odt_DCDetailNew.Rows(llRowDT).Item(3)
                    odt_DCDetailRowwise.Rows(llRowIndex).Item("podID") = odt_DCDetailNew.Rows(llRowDT).Item(4)
                    odt_DCDetailRowwise.Rows(llRowIndex).Item("proName") = odt_DCDetailNew.Rows(llRowDT).Item(5)
                    odt_DCDetailRowwise.Rows(llRowIndex).Item("srnSerialNumber") = odt_DCDetailNew.Rows(llRowDT).Item(6)

                    llRowIndex = llRowIndex + 1
                Next
            Next
            'Rebind the grid to the new data source
            grdLBDCdetails.DataSource = odt_DCDetailRowwise

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the in-memory table behind the details grid. DcdStaticID is an auto-incrementing
    ''' primary key seeded at 1, which gives every expanded row a unique key even when dcdID and
    ''' srnID are 0. Defaults of 0 and empty string mean a row created by Rows.Add() has no nulls
    ''' before it is filled.
    ''' </summary>
    Private Sub wp_DataTableDCDetails()
        Try
            'Re-initialises the observable collection
            odt_DCDetailRowwise = New DataTable

            odt_DCDetailRowwise.Columns.Add.ColumnName = "DcdStaticID"
            odt_DCDetailRowwise.Columns("DcdStaticID").DataType = GetType(Long)
            odt_DCDetailRowwise.PrimaryKey = New DataColumn() {odt_DCDetailRowwise.Columns("DcdStaticID")}
            odt_DCDetailRowwise.Columns("DcdStaticID").AutoIncrement = True
            odt_DCDetailRowwise.Columns("DcdStaticID").AutoIncrementSeed = 1

            odt_DCDetailRowwise.Columns.Add.ColumnName = "dcdID"
            odt_DCDetailRowwise.Columns("dcdID").DataType = GetType(Long)
            odt_DCDetailRowwise.Columns("dcdID").DefaultValue = 0

            odt_DCDetailRowwise.Columns.Add.ColumnName = "dchID"
            odt_DCDetailRowwise.Columns("dchID").DataType = GetType(Long)
            odt_DCDetailRowwise.Columns("dchID").DefaultValue = 0

            odt_DCDetailRowwise.Columns.Add.ColumnName = "ProID"
            odt_DCDetailRowwise.Columns("ProID").DataType = GetType(Long)
            odt_DCDetailRowwise.Columns("ProID").DefaultValue = 0

            odt_DCDetailRowwise.Columns.Add.ColumnName = "srnID"
            odt_DCDetailRowwise.Columns("srnID").DataType = GetType(Long)
            odt_DCDetailRowwise.Columns("srnID").DefaultValue = 0

            odt_DCDetailRowwise.Columns.Add.ColumnName = "PodID"
            odt_DCDetailRowwise.Columns("PodID").DataType = GetType(Long)
            odt_DCDetailRowwise.Columns("PodID").DefaultValue = 0

            odt_DCDetailRowwise.Columns.Add.ColumnName = "ProName"
            odt_DCDetailRowwise.Columns("ProName").DataType = GetType(String)
            odt_DCDetailRowwise.Columns("ProName").DefaultValue = ""

            odt_DCDetailRowwise.Columns.Add.ColumnName = "srnSerialNumber"
            odt_DCDetailRowwise.Columns("srnSerialNumber").DataType = GetType(String)
            odt_DCDetailRowwise.Columns("srnSerialNumber").DefaultValue = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    '''check if billheader has been created for the dc
    ''' </summary>
    Private Function wf_CheckLBBill() As Long
        Dim strSQL As String
        Try
            ' Counts the bills for this challan that have no cancellation date; a nonzero result
            ' means a live bill exists. On error it shows the message and returns 0.
            strSQL = "SELECT count(bihID) FROM BillHeader WHERE bihCancelledDate IS NULL AND dchID = " & wl_DchID
            wf_CheckLBBill = clsDataStore.Access.GetSingleValue(strSQL)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            strSQL = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reverses wp_UpdateQtyDelivered by subtracting one, but never goes below zero: 4 becomes 3,
    ''' and 0 stays 0 with no update. Unlike the increment, errors here are shown in a message and
    ''' not rethrown.
    ''' </summary>
    Private Sub wp_RevertDeliveredQuantity(ByVal podID As Long)
        Dim llQty As Long
        Dim lstrSQL As String

        Try
            lstrSQL = "SELECT podQtyDelivered FROM poDetail WHERE podID = " & podID
            llQty = OAccessTrans.GetSingleValue(lstrSQL)

            If llQty = 0 Then
                'Do nothing
            Else
                llQty = llQty - 1
                lstrSQL = "UPDATE poDetail SET podQtyDelivered = " & llQty & " WHERE podID = " & podID
                OAccessTrans.UpdateStatement(lstrSQL)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            'clean
            lstrSQL = Nothing
            llQty = 0
        End Try

    End Sub
#End Region

End Class
End Namespace
