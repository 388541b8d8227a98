Namespace Organizer
''' <summary>
''' Changes the serial number, delivery date, parent invoice and remarks of one unit in stock.
''' Check Stock sets SrnID and the current values, read from its grid (a value may be DBNull).
''' </summary>
Public Class frmSerialNoDetail
    Implements ITransaction

    ''' <summary>
    ''' The srnID of the unit being changed. It is the key of the update and is left out of the
    ''' duplicate check.
    ''' </summary>
    Dim wl_SrnID As Long
    ''' <summary>
    ''' Kept as Object because a grid cell may be DBNull; wp_Retrieve turns these into text or skips
    ''' them.
    ''' </summary>
    Dim wo_SerialNo, wo_DeliveryDate, wo_ParentInvoiceDate, wo_InvoiceNo, wo_Remarks As Object

    Public Property SrnID() As Long
        Get
            Return wl_SrnID
        End Get
        Set(ByVal value As Long)
            wl_SrnID = value
        End Set
    End Property

    Public Property SerialNo() As Object
        Get
            Return wo_SerialNo
        End Get
        Set(ByVal value As Object)
            wo_SerialNo = value
        End Set
    End Property

    Public Property DeliveryDate() As Object
        Get
            Return wo_DeliveryDate
        End Get
        Set(ByVal value As Object)
            wo_DeliveryDate = value
        End Set
    End Property

    Public Property ParentInvoiceDate() As Object
        Get
            Return wo_ParentInvoiceDate
        End Get
        Set(ByVal value As Object)
            wo_ParentInvoiceDate = value
        End Set
    End Property

    Public Property InvoiceNo() As Object
        Get
            Return wo_InvoiceNo
        End Get
        Set(ByVal value As Object)
            wo_InvoiceNo = value
        End Set
    End Property

    Public Property Remarks() As Object
        Get
            Return wo_Remarks
        End Get
        Set(ByVal value As Object)
            wo_Remarks = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            If Trim(txtSerialNo.Text) = "" Then
                epSerialNoDetail.SetError(txtSerialNo, "Please enter a Serial No.")
                txtSerialNo.Focus()
                Return False
            End If
            ' The unit's own row is left out, so keeping its serial passes. If unit 7 keeps its
            ' own serial, the count is 0; a serial already held by unit 9 counts 1 and is refused.
            If clsDataStore.Access.GetSingleValue("SELECT COUNT(srnID) FROM SerialNo WHERE srnSerialNumber = ? AND srnID <> ?", Trim(txtSerialNo.Text), wl_SrnID) <> 0 Then
                epSerialNoDetail.SetError(txtSerialNo, "Duplicate Serial No. found please enter the correct Serial No.")
                txtSerialNo.Focus()
                Return False
            End If
            epSerialNoDetail.SetError(txtSerialNo, "")
            Return True
        Catch ex As Exception
            ' On an error the function returns its default of False, so nothing is updated.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_SQL As String
        Try
            ' One statement rewrites all five values of the unit from the boxes, unchanged ones
            ' included.
            ls_SQL = "UPDATE SerialNo SET srnSerialNumber = ?, srnDealerlDeliveryDate = ?, srnParentInvoiceNo = ?," & _
                     " srnParentInvoiceDate = ?, srnRemarks = ? WHERE srnID = ?"
            ' The dates lose their time part and the text values are trimmed before they are
            ' written.
            clsDataStore.Access.UpdateStatement(ls_SQL, Trim(txtSerialNo.Text), dtpDeliveryDate.Value.Date, Trim(txtInvoiceNo.Text), _
                                                dtpInvoiceDate.Value.Date, Trim(txtRemarks.Text), wl_SrnID)
            ' The form closes only after the update succeeds. On an error it stays open with its
            ' values.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            ' Convert.ToString gives an empty string for DBNull and Nothing, so blank cells come
            ' in as empty boxes.
            txtSerialNo.Text = Convert.ToString(wo_SerialNo)
            ' A DBNull or non-date value fails IsDate, and the picker keeps its initial date.
            If IsDate(wo_DeliveryDate) Then dtpDeliveryDate.Value = CDate(wo_DeliveryDate)
            If IsDate(wo_ParentInvoiceDate) Then dtpInvoiceDate.Value = CDate(wo_ParentInvoiceDate)
            txtInvoiceNo.Text = Convert.ToString(wo_InvoiceNo)
            txtRemarks.Text = Convert.ToString(wo_Remarks)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub frmSerialNoDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' For license types other than 4 and 0, the pickers stop at the license expiry.
            ' Because this is set before wp_Retrieve, a stored date past the expiry throws there
            ' and leaves the later boxes unfilled.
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
            ' Only a serial that passes both checks reaches the update.
            If wf_Isvalid() Then wp_Edit()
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
