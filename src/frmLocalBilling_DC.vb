' Holds the designer-side declarations of a Windows Forms form that implements ITransaction. It
' declares a toolbar, header and detail grids, text, combo and date fields, a collapsible search
' panel and cancel controls. Alongside them it holds state for the form's other code: data tables,
' Long ids, Boolean flags and a transaction object. The constructor must run InitializeComponent
' before any of these WithEvents control fields are touched.
Imports System.Data.SqlClient
Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLocalBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Form dispose run even if disposing the component container
        ' throws.
        Try
            ' Components are released only on explicit disposal, not on the finalizer path. The
            ' Nothing check covers a form whose container was never created.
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
    ''' WithEvents lets Handles clauses bind handlers to these controls, and reassigning a field
    ''' moves those handlers to the new control. Each field stays Nothing until the constructor
    ''' creates the controls.
    ''' </summary>
    Friend WithEvents tsLBDC As System.Windows.Forms.ToolStrip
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
    ''' The ErrorProvider shows an error icon beside a control once an error string is set for it.
    ''' </summary>
    Friend WithEvents epLBDC As System.Windows.Forms.ErrorProvider
    Friend WithEvents grdLBDCHeader As System.Windows.Forms.DataGridView
    Friend WithEvents grdLBDCdetails As System.Windows.Forms.DataGridView
    Friend WithEvents lblDCDetails As System.Windows.Forms.Label
    Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
    Friend WithEvents lblDeliveryName As System.Windows.Forms.Label
    Friend WithEvents lblPONumber As System.Windows.Forms.Label
    Friend WithEvents lblDCNo As System.Windows.Forms.Label
    Friend WithEvents txtDeliveryAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents cboPONumber As System.Windows.Forms.ComboBox
    Friend WithEvents txtLBDCNo As System.Windows.Forms.TextBox
    Friend WithEvents lblDCSeries As System.Windows.Forms.Label
    Friend WithEvents txtDCSeries As System.Windows.Forms.TextBox
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtDocThrough As System.Windows.Forms.TextBox
    Friend WithEvents txtThrough As System.Windows.Forms.TextBox
    Friend WithEvents txtDispathTo As System.Windows.Forms.TextBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblDocThrough As System.Windows.Forms.Label
    Friend WithEvents lblThrough As System.Windows.Forms.Label
    Friend WithEvents lblDispatch As System.Windows.Forms.Label
    Friend WithEvents lblDCDate As System.Windows.Forms.Label
    Friend WithEvents dtpLBDCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents lblCancelTitle As System.Windows.Forms.Label
    Friend WithEvents btnCancelLBDC As System.Windows.Forms.Button
    ''' <summary>
    ''' The expandable group box and its panel hold the search controls declared after them, so
    ''' collapsing the box hides them together.
    ''' </summary>
    Friend WithEvents uegbLBDCSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpLBDCSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents dtpSDCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSDCDate As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSDeliveryName As System.Windows.Forms.Label
    Friend WithEvents txtSDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents tsbcanceldc As System.Windows.Forms.ToolStripButton
    Friend WithEvents ttlbdc As System.Windows.Forms.ToolTip

#Region "Variable Declaration"
    ''' <summary>
    ''' These two tables start as Nothing and must be assigned before use. odt_DCDetailRowwise, by
    ''' contrast, exists as an empty table from construction.
    ''' </summary>
    Private odt_DCDetail, odt_ProSerialNo As DataTable
    Private odt_DCDetailRowwise As New DataTable
    ''' <summary>
    ''' These Long ids default to 0 until assigned. wl_CusID is Public, so code outside the form can
    ''' set it.
    ''' </summary>
    Private wl_PohID, wl_DchID, wl_ProID, wl_DCNumber, wl_CardNo As Long
    Public wl_CusID As Long
    ''' <summary>
    ''' These Boolean flags default to False until the form's code sets them.
    ''' </summary>
    Private wb_Add, wb_Edit, wb_Delete, wb_Print, wb_Cancel As Boolean
    ''' <summary>
    ''' The field initializer runs before the constructor body, so this object already exists before
    ''' InitializeComponent is called.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction
#End Region

    ''' <summary>
    ''' InitializeComponent builds and wires the controls. Anything that touches a control field
    ''' must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
