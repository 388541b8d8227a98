' Declares a form implementing ITransaction that builds its controls when constructed, releases
' its component container when disposed, and holds per-instance IDs, amounts, three data tables,
' five action flags and a transaction access object.
Option Explicit On

Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmService_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is still disposed even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, and only if it was
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private wl_BhsID As Int64
    Private wl_CusID As Int64
    Private wl_ServiceBillNo As Int64
    Private wd_GrossAmount, wd_TaxAmount, wd_BilledAmount, wd_CusBilledAmount As Double
    Private odt_SBillDetails As DataTable
    Private odt_STax As DataTable
    Private odt_TermsAndConditions As DataTable

    Private wb_Add, wb_Edit, wb_Delete, wb_Print, wb_Cancel As Boolean
    ''' <summary>
    ''' Each form instance creates its own object here, before InitializeComponent runs.
    ''' </summary>
    Private OAccessTrans As New clsDataStore.Access.Transaction

End Class
End Namespace
