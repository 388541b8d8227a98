Option Explicit On
Namespace Organizer
''' <summary>
''' Edits the terms of a Non-Stock bill in the table passed in through TermsAndConditions (keyed on
''' NTCStaticID). Save adds a line or changes the picked one; Delete flags the picked line.
''' </summary>
Public Class frmNSTermsandConditions
    Implements ITransaction
    ''' <summary>
    ''' Zero means no line is picked, so Save adds; otherwise it holds the NTCStaticID of the grid
    ''' row last clicked, and Save, Delete and wp_Retrieve look that row up with Rows.Find.
    ''' </summary>
    Private wl_NSTermsStaticID As Int64
    ''' <summary>
    ''' This is the caller's own table, not a copy made here. The grid is bound to it and every add,
    ''' edit and flag is written into it, so the caller reads the changes back through
    ''' TermsAndConditions.
    ''' </summary>
    Private odt_NSTermsAndCondition As DataTable

    ''' <summary>
    ''' Must be set before the form loads, because Load binds the grid to this table and styles its
    ''' columns by position.
    ''' </summary>
    Public Property TermsAndConditions() As DataTable
        Get
            TermsAndConditions = odt_NSTermsAndCondition
        End Get
        Set(ByVal tempTermsAndConditions As DataTable)
            odt_NSTermsAndCondition = tempTermsAndConditions
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_NewRowRecord As DataRow
        ' Only btcnDescription is filled; the other columns take whatever defaults the passed
        ' table defines. If one of them refuses a null, Rows.Add throws and the message box shows
        ' it.
        odr_NewRowRecord = odt_NSTermsAndCondition.NewRow()
        Try
            odr_NewRowRecord.Item("btcnDescription") = Trim(txtTermsandConditions.Text)
            odt_NSTermsAndCondition.Rows.Add(odr_NewRowRecord)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_NewRowRecord = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Zeroing the ID is what turns the next Save into an add.
            wl_NSTermsStaticID = 0
            txtTermsandConditions.Clear()
            epNSTermsAndConditions.SetError(txtTermsandConditions, "")
            txtTermsandConditions.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            ' Rows.Find looks up by the table's primary key, so the passed table needs one on
            ' NTCStaticID; the text is trimmed as in wp_Add.
            odt_NSTermsAndCondition.Rows.Find(wl_NSTermsStaticID)("btcnDescription") = Trim(txtTermsandConditions.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Binding the grid straight to the table lets rows added or changed by wp_Add and
            ' wp_Edit show up without refilling.
            grdNSTermsandConditions.DataSource = odt_NSTermsAndCondition
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_NewRowRecord As DataRow
        odr_NewRowRecord = odt_NSTermsAndCondition.Rows.Find(wl_NSTermsStaticID)
        Try
            ' A null description is shown as an empty box.
            If IsDBNull(odr_NewRowRecord.Item("btcnDescription")) Then
                txtTermsandConditions.Text = ""
            Else
                txtTermsandConditions.Text = odr_NewRowRecord.Item("btcnDescription")
            End If
            ' Selecting the text lets the user type over the loaded description at once.
            txtTermsandConditions.SelectAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_NewRowRecord = Nothing
        End Try
    End Sub

    Private Sub frmNSTermsandConditions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' wp_Fill has to run first: wp_AddTableStyles indexes the grid's columns, which exist
            ' only once it is bound.
            wp_Fill()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            wp_Clear()
            ' Clearing the selection keeps a highlighted row from looking picked after the ID was
            ' reset.
            grdNSTermsandConditions.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' Blank or space-only text never reaches wp_Add or wp_Edit; the error provider marks
            ' the box instead.
            If Trim(txtTermsandConditions.Text) <> "" Then
                If wl_NSTermsStaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Clearing after each save resets the ID, so editing a line and then typing again
                ' adds a new line rather than overwriting the old one.
                wp_Clear()
            Else
                epNSTermsAndConditions.SetError(txtTermsandConditions, "Please enter Terms or Conditions for the Bill")
                txtTermsandConditions.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            If wl_NSTermsStaticID = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            ' The row is flagged, not removed, so it stays in the table and the grid; whoever
            ' reads the table decides what IsDeleted means.
            odt_NSTermsAndCondition.Rows.Find(wl_NSTermsStaticID)("IsDeleted") = True
            wp_Clear()
            grdNSTermsandConditions.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' The bill's button shows how many terms it holds.
    ''' </summary>
    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            ' RowCount is read before Me.Close, while the grid still holds its rows.
            ObjectForm.objfrmNSBill.btnTermsAndCondition.Text = "Terms and Conditions (" & grdNSTermsandConditions.RowCount & ")"
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub grdNSTermsandConditions_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdNSTermsandConditions.CellClick
        Try
            If grdNSTermsandConditions.RowCount > 0 Then
                ' wp_Clear has to run before the ID is read, since it sets wl_NSTermsStaticID back
                ' to zero.
                wp_Clear()
                ' The ID is read by column name from the current row; the column is hidden by
                ' wp_AddTableStyles but still readable.
                wl_NSTermsStaticID = grdNSTermsandConditions.Item("NTCStaticID", grdNSTermsandConditions.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' Columns by position: NTCStaticID, btcnId, nbihId, btcnDescription, IsDeleted.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdNSTermsandConditions
                ' Key and link columns are hidden, not removed, so CellClick can still read
                ' NTCStaticID.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Description"
                .Columns(3).Width = 375
                .Columns(3).Resizable = DataGridViewTriState.True
                ' Read-only, so changes go through the text box and Save, never straight into the
                ' grid cells.
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
