Namespace Organizer
' Bare declarations of the classes that are not written yet (see DESIGN.md); each area deletes
' its entries when it writes the real class.
Public Class frmDepartmentSettings
    Inherits System.Windows.Forms.Form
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
