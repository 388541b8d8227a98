Namespace Organizer
' Bare declarations of the classes that are not written yet (see DESIGN.md); each area deletes
' its entries when it writes the real class.
Public Class frmAMCLetter_Report
    Inherits System.Windows.Forms.Form
End Class
Public Class frmCancelLBBill
    Inherits System.Windows.Forms.Form
    Public BillHeaderID As Object
    Public CustomerID As Object
    Public DCHeaderID As Object
    Public dtpCancelDate As System.Windows.Forms.DateTimePicker
    Public txtCancelRemarks As System.Windows.Forms.TextBox
End Class
Public Class frmCancelLBDC
    Inherits System.Windows.Forms.Form
    Public DCHeaderID As Object
    Public dtpCancelDate As System.Windows.Forms.DateTimePicker
    Public odt_DeliveryChallnDetails As Object
    Public txtCancelRemarks As System.Windows.Forms.TextBox
End Class
Public Class frmCancelLBPO
    Inherits System.Windows.Forms.Form
    Public POHeaderID As Object
    Public StaticID As Object
    Public dtpCancelDate As System.Windows.Forms.DateTimePicker
    Public odt_PODet As Object
    Public txtCancelRemarks As System.Windows.Forms.TextBox
End Class
Public Class frmCancelNSBill
    Inherits System.Windows.Forms.Form
    Public BillHeaderID As Object
    Public CustomerID As Object
    Public DCHeaderID As Object
    Public dtpCancelDate As System.Windows.Forms.DateTimePicker
    Public txtCancelRemarks As System.Windows.Forms.TextBox
End Class
Public Class frmCancelNSDC
    Inherits System.Windows.Forms.Form
    Public NDCDetails As Object
    Public NDCHeaderID As Object
    Public NPOID As Object
    Public dtpCancelDate As System.Windows.Forms.DateTimePicker
    Public txtCancelRemarks As System.Windows.Forms.TextBox
End Class
Public Class frmCancelRBBill
    Inherits System.Windows.Forms.Form
    Public BillHeaderID As Object
    Public CustomerID As Object
    Public DCHeaderID As Object
    Public dtpCancelDate As System.Windows.Forms.DateTimePicker
    Public txtCancelRemarks As System.Windows.Forms.TextBox
End Class
Public Class frmCancelRBDC
    Inherits System.Windows.Forms.Form
    Public DCHeaderID As Object
    Public dtpCancelDate As System.Windows.Forms.DateTimePicker
    Public odt_DeliveryChallnDetails As Object
    Public txtCancelRemarks As System.Windows.Forms.TextBox
End Class
Public Class frmCustomer
    Inherits System.Windows.Forms.Form
End Class
Public Class frmLBBillProductNonStock
    Inherits System.Windows.Forms.Form
    Public NonStockProduct As Object
    Public TaxDetail As Object
End Class
Public Class frmLBTaxDetails
    Inherits System.Windows.Forms.Form
    Public BillDetail As Object
    Public Others As Object
    Public TaxDetails As Object
End Class
Public Class frmNewAMC
    Inherits System.Windows.Forms.Form
End Class
Public Class frmNonStockProduct
    Inherits System.Windows.Forms.Form
End Class
Public Class frmNSBillRC
    Inherits System.Windows.Forms.Form
    Public RCAmount As Object
    Public txtAmount As System.Windows.Forms.TextBox
End Class
Public Class frmNSPOProductNonStock
    Inherits System.Windows.Forms.Form
End Class
Public Class frmNSQtyDelivered
    Inherits System.Windows.Forms.Form
    Public ProName As Object
    Public Quantity As Object
End Class
Public Class frmNSTaxDetails
    Inherits System.Windows.Forms.Form
    Public BillDetail As Object
    Public TaxDetails As Object
End Class
Public Class frmNSTermsandConditions
    Inherits System.Windows.Forms.Form
    Public TermsAndConditions As Object
End Class
Public Class frmParameter
    Inherits System.Windows.Forms.Form
    Public cboType As System.Windows.Forms.ComboBox
End Class
Public Class frmParentPayment
    Inherits System.Windows.Forms.Form
End Class
Public Class frmPaymentDetails
    Inherits System.Windows.Forms.Form
    Public BalanceAmount As Object
    Public BillID As Object
    Public BillType As Object
    Public CustomerID As Object
    Public PayID As Object
End Class
Public Class frmPCompany
    Inherits System.Windows.Forms.Form
End Class
Public Class frmProduct
    Inherits System.Windows.Forms.Form
End Class
Public Class frmPurchaseOrderDetail
    Inherits System.Windows.Forms.Form
    Public StaticID As Object
    Public odt_PODet As Object
End Class
Public Class frmRB_InstallationReport
    Inherits System.Windows.Forms.Form
    Public wl_SrnID_RB_Installation As Object
End Class
Public Class frmRBNonStockRC
    Inherits System.Windows.Forms.Form
    Public RCAmount As Object
    Public txtAmount As System.Windows.Forms.TextBox
End Class
Public Class frmRBTaxDetails
    Inherits System.Windows.Forms.Form
    Public BillDetail As Object
    Public Others As Object
    Public TaxDetails As Object
End Class
Public Class frmRegion
    Inherits System.Windows.Forms.Form
End Class
Public Class frmRenewAMC
    Inherits System.Windows.Forms.Form
End Class
Public Class frmReverseCalculation
    Inherits System.Windows.Forms.Form
    Public RCAmount As Object
    Public txtAmount As System.Windows.Forms.TextBox
End Class
Public Class frmTax
    Inherits System.Windows.Forms.Form
End Class
Partial Class frmReports
    Private Sub wp_Add() Implements ITransaction.wp_Add
    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function
End Class
Partial Class frmLocalBilling_PO
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub
End Class
Partial Class frmNonStock_PO
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub
End Class
Partial Class frmNonStock_PO
    Private Sub wp_FillGridNSPODetails()
    End Sub
End Class
Partial Class frmReports
    Private Sub wp_FillTRBasic()
    End Sub
    Private Sub wp_FillTRProfessional()
    End Sub
    Private Sub wp_FillTreeReports()
    End Sub
    Private wo_Reports As ClsConditionBuilder
    Private ws_Selection As String
    Private ws_Query1 As String
    Private ws_Query2 As String
    Private ws_Query3 As String
    Private ws_Query4 As String
    Private ws_LBSelection As String
    Private ws_RBSelection As String
    Private ws_NSSelection As String
    Private ws_ServiceSelection As String
    Private ws_StockSelection As String
    Private ws_DBSelection As String
End Class
Partial Class frmLocalBilling_PO
    Private Sub FillDocumentList()
    End Sub
    Private cboDocType As System.Windows.Forms.ComboBox
End Class
Public Module RupeesToWords
    Public Function RupeesToWord(ByVal Amount As Object) As String
        Return ""
    End Function
End Module
End Namespace
