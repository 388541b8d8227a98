' Supporting routines for the direct billing order form. They set which toolbar items and add
' buttons are enabled from the user's profile rights, open the order report dialog, show a trial
' order count, and launch external files through the shell. The toolbar rights checks use whatever
' values wb_Edit, wb_Add and wb_Print hold when they are called. Each routine catches its own
' exceptions and shows the message in a critical message box instead of passing them on.
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Namespace Organizer
Partial Public Class frmDirectBilling_Order
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Sub wp_CheckRightsOnGridClick()
        'Check the rights of the user for Add, Edit, Delete and VoiD
        Try
            ' A profile ID of -1 skips every change, so the toolbar items keep whatever state they
            ' already had.
            If ModLogin.log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    Me.tsDBOrder.Items(2).Enabled = True
                ElseIf wb_Edit = False Then
                    Me.tsDBOrder.Items(2).Enabled = False
                End If

                If wb_Add = True And wb_Print = True Then
                    Me.tsDBOrder.Items(6).Enabled = True
                    Me.tsDBOrder.Items(4).Enabled = True

                Else
                    Me.tsDBOrder.Items(6).Enabled = False
                    Me.tsDBOrder.Items(4).Enabled = False

                End If

                ' This block runs after the Add check and sets items 6 and 4 again, so their final
                ' state follows Edit and Print only. For example, Add true, Edit false and Print
                ' true ends with both disabled.
                If wb_Edit = True And wb_Print = True Then
                    Me.tsDBOrder.Items(6).Enabled = True
                    Me.tsDBOrder.Items(4).Enabled = True
                Else
                    Me.tsDBOrder.Items(6).Enabled = False
                    Me.tsDBOrder.Items(4).Enabled = False
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnNew()
        'Check the rights of the user for Add, Edit, Delete and VoiD
        Try
            If ModLogin.log_ProfileID <> -1 Then
                If wb_Edit = True Then
                    Me.tsDBOrder.Items(2).Enabled = True
                ElseIf wb_Edit = False And wb_Add = True Then
                    Me.tsDBOrder.Items(2).Enabled = True
                End If

                ' Failing Add or Print also turns item 2 off, even if Edit enabled it above. Item
                ' 4 is left as it was.
                If wb_Add = True And wb_Print = True Then
                    Me.tsDBOrder.Items(6).Enabled = True

                Else
                    Me.tsDBOrder.Items(6).Enabled = False
                    Me.tsDBOrder.Items(2).Enabled = False

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_PrintReports()
        Try
            Dim lFrm As New frmReportLB_PO
            lFrm.Refresh()
            ' The report form receives the current order ID and the fixed report name
            ' "DirectOrder" before it is shown.
            lFrm.wl_ID = Me.wl_OrhID
            lFrm.ws_POName = "DirectOrder"
            ' The report is shown modally, so Dispose runs only after the user closes it. Forms
            ' shown with ShowDialog are not disposed on close.
            lFrm.ShowDialog()
            lFrm.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Private Sub wp_TrialCount()
        Dim ls_Sql As String
        Dim ll_Count As Long

        Try

            ' The label is only made visible when lg_LicenseType is 0. Otherwise it keeps its
            ' earlier visibility and text.
            If lg_LicenseType = 0 Then

                Me.lblTrialCount.Visible = True

                'get total created orders 
                ls_Sql = "SELECT COUNT(1) FROM OrderHeader WHERE orhBillingType_lstID = 1"
                ' Counts OrderHeader rows whose billing type ID is 1. For example, a count of 3
                ' gives "Trial Version Total : 3/10".
                ll_Count = clsDataStore.Access.GetSingleValue(ls_Sql)

                Me.lblTrialCount.Text = "Trial Version Total : " & CStr(ll_Count) & "/10"

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            ls_Sql = Nothing
            ll_Count = Nothing

        End Try
    End Sub
    Private Sub wp_CheckRightsView()
        Dim lb_Right As Boolean
        Dim ls_Sql As String
        Try
            ' Reads the view right of the current profile for modules 3, 2 and 5 in turn, and each
            ' result enables or disables one add button.
            ls_Sql = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 3 & " AND proID = " & ModLogin.log_ProfileID
            lb_Right = clsDataStore.Access.GetSingleValue(ls_Sql)
            If lb_Right = True Then
                Me.btnAddPayMode.Enabled = True
            Else
                Me.btnAddPayMode.Enabled = False
            End If

            ls_Sql = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 2 & " AND proID = " & ModLogin.log_ProfileID
            lb_Right = clsDataStore.Access.GetSingleValue(ls_Sql)
            If lb_Right = True Then
                Me.btnAddPC.Enabled = True
            Else
                Me.btnAddPC.Enabled = False
            End If

            ls_Sql = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 5 & " AND proID = " & ModLogin.log_ProfileID
            lb_Right = clsDataStore.Access.GetSingleValue(ls_Sql)
            If lb_Right = True Then
                Me.btnAddCus.Enabled = True
            Else
                Me.btnAddCus.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            lb_Right = False
            ls_Sql = vbNullString

        End Try
    End Sub

    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim proses As New Process
            Dim psi As New ProcessStartInfo

            psi.FileName = ProcessName
            ' Shell execute lets ProcessName be a document or other file opened with its
            ' associated program, not only an executable.
            psi.UseShellExecute = True
            psi.WindowStyle = ProcessWindowStyle.Maximized
            proses.StartInfo = psi
            proses.Start()
            ' Disposing releases only this Process object; the started program keeps running.
            proses.Dispose()
            psi = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
