' Lists employees whose stored session ID is not blank and lets the user tick which ones to force
' out. On load, the form checks rights, builds the in-memory table's schema, binds it to the grid,
' styles the grid columns and fills the table. Save clears the session ID of each ticked employee
' in the database, then empties and reloads the table so that only employees still holding a
' session remain. Column styling goes by position, so it must run after the table is built and
' bound.
Namespace Organizer
Public Class frmForceLogin
    Implements IMaster

    ''' <summary>
    ''' Holds one row per listed employee; the grid edits it directly through data binding.
    ''' </summary>
    Private odt_ForceLogin As New DataTable
    ''' <summary>
    ''' Key of the last clicked grid row, looked up in the table's FLStaticID primary key.
    ''' </summary>
    Private wl_staticID As Long
    Private wb_Add, wb_Edit, wb_Delete As Boolean
#Region "GENARAL DECLARATION"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function


    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    ''' <summary>
    ''' Only rows whose Log out box is ticked are written back; unticked rows cause no database
    ''' call.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try
            Dim ls_sql As String
            Dim odr_ForceLogineditdataRow As DataRow
            For Each odr_ForceLogineditdataRow In odt_ForceLogin.Rows
                If odr_ForceLogineditdataRow.Item("Islogout") = True Then
                    ' Setting UsrSessionID to an empty string is what takes the employee out of
                    ' the wp_Fill query on the next reload.
                    ls_sql = "UPDATE Employee Set UsrSessionID = '' " & _
                                "Where empID = " & odr_ForceLogineditdataRow.Item("empID")

                    clsDataStore.Access.UpdateStatement(ls_sql)
                End If
            Next

            ' Clearing before the refill stops rows from stacking up; the FLStaticID counter keeps
            ' counting from its last value rather than restarting at 1.
            Call odt_ForceLogin.Clear()
            Call wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            Dim ls_sql As String
            ' The query returns only empID and empName, so each loaded row takes Islogout from its
            ' False default and gets a new FLStaticID.
            ls_sql = "SELECT empID,empName From Employee Where UsrSessionID<>''"
            Call clsDataStore.Access.FillStatement(ls_sql, odt_ForceLogin)

            grdforcelogin.DataSource = odt_ForceLogin

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region
    Private Sub frmForceLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Order matters: wp_addtablestyle reaches grid columns by index, which exist only once
            ' wp_datatable has added the columns and bound the table.
            Call wp_CheckRightsOnLoad()
            Call wp_datatable()
            Call wp_addtablestyle()
            Call wp_Fill()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    Private Sub tsbSave_Click(sender As Object, e As EventArgs) Handles tsbSave.Click
        Try
            Call wp_Edit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbClose_Click(sender As Object, e As EventArgs) Handles tsbClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Builds a fresh schema on every call, replacing any earlier table, and then binds it to the
    ''' grid.
    ''' </summary>
    Private Sub wp_datatable()
        Try
            odt_ForceLogin = New DataTable

            With odt_ForceLogin
                .Columns.Add.ColumnName = "FLStaticID"
                .Columns("FLStaticID").DataType = GetType(Long)
                ' The primary key makes Rows.Find possible in the cell-click handler.
                .PrimaryKey = New DataColumn() {.Columns("FLStaticID")}
                .Columns("FLStaticID").AutoIncrement = True
                .Columns("FLStaticID").AutoIncrementSeed = 1

                .Columns.Add.ColumnName = "empID"
                .Columns("empID").DataType = GetType(Long)
                .Columns("empID").DefaultValue = 0

                .Columns.Add.ColumnName = "empName"
                .Columns("empName").DataType = GetType(String)
                .Columns("empName").DefaultValue = ""

                .Columns.Add.ColumnName = "Islogout"
                .Columns("Islogout").DataType = GetType(Boolean)
                .Columns("Islogout").DefaultValue = False
            End With
            Call wp_fillloginUser()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    Private Sub wp_fillloginUser()
        Try
            grdforcelogin.DataSource = odt_ForceLogin
        Catch ex As Exception

        End Try
    End Sub

    Private Sub wp_addtablestyle()
        Try

            With grdforcelogin
                ' Indexes follow wp_datatable's order: 0 is FLStaticID and 1 is empID, both
                ' hidden; 2 is the name and 3 is the Log out flag.
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                .Columns(2).HeaderText = "User Name"
                .Columns(2).Width = 150
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(3).HeaderText = "Log out"
                .Columns(3).Width = 70
                .Columns(3).Resizable = DataGridViewTriState.True
                ' Only the Log out column stays editable, so the tick is the only value the user
                ' can change before Save.
                .Columns(3).ReadOnly = False
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Sub

    Private Sub grdforcelogin_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdforcelogin.CellClick


    End Sub

    Private Sub grdforcelogin_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdforcelogin.CellContentClick
        Try

            If grdforcelogin.Rows.Count > 0 Then
                ' Moving focus off the grid ends the current cell edit, so a clicked checkbox
                ' value is written to its bound DataRow.
                Button1.Focus()


                ' Reads the hidden key of the current row and uses it to find that row in the
                ' table through the primary key.
                wl_staticID = grdforcelogin.Item("FLStaticID", grdforcelogin.CurrentRow.Index).Value
                Dim drfound As DataRow
                Dim wlindex As Long
                drfound = odt_ForceLogin.Rows.Find(wl_staticID)
                wlindex = odt_ForceLogin.Rows.IndexOf(drfound)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile ID of -1 skips every check below and leaves the toolbar as it is.
            If log_ProfileID <> -1 Then
                Call wf_CheckModuleRights(46, wb_Add, wb_Edit, wb_Delete)

                If wb_Add = False Then
                    ' All three checks act on toolbar item 2. For example, with Add true, Edit
                    ' false and Delete true, the first block enables it, the second matches
                    ' neither branch, and the third leaves it enabled. A false Delete disables it
                    ' whatever the other flags are.
                    Me.tsforcelogin.Items(2).Enabled = False
                ElseIf wb_Add = True Then
                    Me.tsforcelogin.Items(2).Enabled = True
                End If

                If wb_Edit = False And wb_Add = False Then
                    Me.tsforcelogin.Items(2).Enabled = False
                ElseIf wb_Edit = True And wb_Add = True Then
                    Me.tsforcelogin.Items(2).Enabled = True
                End If

                If wb_Delete = False Then
                    Me.tsforcelogin.Items(2).Enabled = False
                Else
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
