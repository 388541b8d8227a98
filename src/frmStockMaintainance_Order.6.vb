' Adapts the stock order form to the licence, the edition and the user, and opens files through
' the shell. When the edition value is 3, one routine hides controls and repositions the rest.
' When the licence type is 0, another shows a count of billed orders. A third enables two add
' buttons from the profile's view rights. Each routine shows its own exceptions in a message box,
' so a failure leaves the form open.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Namespace Organizer
Partial Public Class frmStockMaintainance_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case 3
                    Me.lblComOrderNo.Visible = False
                    Me.txtCompanyOrderNo.Visible = False
                    Me.grpPaymentDetails.Visible = False
                    Me.btnCopy.Visible = False
                    Me.lblSCON.Visible = False
                    Me.txtSCON.Visible = False
                    Me.lblSChequeNo.Visible = False
                    Me.txtSChequeNo.Visible = False
                    ' The order number, payment, copy and cheque controls are hidden, so the
                    ' amount field and search buttons move up into the freed space and the search
                    ' group shrinks to match.
                    Me.lblSAmount.Location = New System.Drawing.Point(2, 53)
                    Me.txtSAmount.Location = New System.Drawing.Point(106, 50)
                    Me.btnSearch.Location = New System.Drawing.Point(106, 92)
                    Me.btnShowAll.Location = New System.Drawing.Point(196, 92)
                    Me.uegbDBOSearch.ExpandedSize = New System.Drawing.Size(298, 162)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_TrialCount()
        Dim lngCount As Long
        Dim stSQLstring As String

        Try
            If lg_LicenseType = 0 Then
                lblTrialCount.Visible = True
                ' Only orders whose billing type id is 2 count toward the total, which is shown
                ' against the fixed figure of 10.
                stSQLstring = "SELECT COUNT(1) FROM OrderHeader WHERE orhBillingType_lstID = 2"
                lngCount = CLng(clsDataStore.Access.GetSingleValue(stSQLstring))
                lblTrialCount.Text = "Trial Version Total : " & lngCount & "/10"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            stSQLstring = Nothing
            lngCount = Nothing
        End Try
    End Sub

    Private Sub wp_CheckRightsView()
        Dim blnView As Boolean
        Dim stRightsQuery As String

        Try
            'Check profile rights for Payments
            stRightsQuery = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 3 & " AND proID = " & log_ProfileID
            ' If the lookup or the CBool conversion throws, the catch runs, the remaining check is
            ' skipped and both buttons keep their previous Enabled state.
            blnView = CBool(clsDataStore.Access.GetSingleValue(stRightsQuery))
            Select Case blnView
                Case True
                    btnAddPayMode.Enabled = True
                Case Else
                    btnAddPayMode.Enabled = False
            End Select

            'Check profile rights for Customer
            stRightsQuery = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 2 & " AND proID = " & log_ProfileID
            blnView = CBool(clsDataStore.Access.GetSingleValue(stRightsQuery))
            Select Case blnView
                Case True
                    btnAddPC.Enabled = True
                Case Else
                    btnAddPC.Enabled = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            stRightsQuery = Nothing
            blnView = False
        End Try
    End Sub

    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Dim MyProcess As Process
        Dim MyProcessStartInfo As ProcessStartInfo
        Try

            MyProcess = New Process
            MyProcessStartInfo = New ProcessStartInfo
            MyProcessStartInfo.FileName = ProcessName
            ' Shell execution lets ProcessName be a document as well as an executable, opened by
            ' its associated application.
            MyProcessStartInfo.UseShellExecute = True
            MyProcessStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            MyProcess.StartInfo = MyProcessStartInfo
            MyProcess.Start()
            ' Disposing frees only this Process object; the started program keeps running.
            MyProcess.Dispose()
            MyProcessStartInfo = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
