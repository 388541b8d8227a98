' Declares a complaint-handling Windows form that implements ITransaction and holds search
' controls, record-status labels and per-record state fields. Its constructor builds the designer
' layout, and Dispose releases designer components before handing off to the base form. A
' clsDataStore.Access.Transaction instance is created with each form and is shared by the whole
' class.
Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmComplaint
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls are declared WithEvents so that Handles clauses in the class can bind their events.
    ''' </summary>
    Friend WithEvents btnRefCus As System.Windows.Forms.Button
    Friend WithEvents btnAddCus As System.Windows.Forms.Button
    Friend WithEvents uegbComplaintSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpComplaintSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnRefreshCompType As System.Windows.Forms.Button
    Friend WithEvents btnAddCompType As System.Windows.Forms.Button
    Friend WithEvents lblSPersonCalled As System.Windows.Forms.Label
    Friend WithEvents txtSearchPersonCalled As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchAddress As System.Windows.Forms.Label
    Friend WithEvents txtSearchAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblNameSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents lblSTelephone As System.Windows.Forms.Label
    Friend WithEvents txtSearchTelephone As System.Windows.Forms.TextBox
    Friend WithEvents btnRecordNo As System.Windows.Forms.Button
    Friend WithEvents lblEnqTotal As System.Windows.Forms.Label
    Friend WithEvents txtCapacity As System.Windows.Forms.TextBox
    Friend WithEvents lblCapacity As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label

    ''' <summary>
    ''' Long fields start at 0 and String fields at Nothing until assigned. wo_CancelledDate is
    ''' typed Object, so it accepts any value, including Nothing or DBNull.
    ''' </summary>
    Private wl_CardNo As Long
    Private wl_SrnID As Long
    Private wl_CusID As Long
    Private wl_CompID As Long
    Private wl_ComplaintNo As Long
    Private wo_CancelledDate As Object
    Private ws_CancelledReason As String
    Private ws_ExpiryDate As String
    Private ws_RecordNumber As String

    ''' <summary>
    ''' These flags start as False until code in the class sets them.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean

    ''' <summary>
    ''' The field initializer runs before the constructor body, so one instance exists per form.
    ''' </summary>
    Private OAccessTrans As New clsDataStore.Access.Transaction()

    ''' <summary>
    ''' The controls declared above stay Nothing until InitializeComponent creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if components.Dispose throws.
        Try
            ' When disposing is False, the call comes from finalization, so the managed container
            ' is left alone. components is Nothing if the designer added nothing to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
