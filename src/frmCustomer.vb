Option Explicit On

Namespace Organizer
Public Class frmCustomer
    Implements IMaster

#Region "Variables"

    ''' <summary>
    ''' ID of the customer loaded into the editor. A value of 0 means no customer is loaded, which
    ''' makes tsbSave_Click insert instead of update and makes wp_Delete refuse. Grid clicks set it
    ''' from hidden column 0, and wp_Clear resets it.
    ''' </summary>
    Private wl_CusID As Int64
    ''' <summary>
    ''' The add, edit and delete rights flags stay False until wp_CheckRightsOnLoad fills them
    ''' through wf_CheckModuleRights. The toolstrip handlers and the grid handler then read them to
    ''' enable buttons.
    ''' </summary>
    Private wb_Add As Boolean
    Private wb_Edit As Boolean
    Private wb_Delete As Boolean

#End Region

#Region "User Defined Function"

    ''' <summary>
    ''' Only the customer name is required. The result is set to True first, so it turns False only
    ''' when the trimmed name is blank; that case also shows the error icon and moves focus to the
    ''' box.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

        Try
            wf_Isvalid = True

            If Trim(txtName.Text) = "" Then
                wf_Isvalid = False
                epCustomer.SetError(txtName, "Please enter a Customer Name")
                txtName.Focus()
            Else
                ' An empty message removes an icon left over from an earlier failed save.
                epCustomer.SetError(txtName, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Function

    ''' <summary>
    ''' A text box's trimmed text.
    ''' </summary>
    Private Function wf_Text(ByVal Box As TextBox) As String
        Return Trim(Box.Text)
    End Function

    ''' <summary>
    ''' The sysChild ID chosen in a list, 0 when none is chosen.
    ''' </summary>
    Private Function wf_ListID(ByVal Cbo As ComboBox) As Int64
        ' No selection is stored as 0 rather than null. wp_SelectListID turns 0 back into no
        ' selection, so a save followed by a retrieve gives the same list state.
        If Cbo.SelectedIndex = -1 Then Return 0
        Return CLng(Cbo.SelectedValue)
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

        Dim StrSql As String
        Try
            ' The statement has ten placeholders: nine columns, then cusIsActive after the two
            ' literal zeros. Both billed amounts always start at 0 for a new customer.
            StrSql = "INSERT INTO Customer(" & _
                                          "cusName," & _
                                          "cusAddress," & _
                                          "cusContactPerson," & _
                                          "cusTelephone," & _
                                          "cusFax," & _
                                          "cusEmail," & _
                                          "cusNotes," & _
                                          "cusPriority_LstID," & _
                                          "cusType_LstID," & _
                                          "cusBilledAmount," & _
                                          "cusBilledAmountPaid," & _
                                          "cusIsActive" & _
                                          ") VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, 0, 0, ?)"

            ' Parameters are positional, so these ten values must stay in the same order as the
            ' column list. A new column needs both this list and the SQL changed together.
            clsDataStore.Access.InsertStatement(StrSql, wf_Text(txtName), wf_Text(txtAddress), wf_Text(txtContactPerson), _
                                                wf_Text(txtTelephone), wf_Text(txtFax), wf_Text(txtEmail), wf_Text(txtNotes), _
                                                wf_ListID(cboPriority), wf_ListID(cboCusType), chkIsActive.Checked)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")

            ' wp_Clear runs before wp_Fill and resets wl_CusID to 0, so the next save is an
            ' insert. Refilling shows the new row in its sorted place.
            wp_Clear()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            StrSql = Nothing
        End Try

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

        Dim StrSql As String
        Try
            ' The statement has eleven placeholders, and the last one is the WHERE key taken from
            ' wl_CusID. The billed amount columns are left out, so editing never changes them.
            StrSql = "UPDATE Customer " & _
                                  "set cusName = ?" & _
                                      ", cusAddress = ?" & _
                                      ", cusContactPerson = ?" & _
                                      ", cusTelephone = ?" & _
                                      ", cusFax = ?" & _
                                      ", cusEmail = ?" & _
                                      ", cusNotes = ?" & _
                                      ", cusPriority_LstID = ?" & _
                                      ", cusType_LstID = ?" & _
                                      ", cusIsActive = ?" & _
                                      " WHERE cusID = ?"

            clsDataStore.Access.UpdateStatement(StrSql, wf_Text(txtName), wf_Text(txtAddress), wf_Text(txtContactPerson), _
                                                wf_Text(txtTelephone), wf_Text(txtFax), wf_Text(txtEmail), wf_Text(txtNotes), _
                                                wf_ListID(cboPriority), wf_ListID(cboCusType), chkIsActive.Checked, wl_CusID)
            MsgBox("Record Saved!", MsgBoxStyle.Information, "ORGANiZER")
            ' Clearing after an update drops the form back to new mode. Pressing Save again
            ' without picking a row would therefore insert a record.
            wp_Clear()
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            StrSql = Nothing
        End Try

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

        Try
            ' The ID is reset first so the form is in new mode even if a later line throws.
            wl_CusID = 0

            txtName.Clear()
            txtAddress.Clear()
            txtContactPerson.Clear()
            txtTelephone.Clear()
            txtFax.Clear()
            txtEmail.Clear()
            txtNotes.Clear()
            ' An empty list is skipped because setting index 0 on it would throw. Index 0 is
            ' selected and then -1, which leaves the bound list with nothing chosen.
            If cboPriority.Items.Count > 0 Then cboPriority.SelectedIndex = 0 : cboPriority.SelectedIndex = -1
            If cboCusType.Items.Count > 0 Then cboCusType.SelectedIndex = 0 : cboCusType.SelectedIndex = -1
            ' New customers default to active. A retrieved null flag shows unchecked instead.
            chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
            lblDisplay.Text = ""

            epCustomer.SetError(txtName, "")

            txtName.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

        Dim Str_SQL As String
        Dim Collection_Object As New Collection

        Try
            ' Nothing is loaded, so there is no row to delete.
            If wl_CusID = 0 Then
                MsgBox("Please select a Customer to Delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure you want to Delete this Customer ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' One count query is built for each of these thirteen tables. The delete runs only
                ' when CanDeleteStatements returns True for the whole collection; otherwise the
                ' dependent-records message is shown and the customer stays.
                For Each ls_Table As String In New String() {"OrderHeader", "poHeader", "dcHeader", "BillHeader", _
                                                             "poHeaderNonStock", "dcHeaderNonStock", "BillHeaderNonStock", _
                                                             "BillHeaderService", "SerialNo", "Complain", "ServiceReminder", _
                                                             "ServiceHistory", "Payment"}
                    ' The ID is written into the text. For example, customer 42 gives "SELECT
                    ' COUNT(1) FROM Payment WHERE cusID = 42".
                    Collection_Object.Add("SELECT COUNT(1) FROM " & ls_Table & " WHERE cusID = " & CStr(wl_CusID))
                Next
                If clsDataStore.Access.CanDeleteStatements(Collection_Object) Then
                    Str_SQL = "DELETE FROM Customer WHERE cusID = ?"
                    clsDataStore.Access.DeleteStatement(Str_SQL, wl_CusID)
                    ' The grid and the form are reset only after a successful delete. Answering No
                    ' to the prompt leaves everything untouched.
                    wp_Clear()
                    wp_Fill()
                Else
                    MsgBox("Customer cannot be Deleted" & vbNewLine & "Orders, Bills, Cards, Complaints or Payments exist for this Customer.", MsgBoxStyle.Critical, "ORGANiZER")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            Str_SQL = Nothing
            Collection_Object = Nothing
        End Try

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

        Dim strSQL As String

        Try
            ' Column order matters. Column 0 must be cusID because wp_AddTableStyles hides it and
            ' grid clicks read the key from it. btnSearch_Click selects the same four columns in
            ' the same order.
            strSQL = " SELECT cusID, " & _
                            "cusName, " & _
                            "cusAddress, " & _
                            "cusTelephone " & _
                     "FROM Customer " & _
                     "ORDER BY cusName"

            grdCustomer.DataSource = clsDataStore.Access.FillStatement(strSQL)
            ' Styles are applied again after every rebinding. Without this, headers, widths and
            ' the hidden ID column would revert.
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

        Dim SQL As String
        Dim dtable1 As New DataTable

        Try
            SQL = "SELECT * FROM Customer WHERE cusID = ?"
            ' When no row matches, for example after the customer was deleted, the fields keep
            ' whatever they showed before.
            dtable1 = clsDataStore.Access.FillStatement(SQL, wl_CusID)

            If dtable1.Rows.Count > 0 Then
                With dtable1.Rows(0)
                    ' IIf evaluates both branches. Reading a DBNull item does not throw, so the
                    ' null check only has to choose the empty string.
                    txtName.Text = IIf(IsDBNull(.Item("cusName")), "", .Item("cusName"))
                    ' The label mirrors the loaded name, and wp_Clear blanks it.
                    lblDisplay.Text = txtName.Text
                    txtAddress.Text = IIf(IsDBNull(.Item("cusAddress")), "", .Item("cusAddress"))
                    txtContactPerson.Text = IIf(IsDBNull(.Item("cusContactPerson")), "", .Item("cusContactPerson"))
                    txtTelephone.Text = IIf(IsDBNull(.Item("cusTelephone")), "", .Item("cusTelephone"))
                    txtFax.Text = IIf(IsDBNull(.Item("cusFax")), "", .Item("cusFax"))
                    txtEmail.Text = IIf(IsDBNull(.Item("cusEmail")), "", .Item("cusEmail"))
                    txtNotes.Text = IIf(IsDBNull(.Item("cusNotes")), "", .Item("cusNotes"))
                    ' A null or 0 list ID leaves the list with nothing chosen.
                    wp_SelectListID(cboPriority, .Item("cusPriority_LstID"))
                    wp_SelectListID(cboCusType, .Item("cusType_LstID"))
                    ' A null active flag shows unchecked. Otherwise the stored value is converted
                    ' with CBool.
                    If .IsNull("cusIsActive") Then
                        chkIsActive.Checked = False
                    Else
                        chkIsActive.Checked = CBool(.Item("cusIsActive"))
                    End If
                End With
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SQL = Nothing : dtable1 = Nothing
        End Try

    End Sub

#End Region

#Region "Form Events"

    Private Sub frmCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Icon = My.Resources.GalbetiaLogo

            ' In laptop mode the profile rights check is skipped, and toolstrip items 2 and 4 are
            ' simply disabled.
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnLoad()
            Else
                tsCustomer.Items(2).Enabled = False
                tsCustomer.Items(4).Enabled = False
            End If

            txtName.Focus()
            ' The lists are bound here, before any retrieve. wp_SelectListID matches SelectedValue
            ' against their lstID value member.
            wp_FillList(cboPriority, esysParent.CustomerPriority)
            wp_FillList(cboCusType, esysParent.CustomerType)
            wp_Fill()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Rights are applied again before the form is cleared for a new entry. Laptop mode
            ' skips this, so the toolstrip keeps its load-time state.
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnNew()
                wp_CheckRightsOnLoad()
            End If
            wp_Clear()
            grdCustomer.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try
            If wf_Isvalid() Then
                ' wl_CusID is 0 on open, after New and after any save or delete, so Save inserts.
                ' Once a grid row has been chosen, Save updates that customer.
                If wl_CusID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' The rights are applied again because the add or edit cleared the form back to
                ' new mode.
                wp_CheckRightsOnLoad()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            wp_Delete()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click

        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves both a cell click and KeyUp, so moving through rows with the keyboard
    ''' also loads the customer. The EventArgs parameter fits both event signatures.
    ''' </summary>
    Private Sub grdCustomer_CellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdCustomer.CellClick, grdCustomer.KeyUp

        Me.Cursor = Cursors.WaitCursor

        Try
            If ModLogin.bg_Laptop = False Then
                wp_CheckRightsOnGridClick()
            End If
            ' The cursor is restored before leaving early, because Exit Sub skips the reset at the
            ' end of the method.
            If grdCustomer.RowCount = 0 OrElse grdCustomer.CurrentRow Is Nothing Then Me.Cursor = Cursors.Arrow : Exit Sub
            ' Column 0 holds the hidden cusID.
            wl_CusID = CLng(grdCustomer.Item(0, grdCustomer.CurrentRow.Index).Value)
            wp_Retrieve()

            ' This removes a name error left by an earlier failed save.
            epCustomer.SetError(txtName, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim strSQL As String
        Dim vb_class As New ClsConditionBuilder

        Try
            vb_class.BaseQuery = " SELECT cusID, " & _
                                        "cusName, " & _
                                        "cusAddress, " & _
                                        "cusTelephone " & _
                                 "FROM Customer "

            ' Each filled search box adds a Contains condition. When both boxes are empty, the
            ' base query alone lists every customer. Rejected text shows an error and exits,
            ' leaving the grid as it was.
            If txtSearchName.Text <> "" Then
                If BasCommon.HasSpecialChr(txtSearchName.Text) Then
                    epCustomer.SetError(txtSearchName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCustomer.SetError(txtSearchName, "")
                End If

                vb_class.Add("cusName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text, Nothing, True)
            Else
                epCustomer.SetError(txtSearchName, "")
            End If

            If txtSearchTNo.Text <> "" Then
                If BasCommon.HasSpecialChr(txtSearchTNo.Text) Then
                    epCustomer.SetError(txtSearchTNo, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                    Exit Sub
                Else
                    epCustomer.SetError(txtSearchTNo, "")
                End If

                vb_class.Add("cusTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchTNo.Text, Nothing, True)
            Else
                epCustomer.SetError(txtSearchTNo, "")
            End If

            ' The sort is appended after the builder's conditions so the results match wp_Fill's
            ' ordering.
            strSQL = vb_class.GetQuery() & " ORDER BY cusName"

            grdCustomer.DataSource = clsDataStore.Access.FillStatement(strSQL)
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            strSQL = Nothing : vb_class = Nothing
        End Try

    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click

        Try
            wp_Fill()
            ' Showing all customers also clears any search error icons.
            epCustomer.SetError(txtSearchName, "")
            epCustomer.SetError(txtSearchTNo, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub frmCustomer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ' The shared reference to this form is cleared when the form closes.
            ObjectForm.objfrmCustomer = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

#End Region

    Private Sub wp_AddTableStyles()

        Try
            With grdCustomer
                ' These indices depend on the four-column order selected in wp_Fill and
                ' btnSearch_Click.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).Width = 255
                .Columns(2).HeaderText = "Address"
                .Columns(2).Width = 220
                .Columns(3).HeaderText = "Telephone No."
                .Columns(3).Width = 164
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    ''' <summary>
    ''' Fills a list with the active entries of a parameter type, none chosen.
    ''' </summary>
    Private Sub wp_FillList(ByVal Cbo As ComboBox, ByVal Type As esysParent)

        Dim strSQL As String

        Try
            ' Two parameters are passed: the enum's numeric value for pstID, then True for
            ' lstIsActive. Only active entries are listed, sorted by name.
            strSQL = "SELECT lstID, lstName FROM sysChild WHERE pstID = ?" & _
                     " AND lstIsActive = ? ORDER BY lstName"
            Cbo.DataSource = clsDataStore.Access.FillStatement(strSQL, CLng(Type), True)
            Cbo.DisplayMember = "lstName"
            Cbo.ValueMember = "lstID"
            ' The list starts with nothing chosen, so a new record begins blank.
            Cbo.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            strSQL = Nothing
        End Try

    End Sub

    Private Sub wp_SelectListID(ByVal Cbo As ComboBox, ByVal ID As Object)
        ' DBNull and 0 both mean no entry. Any other value is selected by its lstID.
        If IsDBNull(ID) OrElse CLng(ID) = 0 Then
            Cbo.SelectedIndex = -1
        Else
            Cbo.SelectedValue = ID
        End If
    End Sub

    Private Sub wp_CheckRightsOnLoad()

        Try
            ' A profile ID of -1 skips every rights check, leaving the toolstrip items as they
            ' were.
            If log_ProfileID <> -1 Then

                ' The three flags filled here are copied onto toolstrip items 0, 2 and 4 below.
                ' The grid and New handlers read them again later.
                wf_CheckModuleRights(eModules.Master_Customer, wb_Add, wb_Edit, wb_Delete)

                tsCustomer.Items(0).Enabled = wb_Add
                tsCustomer.Items(2).Enabled = wb_Add
                tsCustomer.Items(4).Enabled = wb_Delete

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnGridClick()

        Try
            ' Once a row is selected, item 2 follows the edit right instead of the add right.
            If log_ProfileID <> -1 Then tsCustomer.Items(2).Enabled = wb_Edit

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

    Private Sub wp_CheckRightsOnNew()

        Try
            If log_ProfileID <> -1 Then
                ' Either the add right or the edit right is enough to enable item 2 here.
                If wb_Edit = True Or wb_Add = True Then tsCustomer.Items(2).Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try

    End Sub

End Class
End Namespace
