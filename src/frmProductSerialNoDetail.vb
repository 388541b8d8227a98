' Shows the serial numbers of one product that have a number but no delivered date, and writes the
' one the user picks into a delivery challan detail row. The caller sets ProductID, StaticID and
' both tables before the form loads. Load then fills the serial table, hides serials already held
' by any challan row, binds the grid and styles its columns. A cell click records the chosen
' serial ID, and Save copies the current row's ID and number into the challan row found by
' StaticID, marks that serial used and closes.
Namespace Organizer
Public Class frmProductSerialNoDetail
    Implements ITransaction

    ''' <summary>
    ''' Serial ID from column 1 of the last clicked grid row; it stays 0 until a cell is clicked,
    ''' and Save refuses to proceed while it is 0.
    ''' </summary>
    Dim wl_SrnID As Int64
    Dim odt_ProSerial As DataTable
    Dim odt_DCDetails As DataTable
    Dim wl_ProID As Int64
    '/// Create a property to store the unique ID for the delivery challn
    Dim wl_StaticID As Int64
    Dim wl_SerialID As Int64
    ''' <summary>
    ''' Primary-key value of the challan detail row to update; Save looks it up with Rows.Find, so
    ''' the challan table needs a primary key.
    ''' </summary>
    Public Property StaticID() As Int64
        Get
            Return wl_StaticID
        End Get
        Set(ByVal Value As Int64)
            wl_StaticID = Value
        End Set
    End Property
    ''' <summary>
    ''' Product whose serials are listed; its value is concatenated straight into the WHERE clause
    ''' in wp_Fill.
    ''' </summary>
    Public Property ProductID() As Int64
        Get
            Return wl_ProID
        End Get
        Set(ByVal Value As Int64)
            wl_ProID = Value
        End Set
    End Property
    Public Property SerialID() As Int64
        Get
            Return wl_SerialID
        End Get
        Set(ByVal Value As Int64)
            wl_SerialID = Value
        End Set
    End Property
    ''' <summary>
    ''' Must hold a table before Load, because wp_Fill clears and refills it, and it needs an
    ''' IsDeleted column for the marking and the row filter.
    ''' </summary>
    Public Property odt_ProductSerial() As DataTable
        Get
            Return odt_ProSerial
        End Get
        Set(ByVal Value As DataTable)
            odt_ProSerial = Value
        End Set
    End Property
    ''' <summary>
    ''' Typed Object but stored in a DataTable field, so assigning any value that is not a DataTable
    ''' fails at the conversion.
    ''' </summary>
    Public Property odt_DeliveryChallnDetails() As Object
        Get
            Return odt_DCDetails
        End Get
        Set(ByVal Value As Object)
            odt_DCDetails = Value
        End Set
    End Property
    Private Function wf_Isvalid() As Boolean Implements [ITransaction].wf_Isvalid

    End Function

    Private Sub wp_Add() Implements [ITransaction].wp_Add

    End Sub

    Private Sub wp_Clear() Implements [ITransaction].wp_Clear

    End Sub

    Private Sub wp_Delete() Implements [ITransaction].wp_Delete

    End Sub

    Private Sub wp_Edit() Implements [ITransaction].wp_Edit

    End Sub

    Private Sub wp_Fill() Implements [ITransaction].wp_Fill
        Try
            ' Clear drops earlier rows but keeps the columns, so a repeated fill does not pile up
            ' duplicate serials.
            odt_ProductSerial.Clear()
            ' Lists only serials of wl_ProID that have a number and no delivered date. The LEFT
            ' JOIN keeps serials whose product row is missing, with a null name, and the dealer
            ' delivery date is reformatted by ClsFieldParser under its original column name.
            Dim ls_sql As String = "SELECT SerialNo.srnID, SerialNo.proID, Product.proName, SerialNo.srnSerialNumber," & _
                              ClsFieldParser.FormatDateField("SerialNo.srnDealerlDeliveryDate", ClsFieldParser.dateformat.ddMMyy, "-") & _
                              " AS [srnDealerlDeliveryDate] ,SerialNo.srnRemarks " & _
                          "FROM SerialNo LEFT JOIN Product ON SerialNo.proID = Product.proID " & _
                          "WHERE (((SerialNo.srnSerialNumber) Is Not Null) AND ((SerialNo.srnDelivedDate) Is Null) AND ((SerialNo.proID)= " & wl_ProID & "))"
            clsDataStore.Access.FillStatement(ls_sql, odt_ProSerial)
            Dim ls_filter As String
            Dim lrow_DR As DataRow
            Dim llong_srnID As Long
            Dim larow_DR() As DataRow
            ' Marks as used every listed serial that some challan row already holds, so one serial
            ' cannot go to two lines; for example, a row with srnID 42 builds the filter "srnID =
            ' 42" and sets IsDeleted on the matching row.
            For Each lrow_DR In odt_DCDetails.Rows
                '//Only if a serial number is already assigned to the line
                If (Not IsDBNull(lrow_DR.Item("SrnID"))) Then
                    llong_srnID = lrow_DR.Item("srnID")
                Else
                    llong_srnID = 0
                End If
                ' A nonzero Long converts to True, so null IDs, mapped to 0 above, skip the
                ' lookup.
                If llong_srnID Then
                    ls_filter = "srnID = " & llong_srnID
                    larow_DR = odt_ProductSerial.Select(ls_filter)
                    For Li As Integer = 0 To larow_DR.GetUpperBound(0)
                        larow_DR(Li).Item("IsDeleted") = "TRUE"
                    Next
                End If
            Next
            '/// Fill the datagrid
            wp_FillProSerial()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements [ITransaction].wp_Retrieve

    End Sub

    Private Sub frmProductSerialNoDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.SpinsoLogo

            '/// fill the grid
            wp_Fill()
            ' Styling runs after wp_Fill because the grid columns exist only once the table is
            ' bound; if nothing was bound, the column indexes throw and the styling routine's own
            ' handler reports it.
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim lrow_DeliveyRow As DataRow = Me.odt_DCDetails.Rows.Find(wl_StaticID)
        Try
            If wl_SrnID = 0 Then
                MsgBox("Please select an item to get Serial No!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ORGANiZER")
            Else
                ' If no row matched StaticID, IndexOf returns -1 and the Rows indexer throws,
                ' which the handler below shows as a message.
                Dim llong_Idx As Long = odt_DCDetails.Rows.IndexOf(lrow_DeliveyRow)
                ' The values are read again from the grid's current row, not from wl_SrnID; column
                ' 1 holds the serial ID and column 4 the number shown under "Serial No.".
                Me.odt_DCDetails.Rows(llong_Idx).Item("srnID") = CLng(grdProSerialNoDetails.Item(1, grdProSerialNoDetails.CurrentRow.Index).Value)
                Me.odt_DCDetails.Rows(llong_Idx).Item("srnSerialNumber") = CStr(grdProSerialNoDetails.Item(4, grdProSerialNoDetails.CurrentRow.Index).Value)
                ' Marking the bound row drops it from the filtered view, so the serial is no
                ' longer offered while this table stays in use.
                CType(grdProSerialNoDetails.CurrentRow.DataBoundItem, DataRowView).Row.Item("IsDeleted") = "TRUE"
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub grdProSerialNoDetails_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdProSerialNoDetails.CellClick
        Try
            ' Guards against an empty grid, where CurrentRow would be Nothing.
            If grdProSerialNoDetails.RowCount > 0 Then
                wl_SrnID = CLng(grdProSerialNoDetails.Item(1, grdProSerialNoDetails.CurrentRow.Index).Value)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_FillProSerial()
        Try
            ' A grid bound to a DataTable shows its DefaultView, so this filter hides the rows
            ' marked in wp_Fill and in Save.
            odt_ProSerial.DefaultView.RowFilter = "IsDeleted = FALSE"
            grdProSerialNoDetails.DataSource = Me.odt_ProSerial
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
    Private Sub wp_AddTableStyles()
        Try
            With grdProSerialNoDetails
                ' The hidden columns 0 to 2 and 7 include the serial ID read by the click and Save
                ' handlers; these indexes assume at least eight bound columns.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False

                '///Product Name
                .Columns(3).HeaderText = "Product"
                .Columns(3).Width = 160
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                '///Serial No
                .Columns(4).HeaderText = "Serial No."
                .Columns(4).Width = 160
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                '///Delivery Date
                .Columns(5).HeaderText = "Delivery Date"
                .Columns(5).Width = 160
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                '///Note
                .Columns(6).HeaderText = "Notes"
                .Columns(6).Width = 147
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
