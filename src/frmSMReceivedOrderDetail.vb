Namespace Organizer
''' <summary>
''' Receives one unit of a Stock Maintenance order line into stock under its serial number. The
''' caller sets OrderID (the order line's ordID) and ProductID, and may set SerialNo,
''' DeliveryDate, InvoiceNo, InvoiceDate and Remarks to start from; after a save the delivery
''' and invoice details are handed back to the receiving form for the next unit.
''' </summary>
Public Class frmSMReceivedOrderDetail
    Implements ITransaction

    ''' <summary>
    ''' The ordID of the order line being received. Both the new SerialNo row and the delivered
    ''' count use it.
    ''' </summary>
    Dim wl_OrdID As Long
    Dim wl_ProID As Long
    ''' <summary>
    ''' Starting values set by the caller before the form is shown; wp_Retrieve copies them into the
    ''' boxes.
    ''' </summary>
    Dim ws_SerialNo, ws_DeliveryDate, ws_InvoiceNo, ws_InvoiceDate, ws_Remarks As String
    ''' <summary>
    ''' One transaction object for the form, begun and ended inside wp_Add.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction

    Public Property OrderID() As Long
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

    Public Property SerialNo() As String
        Get
            Return ws_SerialNo
        End Get
        Set(ByVal value As String)
            ws_SerialNo = value
        End Set
    End Property

    Public Property DeliveryDate() As String
        Get
            Return ws_DeliveryDate
        End Get
        Set(ByVal value As String)
            ws_DeliveryDate = value
        End Set
    End Property

    Public Property InvoiceNo() As String
        Get
            Return ws_InvoiceNo
        End Get
        Set(ByVal value As String)
            ws_InvoiceNo = value
        End Set
    End Property

    Public Property InvoiceDate() As String
        Get
            Return ws_InvoiceDate
        End Get
        Set(ByVal value As String)
            ws_InvoiceDate = value
        End Set
    End Property

    Public Property Remarks() As String
        Get
            Return ws_Remarks
        End Get
        Set(ByVal value As String)
            ws_Remarks = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            ' The check uses the trimmed text, so a serial of spaces only counts as empty.
            If Trim(txtSerialNo.Text) = "" Then
                epSMReceivedOrderDetail.SetError(txtSerialNo, "Please enter a Serial No.")
                txtSerialNo.Focus()
                Return False
            End If
            ' A serial must be new to the whole SerialNo table, whatever its product or order, so
            ' a serial already received on another order is refused.
            If clsDataStore.Access.GetSingleValue("SELECT COUNT(srnID) FROM SerialNo WHERE srnSerialNumber = ?", Trim(txtSerialNo.Text)) <> 0 Then
                epSMReceivedOrderDetail.SetError(txtSerialNo, "Duplicate Serial No. found please enter the correct Serial No.")
                txtSerialNo.Focus()
                Return False
            End If
            epSMReceivedOrderDetail.SetError(txtSerialNo, "")
            Return True
        Catch ex As Exception
            ' On an error the function returns its default of False, so nothing is saved.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim ls_SQL As String
        Try
            ' The new unit and the delivered count change together: both statements commit, or on
            ' an error both are rolled back.
            OAccessTrans.BeginTransaction()
            ls_SQL = "INSERT INTO SerialNo(proID,ordID,srnSerialNumber,srnDealerlDeliveryDate,srnParentInvoiceNo,srnParentInvoiceDate,srnRemarks) VALUES(?, ?, ?, ?, ?, ?, ?)"
            ' Only the date part of each picker is stored, so the time of day never reaches the
            ' table.
            OAccessTrans.InsertStatement(ls_SQL, wl_ProID, wl_OrdID, Trim(txtSerialNo.Text), dtpDeliveryDate.Value.Date, _
                                         Trim(txtInvoiceNo.Text), dtpInvoiceDate.Value.Date, Trim(txtRemarks.Text))
            ' Each received serial adds one to the line's delivered count, so a line showing 3
            ' delivered goes to 4.
            OAccessTrans.UpdateStatement("UPDATE OrderDetail SET ordQtyDelivered = ordQtyDelivered + 1 WHERE ordID = ?", wl_OrdID)
            OAccessTrans.CommitTransaction()
            ' When the receiving form is open, it keeps these delivery and invoice details so the
            ' next unit can start from them. The serial is not handed back, because each serial
            ' must differ.
            If Not IsNothing(objfrmSMReceiving) Then
                objfrmSMReceiving.ws_DeliveryDate = dtpDeliveryDate.Value.Date
                objfrmSMReceiving.ws_InvoiceNo = Trim(txtInvoiceNo.Text)
                objfrmSMReceiving.ws_InvoiceDate = dtpInvoiceDate.Value.Date
                objfrmSMReceiving.ws_Remarks = Trim(txtRemarks.Text)
            End If
            ' The form closes only after the commit. On an error it stays open with its values.
            Me.Close()
        Catch ex As Exception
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
        Try
            ' Dates are applied only when they parse; otherwise the pickers keep their initial
            ' value.
            txtSerialNo.Text = ws_SerialNo
            If IsDate(ws_DeliveryDate) Then dtpDeliveryDate.Value = CDate(ws_DeliveryDate)
            txtInvoiceNo.Text = ws_InvoiceNo
            If IsDate(ws_InvoiceDate) Then dtpInvoiceDate.Value = CDate(ws_InvoiceDate)
            txtRemarks.Text = ws_Remarks
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmSMReceivedOrderDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' For license types other than 4 and 0, neither picker can go past the license expiry.
            ' This runs before wp_Retrieve, so a passed-in date later than the expiry makes the
            ' picker throw there, and the boxes after it are left unfilled.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpDeliveryDate.MaxDate = og_License.ExpiryDate
                dtpInvoiceDate.MaxDate = og_License.ExpiryDate
            End If
            wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' wp_Add runs only after the serial passes the checks, and it closes the form on
            ' success.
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

End Class
End Namespace
