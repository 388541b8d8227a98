' Lets the user view and change ten yes/no flags in the Department table, each shown as a pair of
' radio buttons. On load, the form copies the flags from the first returned row into the buttons,
' then hides groups according to lg_Edition. The Save button writes the current button states back
' through wp_Edit. All database work goes through clsDataStore.Access, and each routine catches
' its own exceptions and shows them in a message box.
Namespace Organizer
Public Class frmBillSeries
    Implements IMaster

#Region "Master Interface Implementation"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim lsSQL As String

        Try
            ' Builds one UPDATE from the radio buttons. Each flag is 1 when the button whose name
            ' ends in C is checked and 0 otherwise, so checking the S partner stores 0. The
            ' statement has no WHERE clause, so the same ten values go to every Department row.
            ' Only the numeric literals from IIf are concatenated in, so no typed text reaches the
            ' SQL.
            lsSQL = "UPDATE Department SET depLBDC_IsAuto = " & IIf(rbLBDCC.Checked = True, 1, 0) & "," & _
                    " depLBBill_IsAuto = " & IIf(rbLocalBillC.Checked = True, 1, 0) & "," & _
                    " depLBPO_IsAuto = " & IIf(rbLBPOC.Checked = True, 1, 0) & "," & _
                    " depRBDC_IsAuto = " & IIf(rbRetailDCC.Checked = True, 1, 0) & "," & _
                    " depRBBill_IsAuto =  " & IIf(rbRetailBillC.Checked = True, 1, 0) & "," & _
                    " depRBPO_IsAuto = " & IIf(rbRetailPOC.Checked = True, 1, 0) & "," & _
                    " depNSDC_IsAuto = " & IIf(rbNSDCC.Checked = True, 1, 0) & "," & _
                    " depNSBill_IsAuto = " & IIf(rbNSBillC.Checked = True, 1, 0) & "," & _
                    " depNSPO_IsAuto = " & IIf(rbNSPOC.Checked = True, 1, 0) & "," & _
                    " depSerBill_IsAuto =  " & IIf(rbSBC.Checked = True, 1, 0) & ""
            ' The success message appears only if UpdateStatement returns without throwing. Any
            ' exception skips it, and the Catch reports the error instead.
            clsDataStore.Access.UpdateStatement(lsSQL)
            MsgBox("Settings Saved", MsgBoxStyle.Information, "Bill Series")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lsSQL = Nothing

        End Try

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim lsSQL As String
        Dim ldt As New DataTable
        Try
            ' Reads the same ten columns that wp_Edit writes. Only row 0 is used, which matches
            ' wp_Edit storing identical values in every row.
            lsSQL = "SELECT  depLBPO_IsAuto,depLBDC_IsAuto,depLBBill_IsAuto,depRBPO_IsAuto, depRBDC_IsAuto,depRBBill_IsAuto,depNSPO_IsAuto, depNSDC_IsAuto,depNSBill_IsAuto,depSerBill_IsAuto FROM Department"
            clsDataStore.Access.FillStatement(lsSQL, ldt)
            ' When the table is empty, no button is touched, so each pair keeps its designer
            ' state.
            If ldt.Rows.Count > 0 Then
                ' Each flag checks one button of its pair. WinForms clears the sibling radio
                ' button in the same container, so one assignment per flag is enough. A DBNull
                ' value fails the Boolean conversion and jumps to the Catch, leaving this pair and
                ' all later pairs unchanged.
                If ldt.Rows(0).Item("depLBPO_IsAuto") = True Then
                    rbLBPOC.Checked = True
                Else
                    rbLBPOS.Checked = True
                End If

                If ldt.Rows(0).Item("depLBDC_IsAuto") = True Then
                    rbLBDCC.Checked = True
                Else
                    rbLBDCS.Checked = True
                End If

                If ldt.Rows(0).Item("depLBBill_IsAuto") = True Then
                    rbLocalBillC.Checked = True
                Else
                    rbLocalBillS.Checked = True
                End If

                ' From here on the column value is used directly as the condition and converts
                ' implicitly to Boolean, just like the explicit = True comparisons above.
                If ldt.Rows(0).Item("depRBPO_IsAuto") Then
                    rbRetailPOC.Checked = True
                Else
                    rbRetailPOS.Checked = True
                End If

                If ldt.Rows(0).Item("depRBDC_IsAuto") Then
                    rbRetailDCC.Checked = True
                Else
                    rbRetailDCS.Checked = True
                End If

                If ldt.Rows(0).Item("depRBBill_IsAuto") Then
                    rbRetailBillC.Checked = True
                Else
                    rbRetailBillS.Checked = True
                End If

                If ldt.Rows(0).Item("depNSPO_IsAuto") Then
                    rbNSPOC.Checked = True
                Else
                    rbNSPOS.Checked = True
                End If

                If ldt.Rows(0).Item("depNSDC_IsAuto") Then
                    rbNSDCC.Checked = True
                Else
                    rbNSDCS.Checked = True
                End If

                If ldt.Rows(0).Item("depNSBill_IsAuto") Then
                    rbNSBillC.Checked = True
                Else
                    rbNSBillS.Checked = True
                End If

                If ldt.Rows(0).Item("depSerBill_IsAuto") Then
                    rbSBC.Checked = True
                Else
                    rbSBS.Checked = True
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        Finally
            lsSQL = Nothing
            ldt = Nothing
        End Try


    End Sub

#End Region

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            wp_Edit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' wp_Retrieve catches its own errors, so a failed read still lets wp_setcontroledition run. An
    ''' exception from setting the icon skips both calls.
    ''' </summary>
    Private Sub frmBillSeries_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_Retrieve()


            wp_setcontroledition()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Hides group boxes based on lg_Edition converted to Long, then moves grpSB into the space
    ''' that frees up. Editions 1 and 2 behave the same: grpSB is the only named group left and goes
    ''' to (15, 57). Edition 3 keeps the three local groups and places grpSB at (314, 57). Any other
    ''' value leaves the designed layout unchanged. Hidden groups are still read and saved by
    ''' wp_Retrieve and wp_Edit, so their flags keep whatever their buttons hold.
    ''' </summary>
    Private Sub wp_setcontroledition()
        Try
            Select Case CType(lg_Edition, Long)

                Case 1
                    grpLocalPO.Visible = False
                    grpLocalDC.Visible = False
                    grpLBBill.Visible = False
                    grpRetailBill.Visible = False
                    grpRetailDC.Visible = False
                    grpRetailPO.Visible = False
                    grpNS.Visible = False
                    grpNSBill.Visible = False
                    grpNSDC.Visible = False
                    grpSB.Location = New Point(15, 57)

                Case 2
                    grpLocalPO.Visible = False
                    grpLocalDC.Visible = False
                    grpLBBill.Visible = False
                    grpRetailBill.Visible = False
                    grpRetailDC.Visible = False
                    grpRetailPO.Visible = False
                    grpNS.Visible = False
                    grpNSBill.Visible = False
                    grpNSDC.Visible = False
                    grpSB.Location = New Point(15, 57)
                Case 3
                    grpRetailBill.Visible = False
                    grpRetailDC.Visible = False
                    grpRetailPO.Visible = False
                    grpNS.Visible = False
                    grpNSBill.Visible = False
                    grpNSDC.Visible = False
                    grpSB.Location = New Point(314, 57)

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
