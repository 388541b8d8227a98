' Declares the designer side of a Windows Forms form built around two DataGridViews, a toolbar and
' a set of text, date and combo inputs. The constructor builds every control through
' InitializeComponent. Dispose releases the component container before handing off to the base
' form. The Friend WithEvents fields let event handlers attach to those controls by name. The
' private fields below hold the current record's Int64 identifiers, Double amounts, three
' DataTables and five permission-style Boolean flags, all shared across the form's methods.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop.Outlook
Imports ZipHelper

Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNonStock_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it creates and wires the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees the base form still releases its own resources even if
        ' disposing the container throws.
        Try
            ' The container is only disposed on an explicit Dispose call. When disposing is False
            ' the call comes from finalization, where managed objects must not be touched. The
            ' container may also be Nothing if no container-owned components were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Shows an error icon and message beside an individual control, so input problems can be
    ''' flagged without a message box.
    ''' </summary>
    Friend WithEvents epNSBill As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' The toolbar alternates buttons with separators, so each separator field sits in the strip's
    ''' item order next to the button it follows.
    ''' </summary>
    Friend WithEvents tsNSBill As System.Windows.Forms.ToolStrip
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
    ''' <summary>
    ''' The expandable group box hides or shows its panel, so the search inputs on that panel can be
    ''' collapsed out of view.
    ''' </summary>
    Friend WithEvents uegbNSBillSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpNSBillSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents dtpSBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSBillDate As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSBillngName As System.Windows.Forms.Label
    Friend WithEvents txtSBillingName As System.Windows.Forms.TextBox
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents lblCancelTitle As System.Windows.Forms.Label
    Friend WithEvents btnCancelNSBill As System.Windows.Forms.Button
    Friend WithEvents lblBillSeries As System.Windows.Forms.Label
    Friend WithEvents txtBillSeries As System.Windows.Forms.TextBox
    Friend WithEvents lblBillDate As System.Windows.Forms.Label
    Friend WithEvents dtpNSBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
    Friend WithEvents lblBillingName As System.Windows.Forms.Label
    Friend WithEvents lblDCNumber As System.Windows.Forms.Label
    Friend WithEvents lblLBBillNo As System.Windows.Forms.Label
    Friend WithEvents txtBillingAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingName As System.Windows.Forms.TextBox
    Friend WithEvents cboDCNumber As System.Windows.Forms.ComboBox
    Friend WithEvents txtNSBillNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The two grids show header rows and detail rows separately, and a header selection can drive
    ''' what the detail grid displays.
    ''' </summary>
    Friend WithEvents grdNSBillHeader As System.Windows.Forms.DataGridView
    Friend WithEvents grdNSBDetails As System.Windows.Forms.DataGridView
    Friend WithEvents lblItemBill As System.Windows.Forms.Label
    Friend WithEvents btnTermsAndCondition As System.Windows.Forms.Button
    Friend WithEvents btnTax As System.Windows.Forms.Button
    Friend WithEvents lblFinalAmount As System.Windows.Forms.Label
    Friend WithEvents lblTaxAmount As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    ''' <summary>
    ''' These three read-only-style totals boxes pair with the Double amount fields declared below.
    ''' </summary>
    Friend WithEvents txtBilledAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents tsbnonbill As System.Windows.Forms.ToolStripButton
    Friend WithEvents ttnonstockbill As System.Windows.Forms.ToolTip

#Region " Designer Declarations "
    ''' <summary>
    ''' The Int64 identifiers default to 0 until assigned, so 0 can serve as the "no record loaded"
    ''' value.
    ''' </summary>
    Private wl_NDchID As Int64
    Private wl_NBihID As Int64
    Private wl_NBillNumber As Int64
    Private wl_CusID As Int64
    ''' <summary>
    ''' The Double amounts start at 0 and are independent of the totals text boxes until code copies
    ''' values between them.
    ''' </summary>
    Private wd_CusBilledAmount As Double
    Private wd_GrossAmount As Double
    Private wd_TaxAmount As Double
    Private wd_BilledAmount As Double
    ''' <summary>
    ''' The DataTables are Nothing until assigned, so any use before loading must check for Nothing.
    ''' </summary>
    Private odt_NBillDetails As DataTable
    Private odt_NTax As DataTable
    Private odt_NTermsConditions As DataTable
    ''' <summary>
    ''' The Boolean flags all start False, so every action they guard is off until set.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean
    Private wb_Print As Boolean
    Private wb_Cancel As Boolean
    ''' <summary>
    ''' The field initializer runs before the constructor body, so this instance exists before
    ''' InitializeComponent is called.
    ''' </summary>
    Private OAccessTrans As New clsDataStore.Access.Transaction
#End Region
#End Region
End Class
End Namespace
