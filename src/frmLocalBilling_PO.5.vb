' Adjusts the local billing purchase-order form to the running edition, the licence type and the
' user's profile rights, and starts external processes through the shell. Each routine reads
' module-level state (lg_Edition, lg_LicenseType, log_ProfileID) or queries the database through
' clsDataStore.Access.GetSingleValue. Any exception is shown in a critical message box instead of
' being raised to the caller.
Imports System.Data.SqlClient

Namespace Organizer
Partial Public Class frmLocalBilling_PO
    Inherits System.Windows.Forms.Form

    ''Version 2013

    Private Sub wp_SetControlEdition()
        Try

            ' Editions other than 3 keep the designer layout unchanged.
            Select Case lg_Edition
                Case 3 'Basic Edition
                    lblCustOrderNo.Visible = False
                    txtCustomerOrderNo.Visible = False
                    grpPaymentDetails.Visible = False
                    txtSCONo.Visible = False
                    txtSChequeNo.Visible = False
                    lblSCustomerOdrNo.Visible = False
                    lblSChequeNo.Visible = False
                    btnCopy.Visible = False
                    lblSAmount.Visible = False
                    txtSAmount.Visible = False
                    ' With the order, cheque and amount search fields hidden, the buttons move up
                    ' and the search group shrinks to close the gap.
                    btnSearch.Location = New Point(104, 127)
                    btnShowAll.Location = New Point(204, 127)
                    uegbLBPOSearch.ExpandedSize = New Size(303, 197)

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_TrialCount()
        Try
            ' The label stays hidden for other licence types.
            If lg_LicenseType = 0 Then
                lblTrialCount.Visible = True
                Dim ltrans As Long = 0
                Dim strQuery As String = "SELECT COUNT(1) FROM poHeader WHERE pohBillingType_lstID = 2"
                ' The label shows the count of poHeader rows with billing type 2 against a fixed
                ' limit of 10.
                ltrans = clsDataStore.Access.GetSingleValue(strQuery)
                lblTrialCount.Text = "Trial Version Total : " & ltrans & "/10"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_CheckRightsView()
        Dim lb_Check As Boolean = False
        Dim str_Query As String
        Try
            str_Query = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 5 & " AND proID = " & log_ProfileID
            ' The scalar is converted to Boolean. If this query or conversion fails, the second
            ' right is never checked, so btnAddPayMode keeps its prior state.
            lb_Check = clsDataStore.Access.GetSingleValue(str_Query)
            Select Case lb_Check
                Case True
                    btnAddCus.Enabled = True
                Case False
                    btnAddCus.Enabled = False
            End Select


            str_Query = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 3 & " AND proID = " & log_ProfileID
            lb_Check = clsDataStore.Access.GetSingleValue(str_Query)
            Select Case lb_Check
                Case True
                    btnAddPayMode.Enabled = True
                Case False
                    btnAddPayMode.Enabled = False
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            str_Query = Nothing
            lb_Check = False
        End Try
    End Sub

    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try

            Dim processInfo As New Process()
            Dim myProcessStartInfo As New ProcessStartInfo(ProcessName)
            ' Shell execution lets ProcessName be a document or path opened by its associated
            ' program, not only an executable.
            myProcessStartInfo.UseShellExecute = True
            myProcessStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            processInfo.StartInfo = myProcessStartInfo

            processInfo.Start()
            ' Disposing releases only this Process object. The started program keeps running and
            ' is not waited on.
            processInfo.Dispose()

            myProcessStartInfo = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace
