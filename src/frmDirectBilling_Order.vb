' Declares the designer-managed part of a Windows Forms order form that implements ITransaction.
' It holds an order-detail table, three Long values, five Boolean flags, a data-store transaction
' object and the toolbar, group-box and label controls. The constructor builds the controls
' through InitializeComponent, and Dispose releases the component container before the base form
' cleans up.
Namespace Organizer
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDirectBilling_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variables"
    Private odt_OrderDetails As DataTable
    Private wl_OrhID As Long
    Private wl_OrderNo As Long
    Private wl_CusID As Long

    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean
    Private wb_Print As Boolean
    Private wb_Cancel As Boolean
    ''' <summary>
    ''' The transaction object is created by the field initializer, which runs before the
    ''' constructor body calls InitializeComponent.
    ''' </summary>
    Private oAccessTrans As New clsDataStore.Access.Transaction

    ''' <summary>
    ''' Dispose checks this container for Nothing before disposing it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtSBillingName As System.Windows.Forms.TextBox
    Friend WithEvents tsDBOrder As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSavePrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSavePrint As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssClose As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents tsbcancelorder As System.Windows.Forms.ToolStripButton
#End Region

    ''' <summary>
    ''' InitializeComponent has to run before any code reads the WithEvents controls, because until
    ''' then they are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose call, when disposing is True,
            ' and only if it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form still releases its resources if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
