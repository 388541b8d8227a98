' Declares the designer-managed half of a Windows Forms form that also implements ITransaction. It
' holds the WithEvents control fields, a group of Long, String, DataTable and Boolean working
' fields, and a clsDataStore.Access.Transaction object created along with each form instance. The
' constructor runs InitializeComponent, and the Dispose override releases the component container
' before passing control to the base form.
Imports system.IO
Imports System.data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.Misc
Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCardNo
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the base form's own resources are still released.
        Try
            ' The container is released only on an explicit Dispose call (disposing True), not
            ' when called from finalization. The IsNot Nothing check covers a form where no
            ' designer components were ever added to the container.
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
    ''' WithEvents lets methods with Handles clauses on these fields receive the controls' events.
    ''' If a field is assigned a different control, those handlers move to the new control.
    ''' </summary>
    Friend WithEvents btnCancelCard As System.Windows.Forms.Button
    Friend WithEvents btnDate As System.Windows.Forms.Button
    Friend WithEvents lblCardNtInstalled As System.Windows.Forms.Label
    Friend WithEvents cmsChangeType1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCType1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsChangeType2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCT2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsChangeType3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCT3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnChangeDetails As System.Windows.Forms.Button
    Friend WithEvents uegbCardSearch As UltraExpandableGroupBox
    Friend WithEvents uegbpCardNo As UltraExpandableGroupBoxPanel
    Friend WithEvents lblSBillingName As System.Windows.Forms.Label
    Friend WithEvents lblBrand_Search As System.Windows.Forms.Label
    Friend WithEvents cboBillingName_Search As System.Windows.Forms.ComboBox
    Friend WithEvents txtBrand_Search As System.Windows.Forms.TextBox
    Friend WithEvents txtModel_Search As System.Windows.Forms.TextBox
    Friend WithEvents txtTelephone_Search As System.Windows.Forms.TextBox
    Friend WithEvents txtAdd_Search As System.Windows.Forms.TextBox
    Friend WithEvents lblModel_Search As System.Windows.Forms.Label
    Friend WithEvents lblTele_Search As System.Windows.Forms.Label
    Friend WithEvents lblSAddress As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSInstallationName As System.Windows.Forms.Label
    Friend WithEvents txtInstallationName_Search As System.Windows.Forms.TextBox
    Friend WithEvents txtTon_Search As System.Windows.Forms.TextBox
    Friend WithEvents lblTon_Search As System.Windows.Forms.Label
    Friend WithEvents txtSerialNo_Search As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialNo_Search As System.Windows.Forms.Label
    Friend WithEvents txtInstalledAt_Search As System.Windows.Forms.TextBox
    Friend WithEvents lblInstalledAt_Search As System.Windows.Forms.Label
    Friend WithEvents txtRemarks_Search As System.Windows.Forms.TextBox
    Friend WithEvents lblRemarks_Search As System.Windows.Forms.Label
    Friend WithEvents chkbxCancelCard_Search As System.Windows.Forms.CheckBox
    Friend WithEvents btnCreateNewCard As System.Windows.Forms.Button
    Friend WithEvents dtpInvoiceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents utccardno As UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As UltraTabPageControl
    Friend WithEvents ugbDetails As UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents tsbnewcard As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbcancelcard As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbgenratecardno As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents GenrateNewCardNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Dim at class level makes these fields Private. All five names share the single As Long
    ''' clause, so each starts at 0 until assigned.
    ''' </summary>
    Dim wl_CardNo, wl_SvrID, wl_SvhID, wl_CardTemp, wl_BillingType As Long
    ''' <summary>
    ''' These two are Public, unlike the neighbouring Dim fields, so code outside the form can read
    ''' or set them. Both start at 0.
    ''' </summary>
    Public wl_SrnID, wl_CusID As Long
    ''' <summary>
    ''' These String fields start as Nothing until assigned, so code reading them before assignment
    ''' must allow for that.
    ''' </summary>
    Dim ws_CancelledRemarks, ws_CancelledDate, ws_RecordNo, ws_SerialNo, ws_AMCDate, ws_AMCExpiryDate As String
    ''' <summary>
    ''' With As New on several names, each variable gets its own DataTable instance. The two tables
    ''' are never shared, and both exist as soon as the form is constructed.
    ''' </summary>
    Dim odt_SerReminder, odt_SerHistory As New DataTable
    ''' <summary>
    ''' These Boolean fields start as False until something assigns them.
    ''' </summary>
    Dim wb_Add, wb_Edit, wb_Delete, wb_Print, wb_Cancel As Boolean

    ''' <summary>
    ''' One Transaction object is created per form instance, when the form is constructed, and it
    ''' lives as long as the form.
    ''' </summary>
    Private OAccessTrans As New clsDataStore.Access.Transaction

    ''' <summary>
    ''' InitializeComponent runs first here, so any code added after it in this constructor can use
    ''' the form's controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
