' Holds the state of a retail billing form (record identifiers, amount totals, four data tables,
' permission flags and a transaction object), all created with the form; the constructor builds
' the designer controls and Dispose releases them.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Infragistics.Win


Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRetailBilling_Bill
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Variable Declaration"

    Private wl_DchID As Long
    Private wl_BihID As Long
    ''' <summary>
    ''' Public, so code outside the form can read or set it.
    ''' </summary>
    Public wl_CusID As Long
    Private wl_BillNumber As Long

    Private wd_CusBilledAmount As Double
    Private wd_GrossAmount As Double
    Private wd_TaxAmount As Double
    Private wd_BilledAmount As Double


    ''' <summary>
    ''' Each table starts empty, with no columns, when the form instance is built.
    ''' </summary>
    Dim odt_BillDetails As New DataTable
    Dim odt_Others As New DataTable
    Dim odt_Tax As New DataTable
    Dim odt_TermsConditions As New DataTable

    Dim wb_Add As Boolean
    Dim wb_Edit As Boolean
    Dim wb_Delete As Boolean
    Dim wb_Print As Boolean
    Dim wb_Cancel As Boolean
    Dim OAccessTrans As New clsDataStore.Access.Transaction

#End Region

#Region "Instance Creation of Class"

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
