' Partial Windows Form class implementing ITransaction, with search inputs for cheque number,
' customer order number, delivery name, billing name, amount and a customer combo box, plus Search
' and Show All buttons. Fields hold a details DataTable, numeric IDs, action flags and a
' data-store transaction object.
Imports System.Data.SqlClient
Imports System.Object
Imports Infragistics.Win.UltraWinGrid
Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLocalBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Declared without New, so it is Nothing until assigned; reading it before then raises a
    ''' NullReferenceException.
    ''' </summary>
    Dim odt_PODetails As DataTable

#Region "Variables"

    ''' <summary>
    ''' These Long fields start at 0 and the Boolean flags below start at False on each new form.
    ''' </summary>
    Dim wl_CusID As Long
    Dim wl_OrderNo As Long
    Dim wl_PohID As Long
    Dim wb_Add As Boolean
    Dim wb_Edit As Boolean
    Dim wb_Delete As Boolean
    Dim wb_Print As Boolean
    Dim wb_Cancel As Boolean

    ''' <summary>
    ''' Each form instance creates its own transaction object when the form is constructed.
    ''' </summary>
    Dim OAccessTrans As New clsDataStore.Access.Transaction

#End Region

    ''' <summary>
    ''' The WithEvents controls stay Nothing until InitializeComponent runs, so it must come first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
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
    ''' WithEvents lets Handles clauses bind to this control's events, and assigning a new control
    ''' moves those handlers to it.
    ''' </summary>
    Friend WithEvents cboCusSearch As System.Windows.Forms.ComboBox
    Friend WithEvents txtSChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSCONo As System.Windows.Forms.TextBox
    Friend WithEvents txtSDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents lblSChequeNo As System.Windows.Forms.Label
    Friend WithEvents lblSCustomerOdrNo As System.Windows.Forms.Label
    Friend WithEvents lblSDeliveryName As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSBillingName As System.Windows.Forms.Label
    Friend WithEvents txtSBillingName As System.Windows.Forms.TextBox
    Friend WithEvents txtSAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblSAmount As System.Windows.Forms.Label
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents tsbcancelpo As System.Windows.Forms.ToolStripButton

End Class
End Namespace
