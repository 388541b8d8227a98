' Defines a partial Windows Forms class that implements ITransaction and holds the state for
' billing delivery challans. Its constructor builds the controls, and its Dispose override frees
' designer components before base cleanup. The fields keep several Long identifiers, four
' DataTables, Double amount totals, five Boolean flags and a transaction access object.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports System.Data.SqlClient
Imports System.ComponentModel

Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLocalBilling_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' This form facilitates Billing of Delivery Challans (i.e, Complete Customer Turnover)
    ''' </summary>

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True, and components is
            ' checked because it stays Nothing until something assigns it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Local Variables"

    Private wl_DchID, wl_BihID, wl_BillNumber As Long
    ''' <summary>
    ''' Unlike the other identifiers this one is Public, so code outside the class can read or set
    ''' it.
    ''' </summary>
    Public wl_CusID As Long
    ''' <summary>
    ''' These tables are created along with the form, so they are never Nothing before first use.
    ''' </summary>
    Private odt_BillDetails As New DataTable
    Private odt_Others As New DataTable
    Private odt_Tax As New DataTable
    Private odt_TermsConditions As New DataTable
    Dim wd_CusBilledAmount, wd_GrossAmount, wd_TaxAmount As Double
    Private wb_Add, wb_Edit, wb_Delete, wb_Print, wb_Cancel As Boolean
    Private wd_BilledAmount As Double
    Private OAccessTrans As New clsDataStore.Access.Transaction
#End Region

End Class
End Namespace
