Namespace Organizer
''' <summary>
''' Receives units of one Direct Billing order line. The goods go straight to the order's
''' customer, so each unit received becomes a SerialNo row already delivered to that customer,
''' with a card number when its product generates cards; its serial number is entered when it is
''' installed. The caller sets OrderDetID, ProductID, CustomerID, OrderedQty and DeliveredQty.
''' </summary>
Public Class frmDBReceivedOrderDetail
    Implements ITransaction

    ''' <summary>
    ''' wl_CardNo holds the card number of the unit being inserted, as set by wp_GetCardNo, or 0 for
    ''' a product without cards.
    ''' </summary>
    Dim wl_OrdID, wl_ProID, wl_CusID, wl_QtyOrdered, wl_QtyDelivered, wl_CardNo As Long
    ''' <summary>
    ''' One transaction object serves the whole form. wp_Add and wp_GetCardNo send all their reads
    ''' and writes through it, so each counter read sees the update made for the unit before it.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction

    Public Property OrderDetID() As Long
        Get
            Return wl_OrdID
        End Get
        Set(ByVal value As Long)
            wl_OrdID = value
        End Set
    End Property

    Public Property ProductID() As Long
        Get
            Return wl_ProID
        End Get
        Set(ByVal value As Long)
            wl_ProID = value
        End Set
    End Property

    Public Property CustomerID() As Long
        Get
            Return wl_CusID
        End Get
        Set(ByVal value As Long)
            wl_CusID = value
        End Set
    End Property

    Public Property OrderedQty() As Long
        Get
            Return wl_QtyOrdered
        End Get
        Set(ByVal value As Long)
            wl_QtyOrdered = value
        End Set
    End Property

    Public Property DeliveredQty() As Long
        Get
            Return wl_QtyDelivered
        End Get
        Set(ByVal value As Long)
            wl_QtyDelivered = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            ' Checks stop at the first failure. The text must be a whole number above zero, and
            ' OrElse keeps CDbl from running on text that is not numeric.
            If Not IsNumeric(txtQtyReceived.Text) OrElse txtQtyReceived.Text.Contains(".") OrElse CDbl(txtQtyReceived.Text) <= 0 Then
                epDBReceivedOrderDetail.SetError(txtQtyReceived, "Please enter the Quantity received in whole numbers")
                txtQtyReceived.Focus()
                Return False
            End If
            ' The pending quantity is ordered minus delivered: with 10 ordered and 4 delivered, up
            ' to 6 may be received and 7 is refused.
            If CLng(txtQtyReceived.Text) > wl_QtyOrdered - wl_QtyDelivered Then
                epDBReceivedOrderDetail.SetError(txtQtyReceived, "Quantity received cannot be more than the pending quantity of " & wl_QtyOrdered - wl_QtyDelivered)
                txtQtyReceived.Focus()
                Return False
            End If
            epDBReceivedOrderDetail.SetError(txtQtyReceived, "")
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_SQL As String
        ' Converted before the Try, relying on wf_Isvalid having accepted the text.
        Dim ll_Qty As Long = CLng(txtQtyReceived.Text)
        Dim lb_Card As Boolean
        Try
            OAccessTrans.BeginTransaction()
            ' Read once per receipt, so every unit of this receipt either gets a card number or
            ' none.
            lb_Card = OAccessTrans.GetSingleValue("SELECT proGenerateCard FROM Product WHERE proID = ?", wl_ProID)
            For li_Unit As Long = 1 To ll_Qty
                If lb_Card Then
                    wp_GetCardNo()
                Else
                    wl_CardNo = 0
                End If
                ' Billing type 1 is the one wp_FillGridDBOrder lists as direct billing. The same
                ' delivery date fills both delivery columns because the goods reach the customer
                ' directly.
                ls_SQL = "INSERT INTO SerialNo(proID,ordID,cusID,srnCardNo,srnBillingType_lstID,srnDealerlDeliveryDate,srnDelivedDate," & _
                         "srnParentInvoiceNo,srnParentInvoiceDate,srnRemarks) VALUES(?, ?, ?, ?, 1, ?, ?, ?, ?, ?)"
                OAccessTrans.InsertStatement(ls_SQL, wl_ProID, wl_OrdID, wl_CusID, wl_CardNo, dtpDeliveryDate.Value.Date, dtpDeliveryDate.Value.Date, _
                                             Trim(txtInvoiceNo.Text), dtpInvoiceDate.Value.Date, Trim(txtRemarks.Text))
                ' Writing the counter back after each insert lets the next wp_GetCardNo continue
                ' from it. With the counter at 41 and 3 units received, the cards are 42, 43 and
                ' 44, and the counter ends at 44.
                If wl_CardNo <> 0 Then
                    OAccessTrans.UpdateStatement("UPDATE LastNo SET lnoLastNumber = ? WHERE lnoType_lstID = 7", wl_CardNo)
                End If
            Next
            ls_SQL = "UPDATE OrderDetail SET ordQtyDelivered = ? WHERE ordID = ?"
            ' The new delivered total builds on the DeliveredQty the caller handed in: 4 delivered
            ' plus 6 received stores 10.
            OAccessTrans.UpdateStatement(ls_SQL, wl_QtyDelivered + ll_Qty, wl_OrdID)
            ' The commit makes the serial rows, the card counter and the delivered quantity take
            ' effect together; the form then closes.
            OAccessTrans.CommitTransaction()
            Me.Close()
        Catch ex As Exception
            ' Any error undoes every insert and update of this receipt and keeps the form open for
            ' another try.
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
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

    Private Sub frmDBReceivedOrderDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' For license types other than 4 and 0, neither date can be set past the license
            ' expiry date.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpDeliveryDate.MaxDate = og_License.ExpiryDate
                dtpInvoiceDate.MaxDate = og_License.ExpiryDate
            End If
            lblQtyDetails.Text = "Ordered Qty : " & wl_QtyOrdered & "     Delivered Qty : " & wl_QtyDelivered
            ' The received quantity starts at the full pending quantity.
            txtQtyReceived.Text = wl_QtyOrdered - wl_QtyDelivered
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If wf_Isvalid() Then wp_Add()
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
    ''' The next card number, from the one card counter that the delivery challans also use
    ''' (LastNo type 7, for every department and year); a missing counter starts at 0.
    ''' </summary>
    Private Sub wp_GetCardNo()
        ' The counter row is inserted inside the same transaction, so a rollback removes it as
        ' well.
        If IsNothing(OAccessTrans.GetSingleValue("SELECT lnoID FROM LastNo WHERE lnoType_lstID = 7")) Then
            OAccessTrans.InsertStatement("INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) VALUES(?, 7, 0, 'CardNo', ?)", _
                                         ObjectForm.comm_lw_depID, ObjectForm.comm_lw_YearID)
        End If
        ' The new number is only read here; wp_Add stores it in the counter after the unit's row
        ' is inserted.
        wl_CardNo = OAccessTrans.GetSingleValue("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 7") + 1
    End Sub

End Class
End Namespace
