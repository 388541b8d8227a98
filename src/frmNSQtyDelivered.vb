Namespace Organizer
''' <summary>
''' Asks how much of a pending PO line the DC delivers. The caller sets ProName and Quantity (the
''' pending quantity); OK writes the delivered quantity into the current line of the Non-Stock DC
''' form.
''' </summary>
Public Class frmNSQtyDelivered
    Implements ITransaction
    Private ws_ProName As String
    ''' <summary>
    ''' The pending quantity. It is the upper bound checked in wf_Isvalid and the default delivered
    ''' amount on load.
    ''' </summary>
    Private wl_Quantity As Long

    Public Property ProName() As String
        Get
            Return ws_ProName
        End Get
        Set(ByVal Value As String)
            ws_ProName = Value
        End Set
    End Property

    Public Property Quantity() As Long
        Get
            Return wl_Quantity
        End Get
        Set(ByVal Value As Long)
            wl_Quantity = Value
        End Set
    End Property

    ''' <summary>
    ''' A whole number from 1 up to the pending quantity.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim ls_Error As String = ""
        ' The checks run in order and only the first failure is kept. With 10 pending, "0" fails
        ' as not positive, "4.0" as a decimal and "12" as more than 10. An empty message clears
        ' the mark.
        If Not IsNumeric(Trim(txtDeliveredQty.Text)) OrElse CDbl(txtDeliveredQty.Text) <= 0 Then
            ls_Error = "Please enter the Quantity Delivered in Numeric"
        ElseIf txtDeliveredQty.Text.Contains(".") Then
            ls_Error = "Qunatity cannot be in Decimals."
        ElseIf CLng(txtDeliveredQty.Text) > wl_Quantity Then
            ls_Error = "Quantity Delivered cannot be more than " & wl_Quantity
        End If
        epNSQtyDelivered.SetError(txtDeliveredQty, ls_Error)
        ' Focus moves to the box only when a check has failed.
        If ls_Error <> "" Then txtDeliveredQty.Focus()
        Return ls_Error = ""
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub

    Private Sub frmNSQtyDelivered_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            txtProduct.Text = ws_ProName
            txtQuantity.Text = wl_Quantity
            ' The delivered box starts at the full pending quantity with its text selected, so
            ' typing replaces it.
            txtDeliveredQty.Text = wl_Quantity
            txtDeliveredQty.SelectAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then
                ' Writes into the bound row behind the current grid row of the open DC form, as
                ' the text of a whole number, so "07" is stored as "7".
                CType(objfrmNSDeliveryChallan.grdNSDCdetails.CurrentRow.DataBoundItem, DataRowView)("DeliveredQuantity") = CStr(CLng(txtDeliveredQty.Text))
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
