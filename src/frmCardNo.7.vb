Namespace Organizer
Partial Public Class frmCardNo
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Lists every card not cancelled, as the search does with no condition.
    ''' </summary>
    Private Sub wp_FillGridCardNo()
        Try
            grdCardNo.DataSource = clsDataStore.Access.FillStatement("SELECT srnID, srnCardNo, srnInstallationName, srnInstalledDate, srnAmcDate FROM SerialNo WHERE srnCardNo > 0 AND srnCancelledDate IS NULL ORDER BY srnCardNo")
            wp_AddtblCardNo()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Clear leaves no card loaded, so Save waits for the next card to be opened.
    ''' </summary>
    Private Sub wp_CheckRightsOnNew()
        Try
            If Not log_ProfileID = -1 Then
                tsCardNo.Items(2).Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The add buttons of region and warranty type open the Parameter masters, so they follow the
    ''' view right of module 3.
    ''' </summary>
    Private Sub wp_CheckRightsView()
        Dim lb_Return As Boolean
        Try
            lb_Return = clsDataStore.Access.GetSingleValue("SELECT prigCanView FROM ProfileRights WHERE modID = " & eModules.Master_Parameter & " AND proID = ?", log_ProfileID)
            btnAddRegion.Enabled = lb_Return
            btnAddWarrType.Enabled = lb_Return
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Editions 1 and 2 keep no regions, as on the assign list.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case 1, 2
                    lblRegion.Visible = False
                    cboRegion.Visible = False
                    btnAddRegion.Visible = False
                    btnRefreshRegion.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Gives the loaded card the next card number from LastNo (type 7, as installations number
    ''' their cards).
    ''' </summary>
    Private Sub GenrateNewCardNoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenrateNewCardNoToolStripMenuItem.Click
        Dim ll_CardNo As Long
        Try
            If wl_SrnID = 0 Then
                MsgBox("Please enter Card No.", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to give this Card a new Card No. ?", "New Card No.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            OAccessTrans.BeginTransaction()
            If Val(OAccessTrans.GetSingleValue("SELECT lnoID FROM LastNo WHERE lnoType_lstID = " & eLastNo.CardNo) & "") = 0 Then
                OAccessTrans.InsertStatement("INSERT INTO LastNo(depID,lnoType_lstID,lnoLastNumber,lnoDescription,YearID) VALUES(?, " & eLastNo.CardNo & ",0,'CardNo',?)", comm_lw_depID, comm_lw_YearID)
            End If
            ll_CardNo = OAccessTrans.GetSingleValue("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = " & eLastNo.CardNo) + 1
            OAccessTrans.UpdateStatement("UPDATE SerialNo SET srnCardNo = ? WHERE srnID = ?", ll_CardNo, wl_SrnID)
            OAccessTrans.UpdateStatement("UPDATE LastNo SET lnoLastNumber = ? WHERE lnoType_lstID = " & eLastNo.CardNo, ll_CardNo)
            OAccessTrans.CommitTransaction()
            MsgBox("New Card No. " & ll_CardNo, MsgBoxStyle.Information, "Service - Card No.")
            wl_CardNo = ll_CardNo
            wp_Retrieve()
        Catch ex As Exception
            OAccessTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Enter narrows the billing name list to the customers whose name holds the typed text.
    ''' </summary>
    Private Sub cboBillingName_Search_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboBillingName_Search.KeyPress
        Dim ls_Text As String
        Try
            If Asc(e.KeyChar) = 13 Then
                ls_Text = cboBillingName_Search.Text
                cboBillingName_Search.DataSource = clsDataStore.Access.FillStatement("SELECT cusID, CusName FROM Customer WHERE CusName LIKE ? AND cusIsActive = ? ORDER BY CusName", "%" & ls_Text & "%", True)
                cboBillingName_Search.DisplayMember = "CusName"
                cboBillingName_Search.ValueMember = "CusID"
                If cboBillingName_Search.Items.Count > 0 Then cboBillingName_Search.SelectedIndex = -1
                cboBillingName_Search.Text = ls_Text
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

End Class
End Namespace
