Namespace Organizer
''' <summary>
''' The local billing bill's non-stock product dialog: the retail bill's dialog, writing back to the
''' local billing bill.
''' </summary>
Public Class frmLBBillProductNonStock
    Inherits frmRBBillProductNonStock

    Protected Overrides Sub wp_ClearBillTax()
        objfrmLBBill.txtTaxAmount.Text = 0
    End Sub
End Class
End Namespace
