' Lets the user pick a customer and write that choice back into ObjectForm.objfrmCardNo. The
' cboCustomer list is loaded from the Customer table through Access.FillStatement in one of three
' ways: all active customers, active customers whose name contains the typed text, or all
' customers with the current wl_CusID preselected (wp_Fill). Save runs wf_Isvalid first and copies
' the ID and name only when a customer is selected. ObjectForm.objfrmCardNo is shared state and
' must exist before Save or wp_Fill runs.
Namespace Organizer
Public Class frmChangeCustomerDetails
    Implements ITransaction

#Region "Declaration"
#Region "Form Event"

    Private Sub frmChangeCustomerDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try
    End Sub

#End Region
#End Region


#Region "Toolbar Click Event"

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' When validation fails, the error provider marks the combo and the form stays open,
            ' so objfrmCardNo keeps its old customer.
            If wf_Isvalid() Then

                ' SelectedValue holds cusID because every fill routine sets ValueMember, and the
                ' visible name is trimmed before it is copied.
                ObjectForm.objfrmCardNo.wl_CusID = Me.cboCustomer.SelectedValue
                ObjectForm.objfrmCardNo.txtCustomer.Text = Trim(Me.cboCustomer.Text)
                Me.Close()
            End If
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

#End Region

#Region "Event Procedure"

    Private Sub cboCustomer_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCustomer.KeyPress
        Try
            ' KeyChar code 13 is Enter, which reloads the full list of active customers rather
            ' than running the name search.
            If Asc(e.KeyChar) = 13 Then
                wp_FillComboCustomer(Me.cboCustomer)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnCusSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCusSearch.Click
        ' The arrow cursor is restored after the Try block, so it comes back even when an
        ' exception is caught and shown.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillComboCustomerSearch(Me.cboCustomer)
            Me.cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCus.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' This form closes before the customer form opens, so a selection that has not been
            ' saved is dropped.
            If MessageBox.Show("This will close the current form!", "About to close", MessageBoxButtons.OKCancel, _
                                       MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()

                ' An existing objfrmCustomer is focused, and a new one is created only when none
                ' exists, as an MDI child of ow_Main.
                If IsNothing(objfrmCustomer) Then
                    objfrmCustomer = New frmCustomer()
                    objfrmCustomer.MdiParent = ow_Main
                    objfrmCustomer.Show()

                Else
                    objfrmCustomer.Focus()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnRefCus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefCus.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_FillComboCustomer(Me.cboCustomer)
            Me.cboCustomer.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "User Defined Methods"
    ''' <summary>
    ''' Both fill routines bind Me.cboCustomer directly and clear the selection after loading.
    ''' </summary>
    Private Sub wp_FillComboCustomer(ByVal Combo As ComboBox)

        'Purpose               : To display Customer
        Dim lc_Sql As String

        Try
            ' Only rows whose cusIsActive equals the value that BooleanValue(True) returns are
            ' listed, sorted by name.
            lc_Sql = "SELECT cusID, cusName from Customer WHERE " & _
                        " cusIsActive = " & BooleanValue(True) & " ORDER BY cusName"

            Me.cboCustomer.DataSource = Access.FillStatement(lc_Sql)
            Me.cboCustomer.DisplayMember = "cusName"
            Me.cboCustomer.ValueMember = "cusID"

            ' Setting index -1 undoes the automatic first-row selection, so SelectedValue stays
            ' Nothing and wf_Isvalid fails until the user picks a row.
            If Me.cboCustomer.Items.Count > 0 Then
                Me.cboCustomer.SelectedIndex = -1
            End If

        Catch ex As Exception
            'Error Handling
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lc_Sql = Nothing
        End Try

    End Sub
    Private Sub wp_FillComboCustomerSearch(ByVal Combo As ComboBox)

        'Purpose               : To display Customer
        Dim lc_Sql As String

        Try
            ' Single quotes are doubled, so typing O'Brien becomes '%O''Brien%'. The % on both
            ' sides matches the text anywhere in the name, so "ann" also finds "Joanne".
            lc_Sql = "SELECT cusID, cusName from Customer WHERE cusName LIKE '%" & Combo.Text.Replace("'", "''") & "%'" & _
                        " And cusIsActive = " & BooleanValue(True) & " ORDER BY cusName"
            Me.cboCustomer.DataSource = Access.FillStatement(lc_Sql)
            Me.cboCustomer.DisplayMember = "cusName"
            Me.cboCustomer.ValueMember = "cusID"

            If Me.cboCustomer.Items.Count > 0 Then
                Me.cboCustomer.SelectedIndex = -1
            End If

        Catch ex As Exception
            'Error Handling
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lc_Sql = Nothing
        End Try

    End Sub
#End Region

#Region "ITransaction Methods"


    ''' <summary>
    ''' Starts as True and becomes False only when no value is selected. Either way the error
    ''' message on the combo is set or cleared, so an earlier warning disappears once the input is
    ''' valid.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

        'Purpose               : To check the values to be save
        Try
            wf_Isvalid = True

            If IsNothing(Me.cboCustomer.SelectedValue) Then
                wf_Isvalid = False
                Me.epChangeCusDetails.SetError(Me.cboCustomer, "Please select a Customer")
                Me.cboCustomer.Focus()
            Else
                Me.epChangeCusDetails.SetError(Me.cboCustomer, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try


    End Function

    ''' <summary>
    ''' Add, Clear, Delete, Edit and Retrieve have empty bodies; they exist because Implements
    ''' ITransaction requires every interface member.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim lc_Sql As String

        Try
            ' Unlike the other two fills, this query has no cusIsActive filter, so the customer
            ' currently on the card form can be preselected even if that customer is inactive.
            lc_Sql = "SELECT cusID,CusName FROM Customer ORDER BY CusName"

            Me.cboCustomer.DataSource = Access.FillStatement(lc_Sql)
            Me.cboCustomer.DisplayMember = "CusName"
            Me.cboCustomer.ValueMember = "CusID"

            If Me.cboCustomer.Items.Count > 0 Then
                ' Preselection uses the ID already stored in objfrmCardNo.wl_CusID, so the list
                ' opens on the current customer.
                Me.cboCustomer.SelectedValue = ObjectForm.objfrmCardNo.wl_CusID
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            lc_Sql = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub


#End Region

   
End Class
End Namespace
