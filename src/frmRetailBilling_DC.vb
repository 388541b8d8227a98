' Declares the designer-managed part of a Windows Forms form in the Organizer namespace: its
' control fields, its own data members, its constructor and its disposal. The class is Partial, so
' these declarations merge with any other Partial declarations of the same class at compile time.
' The control fields are declared WithEvents, so handler methods can bind to their events with
' Handles clauses. Every control field starts as Nothing until it is assigned, and the constructor
' calls InitializeComponent before any other setup.
Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRetailBilling_DC
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures MyBase.Dispose still runs if disposing the component container
        ' throws, so the base form releases its own resources either way.
        Try
            ' The container is disposed only on the explicit Dispose path (disposing True), not on
            ' the finalizer path, and the Nothing check covers a container that was never created.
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
    ''' WithEvents lets methods attach to these controls through Handles clauses, and assigning a
    ''' different control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents uegbRBDCSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpLBDCSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents dtpSDCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSDCDate As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSDeliveryName As System.Windows.Forms.Label
    Friend WithEvents txtSDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents lblCancelTitle As System.Windows.Forms.Label
    Friend WithEvents dtpRBDCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents epRBDC As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnCancelRBDC As System.Windows.Forms.Button
    Friend WithEvents lblDCDate As System.Windows.Forms.Label
    Friend WithEvents lblDocThrough As System.Windows.Forms.Label
    Friend WithEvents lblThrough As System.Windows.Forms.Label
    Friend WithEvents lblDispatch As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtDocThrough As System.Windows.Forms.TextBox
    Friend WithEvents txtThrough As System.Windows.Forms.TextBox
    Friend WithEvents txtDispathTo As System.Windows.Forms.TextBox
    Friend WithEvents lblDCSeries As System.Windows.Forms.Label
    Friend WithEvents txtDCSeries As System.Windows.Forms.TextBox
    Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
    Friend WithEvents lblDeliveryName As System.Windows.Forms.Label
    Friend WithEvents lblPONumber As System.Windows.Forms.Label
    Friend WithEvents lblDCNo As System.Windows.Forms.Label
    Friend WithEvents txtDeliveryAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents cboPONumber As System.Windows.Forms.ComboBox
    Friend WithEvents txtRBDCNo As System.Windows.Forms.TextBox
    Friend WithEvents lblDCDetails As System.Windows.Forms.Label
    Friend WithEvents grdRBDCdetails As System.Windows.Forms.DataGridView
    Friend WithEvents grdRBDCHeader As System.Windows.Forms.DataGridView
    Friend WithEvents tsRBDC As System.Windows.Forms.ToolStrip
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
    Friend WithEvents tsbrbcanceldc As System.Windows.Forms.ToolStripButton
    Friend WithEvents ttrbdc As System.Windows.Forms.ToolTip

#Region "Members"
    ''' <summary>
    ''' Only odt_DCDetailRowwise below is created with the form; odt_DCDetail and odt_ProSerialNo
    ''' stay Nothing until assigned, so code must assign them before reading their rows.
    ''' </summary>
    Dim odt_DCDetail, odt_ProSerialNo As DataTable
    Dim odt_DCDetailRowwise As New DataTable
    ''' <summary>
    ''' All five values are Long and hold zero until set.
    ''' </summary>
    Dim wl_PohID, wl_DchID, wl_ProID, wl_DCNumber, wl_CardNo As Long
    ''' <summary>
    ''' wl_CusID is Public, unlike the other members here, so code outside the form can read or set
    ''' it directly.
    ''' </summary>
    Public wl_CusID As Long
    ''' <summary>
    ''' All five flags are False until set.
    ''' </summary>
    Dim wb_Add, wb_Edit, wb_Delete, wb_Print, wb_Cancel As Boolean
    ''' <summary>
    ''' Created with the form, so each form instance holds its own Transaction object instead of
    ''' sharing one.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction
#End Region

    ''' <summary>
    ''' InitializeComponent must come first in the constructor, so any setup added after it can rely
    ''' on the control fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
