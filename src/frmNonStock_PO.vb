' Windows Forms form that also implements ITransaction, with designer-managed disposal and the
' control and state fields the rest of the class works with. The constructor runs
' InitializeComponent, and Dispose releases the components container before handing off to the
' base form.
Option Strict On
Namespace Organizer
''' <summary>
''' Purpose: For adding Non Stock PO Header and Non Stock PO Details
''' </summary>
''' <remarks></remarks>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNonStock_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Any setup added here should follow InitializeComponent, because the WithEvents control
    ''' fields remain Nothing until they are assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose call, not during finalization,
            ' and it is skipped when no container was ever assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally means the base form is still disposed even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblNSPOrderDetails As System.Windows.Forms.Label
    Friend WithEvents grdNSPPODetails As System.Windows.Forms.DataGridView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents tsbnoncancelpo As System.Windows.Forms.ToolStripButton

    'declaration
    Dim odt_NSPODetails As DataTable
    ''' <summary>
    ''' These Long fields start at 0 until they are assigned elsewhere in the class.
    ''' </summary>
    Dim wl_CusID As Long
    Dim wl_NPohID As Long
    Dim wl_NSOrderNumber As Long
    ''' <summary>
    ''' These permission-style flags start as False.
    ''' </summary>
    Dim wb_Add As Boolean
    Dim wb_Edit As Boolean
    Dim wb_Delete As Boolean
    Dim wb_Print As Boolean
    Dim wb_Cancel As Boolean
    ''' <summary>
    ''' This field initializer runs before the constructor body, so the transaction object exists
    ''' before InitializeComponent is called.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction

End Class '--- class frmNonStock_PO
End Namespace '--- end of namespace
