' Declares the fields and lifetime of an order stock-maintenance window, a Windows Forms form that
' takes part in the ITransaction contract. The constructor builds the designer controls, the
' fields hold the current order's identifiers, amounts and a data table, and Dispose releases the
' designer's component container before the base form.
Imports System.Data.OleDb

Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStockMaintainance_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and reassigning a field moves those
    ''' handlers to the new control.
    ''' </summary>
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents cboSearchPCompany As System.Windows.Forms.ComboBox
    Friend WithEvents lblPC As System.Windows.Forms.Label
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents lblOrderDetails As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents tsbcancelorder As System.Windows.Forms.ToolStripButton

#Region "Variables"
    Private odt_OrderDetails As DataTable
    Private wl_OrhID As Long
    Private wl_OrderNo As Long
    Private wl_CusID As Long
    Private wl_PcoID As Long
    Private wd_FinalAmount As Double
    Private wd_PCAmountBilled As Double

    ''' <summary>
    ''' All five flags start as False until some code sets them.
    ''' </summary>
    Private wb_Add, wb_Edit, wb_Delete, wb_Print, wb_Cancel As Boolean

    ''' <summary>
    ''' Field initializers run before the constructor body, so this object already exists when
    ''' InitializeComponent runs.
    ''' </summary>
    Private oAccessTrans As New clsDataStore.Access.Transaction

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, and components stays
            ' Nothing when the designer added nothing needing a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
