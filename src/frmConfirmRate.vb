' Shows a dialog for confirming the rate on one bill detail row, and returns the result by
' changing the caller's DataTables. Before showing it, the caller sets StaticID, BillDetails, Tax
' and Amount. Load puts Amount in the text box, and the reverse-calculation button can replace
' that text. Save validates the text, writes the rounded rate into the row whose key equals
' StaticID, and flags each Tax row as deleted before closing.
Namespace Organizer
Public Class frmConfirmRate
    Implements ITransaction

#Region "Functions"
    ''' <summary>
    ''' Amount is the starting value shown on load. Saving does not update it.
    ''' </summary>
    Private wd_Amount As Double
    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal value As Long)
            wl_StaticID = value
        End Set
    End Property
    ''' <summary>
    ''' StaticID is passed to Rows.Find, so BillDetails needs a primary key defined for the lookup
    ''' to work.
    ''' </summary>
    Private wl_StaticID As Long

    Private odt_BDet As DataTable
    Public Property BillDetails() As DataTable
        Get
            Return odt_BDet
        End Get
        Set(ByVal value As DataTable)
            odt_BDet = value
        End Set
    End Property

    Private odt_Tax As DataTable
    Public Property Tax() As DataTable
        Get
            Return odt_Tax
        End Get
        Set(ByVal value As DataTable)
            odt_Tax = value
        End Set
    End Property
    
    
    Public Property Amount() As Double
        Get
            Return wd_Amount
        End Get
        Set(ByVal value As Double)
            wd_Amount = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        Try
            wf_Isvalid = True
            ' The text is trimmed before the numeric test. For example, "12.5" passes and clears
            ' the error icon. "abc" sets the error message and moves focus back to the field.
            If Not IsNumeric(Trim(txtConfirmRate.Text)) Then
                wf_Isvalid = False
                Me.epConfirmRate.SetError(Me.txtConfirmRate, "Please enter the Rate in Numeric")
                txtConfirmRate.Focus()
            Else
                Me.epConfirmRate.SetError(Me.txtConfirmRate, "")
            End If
            If wf_Isvalid = False Then
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function


    Private Sub wp_Add() Implements ITransaction.wp_Add
        ''set the confirmed rate on the existing row
        Dim lR_Det As DataRow
        Dim ld_Rate As Double
        Dim ll_RowIndex As Long
        ' The lookup runs before the Try. If no row matches, lR_Det is Nothing, IndexOf gives -1,
        ' and the indexer throws inside the Try.
        lR_Det = odt_BDet.Rows.Find(wl_StaticID)

        Try
            ' The rate is rounded to two decimals, so "10.456" becomes 10.46.
            ld_Rate = Math.Round(CDbl(txtConfirmRate.Text), 2)
            ll_RowIndex = odt_BDet.Rows.IndexOf(lR_Det)
            
            odt_BDet.Rows(ll_RowIndex)("bidRate") = ld_Rate
            ' Amount is set equal to the rate, and quantity is forced to 1, so the row's total
            ' matches the confirmed rate.
            odt_BDet.Rows(ll_RowIndex)("bidAmount") = ld_Rate
            odt_BDet.Rows(ll_RowIndex)("YN") = "Y"
            odt_BDet.Rows(ll_RowIndex)("bidQty") = 1
        Catch ex As Exception
            ' Rethrowing sends the error to tsbSave_Click, which shows it. Me.Close is then
            ' skipped, so the dialog stays open.
            Throw
        Finally
            lR_Det = Nothing
            ll_RowIndex = Nothing
            ld_Rate = Nothing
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
#End Region

    Private Sub frmConfirmRate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The Double is converted to text using the current culture's number format.
            txtConfirmRate.Text = wd_Amount
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Dim lR_Tax As DataRow
        Try
            ' The steps run in order: validate, write the rate, then flag the tax rows. If wp_Add
            ' throws, no tax row is touched.
            If wf_Isvalid() Then
                ''set the new rate
                wp_Add()

                ''delete old tax entries
                For Each lR_Tax In odt_Tax.Rows
                    ' Every row in Tax is flagged with IsDeleted, whatever detail row was
                    ' confirmed. Rows are flagged, not removed, so the caller has to act on the
                    ' flag.
                    lR_Tax("IsDeleted") = True
                Next
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lR_Tax = Nothing
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnRC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRC.Click
        Dim lF_ReverseCalc As New frmReverseCalculation
        Try
            ' The reverse-calculation dialog opens only for numeric text and is seeded with the
            ' value rounded to two decimals. Afterwards the text box takes RCAmount however the
            ' dialog was closed, and the Finally disposes the dialog.
            If IsNumeric(Trim(txtConfirmRate.Text)) Then
                lF_ReverseCalc.txtAmount.Text = Math.Round(CDbl(txtConfirmRate.Text), 2)
                lF_ReverseCalc.ShowDialog()
                Me.txtConfirmRate.Text = lF_ReverseCalc.RCAmount
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lF_ReverseCalc.Dispose()
            lF_ReverseCalc = Nothing
        End Try
    End Sub
End Class
End Namespace
