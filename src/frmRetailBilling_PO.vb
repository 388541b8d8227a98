' Part of a partial Windows Forms class that also implements ITransaction. This part declares the
' controls for payment details, a few state fields and a data-access transaction object, along
' with the constructor and the Dispose override. The constructor must run InitializeComponent
' before any control field is used, because those fields stay Nothing until then. Dispose releases
' the component container first and the base form last.
Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRetailBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents btnAddPayMode As System.Windows.Forms.Button
    Friend WithEvents lblBankName As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblChequeNo As System.Windows.Forms.Label
    Friend WithEvents lblPaymentDate As System.Windows.Forms.Label
    Friend WithEvents lblModeOfPayment As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents cboPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents dtpPaymentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents tsbrbcancelpo As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Dim at class level makes this field Private, and it stays Nothing until it is assigned.
    ''' </summary>
    Dim odt_PODetails As DataTable 'Retail Billing Purchase Order Detail DataTable
    Private wl_CusID As Long 'Retail Billing Customer ID
    Private wl_OrderNo As Long 'Retail Billing Order No
    Private wl_PohID As Long 'Retail Billing Purchase Order ID
    ''' <summary>
    ''' These five flags start as False, because Visual Basic Boolean fields default to False.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean
    Private wb_Print As Boolean
    Private wb_Cancel As Boolean
    ''' <summary>
    ''' The field initializer runs before the constructor body, so each form instance gets its own
    ''' Transaction object.
    ''' </summary>
    Private OAccessTrans As clsDataStore.Access.Transaction = New clsDataStore.Access.Transaction

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The Nothing check guards against a NullReferenceException when components was never
            ' created. On finalizer calls disposing is False, and then managed objects must not be
            ' touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This call sits in Finally so the base form still releases its resources even if
            ' disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
