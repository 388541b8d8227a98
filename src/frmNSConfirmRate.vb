' A dialog for confirming the rate of one bill detail row. The caller sets StaticID, Amount,
' BillDetails and Tax before showing it, and Load copies Amount into the rate box. On save, the
' text is checked as numeric and wp_Add writes the rounded rate into the BillDetails row whose
' primary key equals StaticID. It then recomputes that row's amount and flags every Tax row as
' deleted before closing. The reverse-calculation button can replace the rate with a value from
' another dialog.
Namespace Organizer
Public Class frmNSConfirmRate
    Implements ITransaction
    Private wd_Amount As Double
    Private wl_StaticID As Long
    ''' <summary>
    ''' Both tables belong to the caller, so the edits made here stay visible to it after the form
    ''' closes.
    ''' </summary>
    Private odt_NBDet As DataTable
    Private odt_NTax As DataTable


    Public Property StaticID() As Long
        Get
            StaticID = wl_StaticID
        End Get
        Set(ByVal Value As Long)
            wl_StaticID = Value
        End Set
    End Property

    Public Property Amount() As Double
        Get
            Return wd_Amount
        End Get
        Set(ByVal Value As Double)
            wd_Amount = Value
        End Set
    End Property

    Public Property BillDetails() As DataTable
        Get
            Return odt_NBDet
        End Get
        Set(ByVal Value As DataTable)
            odt_NBDet = Value
        End Set
    End Property

    Public Property Tax() As DataTable
        Get
            Return odt_NTax
        End Get
        Set(ByVal value As DataTable)
            odt_NTax = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            If Not IsNumeric(Trim(txtConfirmRate.Text)) Then
                wf_Isvalid = False
                epNSConfirmRate.SetError(txtConfirmRate, "Please enter the Rate in Numeric")
                txtConfirmRate.Focus()
            Else
                ' Clearing the error when the text is numeric removes a warning left by an earlier
                ' failed save.
                epNSConfirmRate.SetError(txtConfirmRate, "")
            End If
            If wf_Isvalid = False Then Exit Function
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
    End Function
    '=================================================================================================================================
    Private Sub wp_Add() Implements ITransaction.wp_Add
        ' Rows.Find matches on the table's primary key and runs outside the Try, so a table
        ' without one throws straight to tsbSave_Click.
        Dim odr_Edit As DataRow = odt_NBDet.Rows.Find(wl_StaticID)
        Dim dRate As Double
        Dim il_RowIndex As Long
        Try
            dRate = Math.Round(CDbl(txtConfirmRate.Text), 2)

            ' If no row matched, IndexOf gives -1 and the next line throws, which the caller
            ' reports.
            il_RowIndex = odt_NBDet.Rows.IndexOf(odr_Edit)
            odt_NBDet.Rows(il_RowIndex)("nbidRate") = dRate
            ' This reads nbidRate back from the same row just updated, so it uses the new rate;
            ' for example, text 10.456 gives a rate of 10.46, and with quantity 3 the amount is
            ' 31.38.
            odt_NBDet.Rows(il_RowIndex)("nbidAmount") = Math.Round(CDbl(odr_Edit("nbidRate")) * CDbl(odr_Edit("nbidQty")), 2)
            ' Marks the row as changed by this dialog.
            odt_NBDet.Rows(il_RowIndex)("YN") = "Y"

        Catch ex As Exception
            Throw
        Finally
            odr_Edit = Nothing
            il_RowIndex = Nothing
            dRate = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The remaining ITransaction members have no work to do in this dialog and are left empty.
    ''' </summary>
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

    Private Sub frmNSConfirmRate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The Double converts implicitly to text, so the box starts with the current rate.
            txtConfirmRate.Text = wd_Amount
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSave.Click
        Dim odr_Row As DataRow
        Try
            ' When validation fails, the form stays open with the error icon showing, and nothing
            ' is written.
            If wf_Isvalid() Then
                wp_Add()
                ' Every tax row is flagged after the rate changes, leaving the caller to rebuild
                ' the taxes from the new amounts.
                For Each odr_Row In odt_NTax.Rows
                    odr_Row("IsDeleted") = True
                Next
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        Finally
            odr_Row = Nothing
        End Try
    End Sub

    Private Sub tsbClose_Click(sender As Object, e As EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnRC_Click(sender As Object, e As EventArgs) Handles btnRC.Click
        Dim ofrm_RCTax As New frmReverseCalculation
        Try
            If IsNumeric(Trim(txtConfirmRate.Text)) Then
                ' The rate passes rounded to two decimals, and a non-numeric box skips the dialog
                ' entirely.
                ofrm_RCTax.txtAmount.Text = Math.Round(CDbl(txtConfirmRate.Text), 2)
                ofrm_RCTax.ShowDialog()
                txtConfirmRate.Text = ofrm_RCTax.RCAmount
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "ORGANiZER")
        Finally
            ' A form shown with ShowDialog is not disposed on close, so it is disposed here on
            ' every path.
            ofrm_RCTax.Dispose()
            ofrm_RCTax = Nothing
        End Try
    End Sub
End Class
End Namespace
