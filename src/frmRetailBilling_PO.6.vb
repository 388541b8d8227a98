' Helper procedures for the retail billing purchase-order form. They open a report dialog for the
' current header, show a trial-usage counter, enable two add buttons from profile view rights, and
' launch a file through the shell. Each procedure catches its own exceptions and shows them in a
' critical message box, so none throws to its caller. They rely on wl_PohID, lg_LicenseType and
' log_ProfileID.
Namespace Organizer
Partial Public Class frmRetailBilling_PO
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Variables"

#End Region

#Region "Procedure"
    'This procedure is to view the print preview or printed report
    Private Sub wp_GetReport()
        Try
            ' Using disposes the report form once ShowDialog returns, which happens only after the
            ' user closes the modal dialog.
            Using lf_RetailSI As New frmReportLB_PO
            With lf_RetailSI
                .wl_ID = wl_PohID
                .ws_POName = "RetailPO"
                .ShowDialog()
            End With
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    'This procedure is for checking the usage of trial version
    Private Sub wp_TrialCount()
        Try
            ' Only license type 0 shows the counter; for any other type the label's visibility is
            ' left as it was.
            If lg_LicenseType = 0 Then
                lblTrialCount.Visible = True
                Dim lsSQL As String
                Dim llTotal As Long

                lsSQL = "SELECT COUNT(1) FROM poHeader WHERE pohBillingType_lstID = 7"

                llTotal = CLng(clsDataStore.Access.GetSingleValue(lsSQL))

                ' For example, with 4 headers of billing type 7 the label reads "Trial Version
                ' Total : 4/10".
                lblTrialCount.Text = "Trial Version Total : " & CStr(llTotal) & "/10"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_CheckRightsView()
        Dim lbol As Boolean
        Dim lsSQL As String

        Try
            ' Module 5 controls btnAddCus here, and module 3 below controls btnAddPayMode.
            lsSQL = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 5 & " AND proID = " & log_ProfileID
            lbol = CBool(clsDataStore.Access.GetSingleValue(lsSQL))
            If lbol = True Then
                btnAddCus.Enabled = True
            Else
                btnAddCus.Enabled = False
            End If

            lsSQL = "SELECT prigCanView FROM ProfileRights WHERE modID =  " & 3 & " AND proID = " & log_ProfileID
            lbol = CBool(clsDataStore.Access.GetSingleValue(lsSQL))
            If lbol = True Then
                btnAddPayMode.Enabled = True
            Else
                btnAddPayMode.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSQL = vbNullString
            lbol = False
        End Try
    End Sub

    Private Sub wp_ProcessInfo(ProcessName As String)
        Try
            Dim myProcess As System.Diagnostics.Process
            Dim processStartInfo As ProcessStartInfo

            myProcess = New System.Diagnostics.Process
            processStartInfo = New ProcessStartInfo
            processStartInfo.FileName = ProcessName
            ' With shell execution, ProcessName can be a document opened by its associated
            ' program, not only an executable.
            processStartInfo.UseShellExecute = True
            processStartInfo.WindowStyle = ProcessWindowStyle.Maximized

            myProcess.StartInfo = processStartInfo
            myProcess.Start()
            ' Dispose frees only this Process object; the started program keeps running.
            myProcess.Dispose()
            processStartInfo = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
