' Holds the in-memory tables behind a service bill (detail lines, taxes, terms), loads customers
' into the customer combo, lays out the header and detail grids, totals the bill, gets the next
' bill number and writes detail lines to the database. The three tables share one pattern: a local
' auto-increment key, a database id that is 0 until saved, and an IsDeleted flag that hides a row
' instead of removing it. wp_DataTable must run before wp_AddTblStyles, because the styling picks
' detail-grid columns by the position they get here. wl_BhsID must hold the saved header id before
' wp_UpdateServiceBillDetails runs, because every inserted or updated detail row takes it as its
' bhsid.
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports clsDataStore.ClsValueParser

Namespace Organizer
Partial Public Class frmService_Bill
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#End Region

#Region "DataTables"

    ''' <summary>
    ''' Rebuilds all three tables from scratch, so rows in the old tables are dropped. After each
    ''' table is defined, its matching Fill routine is called.
    ''' </summary>
    Private Sub wp_DataTable()
        Try
            '#####Columns of Service Bill Details Table####
            odt_SBillDetails = New DataTable
            ' BdsStaticID is a local key starting at 1. It gives each row a unique primary key
            ' even before it has a database id.
            odt_SBillDetails.Columns.Add().ColumnName = "BdsStaticID"
            odt_SBillDetails.Columns("BdsStaticID").DataType = GetType(Long)
            odt_SBillDetails.PrimaryKey = New DataColumn() {odt_SBillDetails.Columns("BdsStaticID")}
            odt_SBillDetails.Columns("BdsStaticID").AutoIncrement = True
            odt_SBillDetails.Columns("BdsStaticID").AutoIncrementSeed = 1

            ' bdsID stays 0 for lines not yet in the database. wp_UpdateServiceBillDetails inserts
            ' rows with 0 and updates rows with an id above 0.
            odt_SBillDetails.Columns.Add().ColumnName = "bdsID"
            odt_SBillDetails.Columns("bdsID").DataType = GetType(Long)
            odt_SBillDetails.Columns("bdsID").DefaultValue = 0

            odt_SBillDetails.Columns.Add().ColumnName = "bhsID"
            odt_SBillDetails.Columns("bhsID").DataType = GetType(Long)
            odt_SBillDetails.Columns("bhsID").DefaultValue = 0

            odt_SBillDetails.Columns.Add().ColumnName = "nProID"
            odt_SBillDetails.Columns("nProID").DataType = GetType(Long)
            odt_SBillDetails.Columns("nProID").DefaultValue = 0

            odt_SBillDetails.Columns.Add().ColumnName = "nProName"
            odt_SBillDetails.Columns("nProName").DataType = GetType(String)
            odt_SBillDetails.Columns("nProName").DefaultValue = ""

            odt_SBillDetails.Columns.Add().ColumnName = "bdsDescription"
            odt_SBillDetails.Columns("bdsDescription").DataType = GetType(String)
            odt_SBillDetails.Columns("bdsDescription").DefaultValue = ""

            odt_SBillDetails.Columns.Add().ColumnName = "bdsRate"
            odt_SBillDetails.Columns("bdsRate").DataType = GetType(Double)
            odt_SBillDetails.Columns("bdsRate").DefaultValue = 0

            odt_SBillDetails.Columns.Add().ColumnName = "bdsQty"
            ' Quantity is a Long, so only whole quantities are held, while rate and amount are
            ' Doubles.
            odt_SBillDetails.Columns("bdsQty").DataType = GetType(Long)
            odt_SBillDetails.Columns("bdsQty").DefaultValue = 0

            odt_SBillDetails.Columns.Add().ColumnName = "bdsAmount"
            odt_SBillDetails.Columns("bdsAmount").DataType = GetType(Double)
            odt_SBillDetails.Columns("bdsAmount").DefaultValue = 0

            ' Rows are flagged rather than removed so the save can still see them and issue a
            ' DELETE for those already stored. The view filter keeps them off screen.
            odt_SBillDetails.Columns.Add().ColumnName = "IsDeleted"
            odt_SBillDetails.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_SBillDetails.Columns("IsDeleted").DefaultValue = False

            ' Binding happens right after the columns exist, so the grid's columns follow this
            ' order: 0 BdsStaticID, 1 bdsID, 2 bhsID, 3 nProID, 4 nProName, 5 bdsDescription, 6
            ' bdsRate, 7 bdsQty, 8 bdsAmount, 9 IsDeleted.
            wp_FillGridSBDetails()


            '#####Columns of Service Bill Tax Table####
            odt_STax = New DataTable
            odt_STax.Columns.Add().ColumnName = "TDStaticID"
            odt_STax.Columns("TDStaticID").DataType = GetType(Long)
            odt_STax.PrimaryKey = New DataColumn() {odt_STax.Columns("TDStaticID")}
            odt_STax.Columns("TDStaticID").AutoIncrement = True
            odt_STax.Columns("TDStaticID").AutoIncrementSeed = 1

            odt_STax.Columns.Add().ColumnName = "btsId"
            odt_STax.Columns("btsId").DataType = GetType(Long)
            odt_STax.Columns("btsId").DefaultValue = 0

            odt_STax.Columns.Add().ColumnName = "bhsID"
            odt_STax.Columns("bhsID").DataType = GetType(Long)
            odt_STax.Columns("bhsID").DefaultValue = 0


            odt_STax.Columns.Add().ColumnName = "taxID"
            odt_STax.Columns("taxID").DataType = GetType(Long)
            odt_STax.Columns("taxID").DefaultValue = 0

            odt_STax.Columns.Add().ColumnName = "taxName"
            odt_STax.Columns("taxName").DataType = GetType(String)
            odt_STax.Columns("taxName").DefaultValue = ""

            odt_STax.Columns.Add().ColumnName = "btsTaxableItem"
            odt_STax.Columns("btsTaxableItem").DataType = GetType(String)
            odt_STax.Columns("btsTaxableItem").DefaultValue = ""

            odt_STax.Columns.Add().ColumnName = "btsTaxableAmount"
            odt_STax.Columns("btsTaxableAmount").DataType = GetType(Double)
            odt_STax.Columns("btsTaxableAmount").DefaultValue = 0

            odt_STax.Columns.Add().ColumnName = "btsPercentage"
            odt_STax.Columns("btsPercentage").DataType = GetType(Double)
            odt_STax.Columns("btsPercentage").DefaultValue = 0

            odt_STax.Columns.Add().ColumnName = "btsAmount"
            odt_STax.Columns("btsAmount").DataType = GetType(Double)
            odt_STax.Columns("btsAmount").DefaultValue = 0

            ' wp_CalTotalAmount does not read TaxAddDeduct. It adds every non-deleted btsAmount.
            odt_STax.Columns.Add().ColumnName = "TaxAddDeduct"
            odt_STax.Columns("TaxAddDeduct").DataType = GetType(Boolean)
            odt_STax.Columns("TaxAddDeduct").DefaultValue = False

            odt_STax.Columns.Add().ColumnName = "IsDeleted"
            odt_STax.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_STax.Columns("IsDeleted").DefaultValue = False

            ' Only the view filter is set for the tax and terms tables. No grid is bound to them
            ' in this routine.
            wp_FillGridTax()

            '#####Columns of Service TermsAndConditions Table####
            odt_TermsAndConditions = New DataTable
            odt_TermsAndConditions.Columns.Add().ColumnName = "BSTCStaticID"
            odt_TermsAndConditions.Columns("BSTCStaticID").DataType = GetType(Long)
            odt_TermsAndConditions.PrimaryKey = New DataColumn() {odt_TermsAndConditions.Columns("BSTCStaticID")}
            odt_TermsAndConditions.Columns("BSTCStaticID").AutoIncrement = True
            odt_TermsAndConditions.Columns("BSTCStaticID").AutoIncrementSeed = 1

            odt_TermsAndConditions.Columns.Add().ColumnName = "btcsId"
            odt_TermsAndConditions.Columns("btcsId").DataType = GetType(Long)
            odt_TermsAndConditions.Columns("btcsId").DefaultValue = 0

            odt_TermsAndConditions.Columns.Add().ColumnName = "bhsID"
            odt_TermsAndConditions.Columns("bhsID").DataType = GetType(Long)
            odt_TermsAndConditions.Columns("bhsID").DefaultValue = 0

            odt_TermsAndConditions.Columns.Add().ColumnName = "btcsDescription"
            odt_TermsAndConditions.Columns("btcsDescription").DataType = GetType(String)
            odt_TermsAndConditions.Columns("btcsDescription").DefaultValue = ""

            odt_TermsAndConditions.Columns.Add().ColumnName = "IsDeleted"
            odt_TermsAndConditions.Columns("IsDeleted").DataType = GetType(Boolean)
            odt_TermsAndConditions.Columns("IsDeleted").DefaultValue = False

            wp_FillGridTermsAndConditions()
        Catch ex As Exception
            ' Any failure stops the routine at that point, so tables after the failing one are not
            ' rebuilt.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillGridSBDetails()
        Try
            ' A DataGridView bound to a DataTable shows the table's DefaultView. Filtering that
            ' view therefore hides soft-deleted lines while they stay in Rows for the save.
            odt_SBillDetails.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdServiceBillDetails.DataSource = odt_SBillDetails
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillGridTax()
        Try
            ' Any control later bound to odt_STax through its default view will see only rows not
            ' flagged as deleted.
            odt_STax.DefaultView.RowFilter = "IsDeleted = FALSE"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
    Private Sub wp_FillGridTermsAndConditions()
        Try
            ' Same soft-delete filter as the other tables, applied to the terms table's default
            ' view.
            odt_TermsAndConditions.DefaultView.RowFilter = "IsDeleted = FALSE"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Combos"

    ''' <summary>
    ''' Fill Combo Customers and selects from customers table cusid, customer name
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_FillComboCustomer()
        Dim ls_sql As String
        Try
            ' Only active customers are listed, sorted by name. The active flag is written through
            ' BooleanValue rather than a fixed literal.
            ls_sql = " SELECT cusID,CusName FROM Customer Where cusIsActive = " & BooleanValue(True) & " ORDER BY CusName"
            cboCustomer.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"

            ' Binding a data source selects the first item automatically. Resetting to -1 leaves
            ' no customer chosen until the user picks one.
            If cboCustomer.Items.Count > 0 Then cboCustomer.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Serach customers by name
    ''' </summary>
    ''' <param name="Cbo">combobox to search</param>
    ''' <remarks></remarks>
    Private Sub wp_FillCboSearch(ByVal Cbo As ComboBox)
        Dim ls_sql As String

        Try
            ' Matches the typed text anywhere in the name. Single quotes are doubled so they stay
            ' inside the SQL literal, e.g. O'Neil becomes '%O''Neil%'. An empty text matches every
            ' active customer.
            ls_sql = "SELECT cusID, cusName FROM Customer " & _
                    "WHERE cusName LIKE '%" & Cbo.Text.Replace("'", "''") & "%'" & _
                    " and  cusIsActive = " & BooleanValue(True) & " ORDER BY cusName"

            ' The results are always bound to cboCustomer; the Cbo argument only supplies the
            ' search text.
            cboCustomer.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboCustomer.DisplayMember = "CusName"
            cboCustomer.ValueMember = "cusID"
            If cboCustomer.Items.Count > 0 Then cboCustomer.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

#End Region

#Region "Grid Properties"

    ''' <summary>
    ''' Columns are addressed by index, so this must run after both grids have columns and must
    ''' change if the table's column order changes.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        Try

            ' The header grid needs at least five columns: 0 is hidden, and 1 to 4 show bill
            ' number, date, billing name and amount.
            With Me.grdServiceBillHeader

                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Bill No."
                .Columns(1).Width = 70
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Bill Date"
                .Columns(2).Width = 100
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Billing Name"
                .Columns(3).Width = 160
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Billing Amount"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            With Me.grdServiceBillDetails

                ' The local key, database id, header id and product id (columns 0 to 3) are
                ' hidden. The product name at index 4 is the visible product column.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Product"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Column 5 (description) and column 9 (IsDeleted) are hidden, so only product,
                ' rate, quantity and amount show.
                .Columns(5).Visible = False
                .Columns(6).HeaderText = "Rate"
                .Columns(6).Width = 110
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Quantity"
                .Columns(7).Width = 100
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Amount"
                .Columns(8).Width = 110
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).Visible = False

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Retrieve"

    ''' <summary>
    ''' Retrieves customer name and customer address from customers table
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_RetrieveCusAdd()
        Dim ls_sql As String
        Dim odt_CusAdd As New DataTable
        Try

            ' Reads the customer chosen in wl_CusID. The id is concatenated as a number, so it
            ' must already be set to a valid id.
            ls_sql = "SELECT cusName, cusAddress FROM Customer " & _
                            "WHERE cusID = " & wl_CusID
            clsDataStore.Access.FillStatement(ls_sql, odt_CusAdd)
            ' If no customer row comes back, both text boxes keep whatever they held before. A
            ' null name or address becomes an empty string.
            If odt_CusAdd.Rows.Count > 0 Then

                If odt_CusAdd.Rows(0).IsNull("cusName") Then
                    Me.txtBillingName.Text = ""
                Else
                    Me.txtBillingName.Text = odt_CusAdd.Rows(0)("cusName")
                End If

                If odt_CusAdd.Rows(0).IsNull("cusAddress") Then
                    Me.txtBillingAddress.Text = ""
                Else
                    Me.txtBillingAddress.Text = odt_CusAdd.Rows(0)("cusAddress")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_sql = Nothing
            ' Only the local reference is dropped; nothing here disposes the table.
            odt_CusAdd = Nothing

        End Try
    End Sub

#End Region

#Region "Calculate Income Bill Based on Quotation"

    ''' <summary>
    ''' Calculates amount of products, taxAmount and totalAmount
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_CalTotalAmount()
        Dim odr_SBillDetails As DataRow
        Dim temp As Object
        Dim dbl_FinalTtlAmt As Double
        Dim dbl_tax As Double
        Try

            'Bill Amount
            For Each odr_SBillDetails In odt_SBillDetails.Rows
                ' The flag is compared with the string "False" through late binding. This matches
                ' rows whose flag is False, the same rows the view filter shows.
                If odr_SBillDetails.Item("IsDeleted") = "False" Then
                    dbl_FinalTtlAmt = odr_SBillDetails.Item("bdsAmount") + dbl_FinalTtlAmt
                End If
            Next

            'Tax Amount
            If odt_STax.Rows.Count > 0 Then
                ' temp is an Object, so Item is resolved at run time.
                For Each temp In odt_STax.Rows
                    If temp.Item("IsDeleted") = False Then
                        ' The running total is rounded to two places after each addition, not only
                        ' at the end.
                        dbl_tax = Math.Round(dbl_tax + CDbl(temp.Item("btsAmount")), 2)
                    End If
                Next
                Me.txtTaxAmount.Text = dbl_tax
                ' The billed amount uses the unrounded gross, while txtGrossTotal below shows the
                ' gross rounded to two places.
                Me.txtBilledAmount.Text = CStr(dbl_FinalTtlAmt + dbl_tax)
            Else
                ' With no tax rows, the tax box shows 0 and the billed amount equals the gross.
                Me.txtTaxAmount.Text = 0
                Me.txtBilledAmount.Text = CStr(dbl_FinalTtlAmt)
            End If
            Me.txtGrossTotal.Text = Math.Round(dbl_FinalTtlAmt, 2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            odr_SBillDetails = Nothing
            dbl_FinalTtlAmt = 0
            dbl_tax = 0
        End Try
    End Sub

    ''' <summary>
    ''' New
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_New()
        Try
            ' Clear the controls on the form and enable the required controls
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnNew()        'wp_New is performed if the user has rights to so
                wp_CheckRightsOnLoad()
            End If
            ' Clearing the header id means later detail saves do not attach lines to the
            ' previously loaded bill.
            wl_BhsID = 0
            wp_Clear()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

#End Region

#Region "Bill Number Subs"

    ''' <summary>
    ''' Get BillNo from LastNo depending on the department Id
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_GetBillNo()
        ' Makes sure a LastNo row exists for this department and year, then reads lnoLastNumber
        ' and adds 1. The incremented value is not written back here. Example: a stored 41 gives
        ' bill number 42, and a newly created row gives 1.
        Dim ls_sql As String
        Try
            ' A result of 0 from wf_CheckBillNo is taken to mean no LastNo row exists yet.
            If wf_CheckBillNo() = 0 Then
                'If the maxSrvBillNo is nothing then subroutine to insert the row
                wp_InitBillNo()
            End If

            ' The type value 11 must be the same in wf_CheckBillNo, wp_InitBillNo and here, so all
            ' three address the single row labelled 'Service Bill' by wp_InitBillNo.
            ls_sql = "SELECT lnoLastNumber from LastNo WHERE lnoType_lstID = " & 11 & _
                                " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID

            wl_ServiceBillNo = OAccessTrans.GetSingleValue(ls_sql)
            wl_ServiceBillNo = wl_ServiceBillNo + 1

        Catch ex As Exception
            ' Errors are passed up rather than shown, leaving the caller to decide how a numbering
            ' failure ends the save.
            Throw ex
        Finally
            ls_sql = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Checks whether a LastNo row exists for the service bill of the department and year
    ''' </summary>
    ''' <remarks></remarks>
    Private Function wf_CheckBillNo() As Long
        Dim ls_sql As String
        Dim ll_lnoID As Long
        Try
            ls_sql = "SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & 11 & _
                                " AND depID = " & ObjectForm.comm_lw_depID & " AND YearID = " & ObjectForm.comm_lw_YearID

            ' The lookup result is converted to Long and returned as-is, so the caller gets the
            ' lnoID value of the matching row.
            ll_lnoID = OAccessTrans.GetSingleValue(ls_sql)
            Return ll_lnoID

        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts the LastNo row for the service bill of the department and year
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_InitBillNo()
        Dim ls_sql As String
        Try
            ' The new row starts at 0, so the first number handed out by wp_GetBillNo is 1.
            ls_sql = "INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) VALUES(" & _
                        ObjectForm.comm_lw_depID & ", " & 11 & ",0,'Service Bill'," & ObjectForm.comm_lw_YearID & ")"

            OAccessTrans.InsertStatement(ls_sql)

        Catch ex As Exception
            Throw ex
        Finally
            ls_sql = Nothing
        End Try
    End Sub

#End Region

#Region "Save SB"

    ''' <summary>
    ''' Updates servicebill details table
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_UpdateServiceBillDetails()
        ' Walks every row, including ones hidden by the view filter, and takes one of three
        ' actions. Flagged rows with a database id are deleted. Rows with id 0 are inserted under
        ' wl_BhsID. Other rows have every column overwritten.
        Dim ls_Desc As String
        Dim odr As DataRow
        Try
            For Each odr In Me.odt_SBillDetails.Rows
                If odr.Item("IsDeleted") = True Then                   'If data is to be deleted (IsDeleted = True)
                    ' A flagged row with bdsID 0 was never saved, so it needs no statement and is
                    ' simply skipped.
                    If odr.Item("bdsID") > 0 Then
                        OAccessTrans.DeleteStatement("DELETE FROM BillDetailService WHERE bdsID = " & odr.Item("bdsID"))
                    End If
                ElseIf odr.Item("bdsID") = 0 Then


                    ' Descriptions have single quotes doubled, while the numeric values are
                    ' concatenated into the statement as text.
                    ls_Desc = odr.Item("bdsDescription")
                    OAccessTrans.InsertStatement("INSERT INTO BillDetailService(bhsid,nproid, bdsdescription,bdsqty,bdsrate,bdsamount) " & _
                          " VALUES(" & wl_BhsID & "," & odr.Item("nProID") & "," & "'" & ls_Desc.Replace("'", "''") & "'," & "" & odr.Item("bdsQty") & "," & odr.Item("bdsRate") & "," & "" & odr.Item("bdsAmount") & ")")

                ElseIf odr.Item("bdsID") > 0 Then
                    ls_Desc = odr.Item("bdsDescription")
                    ' Updating also rewrites bhsid from wl_BhsID, so a stored line follows
                    ' whatever header id the form holds at save time.
                    OAccessTrans.UpdateStatement("UPDATE BillDetailService SET bhsid=" & wl_BhsID & "," & " nproid=" & odr.Item("nProID") & "," & " bdsdescription='" & ls_Desc.Replace("'", "''") & "'," & " bdsqty=" & odr.Item("bdsQty") & "," & " bdsrate=" & odr.Item("bdsRate") & "," & " bdsamount=" & odr.Item("bdsAmount") & "" & " WHERE bdsid=" & odr.Item("bdsID"))
                End If
            Next

        Catch ex As Exception
            ' Errors are rethrown so a failed statement reaches the caller instead of being shown
            ' here.
            Throw ex
        Finally
            ls_Desc = Nothing
            odr = Nothing
        End Try
    End Sub

#End Region
End Class
End Namespace
