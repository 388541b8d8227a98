' Lets the user add a financial year. Picking a start year in cboYear fills txtYear with a
' two-year label. btnAdd checks that the label is not blank, then wp_Add looks the label up in
' FinYear and inserts it only when no yearID comes back. On load, module rights decide whether
' btnAdd is enabled, and in laptop mode it is always disabled.
Namespace Organizer
Public Class frmAddFinYear
    Implements IMaster
    Dim wb_Add As Boolean
    Dim wb_Edit As Boolean
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim ll_Year As Long
        Dim ls_SQL As String
        Try
            ' Single quotes in the label are doubled so it can sit inside the SQL string literal;
            ' the same escaping is used for the INSERT.
            ls_SQL = "SELECT yearID FROM FinYear WHERE yearName = '" & Replace(Trim(txtYear.Text), "'", "''") & "'"
            ll_Year = CLng(clsDataStore.Access.GetSingleValue(ls_SQL))
            ' A yearID of 0 is taken to mean the label is not stored yet, so duplicates are
            ' reported instead of inserted.
            If ll_Year = 0 Then
                ls_SQL = "INSERT INTO FinYear(yearName) VALUES('" & Replace(Trim(txtYear.Text), "'", "''") & "')"
                clsDataStore.Access.InsertStatement(ls_SQL)

                MsgBox("New Financial Year: " & txtYear.Text & " successfully added.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Year Added")
            Else
                MsgBox("Financial Year: " & txtYear.Text & " already exists. ", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Year already exists")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        Finally
            ls_SQL = Nothing
            ll_Year = 0
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmAddFinYear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo

            If bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            ElseIf bg_Laptop = True Then
                btnAdd.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub cboYear_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYear.SelectionChangeCommitted
        Dim ll_Next As Long
        Try

            txtYear.Text = ""
            ' For example, choosing 2023 gives ll_Next = 2024 and txtYear becomes "2023-2024";
            ' non-numeric combo text makes CLng throw, which the Catch shows.
            ll_Next = CLng(cboYear.Text) + 1
            txtYear.Text = cboYear.Text & "-" & CStr(ll_Next)
            ll_Next = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' The error is shown on cboYear because txtYear only gets its text from a combo
            ' selection.
            If Trim(txtYear.Text) = "" Then
                epAddFinancialYear.SetError(cboYear, "Please select a Financial Year")
                cboYear.Focus()
            Else
                epAddFinancialYear.SetError(cboYear, "")
                wp_Add()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub


    Private Sub wp_CheckRightsOnLoad()
        Try
            ' With a profile ID of -1 the rights check is skipped and btnAdd keeps whatever state
            ' it already had.
            If log_ProfileID <> -1 Then
                ' After this call, btnAdd is enabled only if wb_Add is True.
                wf_CheckModuleRights(42, wb_Add, wb_Edit)

                If wb_Add = True Then
                    btnAdd.Enabled = True
                Else
                    btnAdd.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
