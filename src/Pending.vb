Namespace Organizer
' Bare declarations of the classes that are not written yet (see DESIGN.md); each area deletes
' its entries when it writes the real class.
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
Public Class frmDepartmentSettings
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
Public Class frmProfile
    Inherits System.Windows.Forms.Form
End Class
Public Class frmRegister
    Inherits System.Windows.Forms.Form
End Class
Public Class frmWizard
    Inherits System.Windows.Forms.Form
End Class
Public Class clsBakup
    Public Backup_Path As String
End Class
Partial Class frmNonStock_PO
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
    End Sub
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub
End Class
Partial Class frmAdmin
    Private Sub wp_Verify()
    End Sub
    Private Sub wp_VerifyLaptop()
    End Sub
    Private Sub wp_Verify_Laptop_FromButton()
    End Sub
    Private Sub wp_VerityFromButton()
    End Sub
End Class
Partial Class frmNonStock_PO
    Private Sub wp_FillGridNSPODetails()
    End Sub
End Class
Partial Class frmBackupControlPanel
    Private Sub wp_CreateDirectory(ByVal Path As String)
    End Sub
    Private Sub wp_DeleteDirectory(ByVal Path As String)
    End Sub
End Class
Public Class clsCopyDirectory
    Public Shared Sub copyDirectory(ByVal Source As String, ByVal Destination As String)
    End Sub
End Class
End Namespace
