' Lets the user maintain a list of terms-and-conditions lines held in a DataTable that the caller
' passes in through TermsAndConditions; every edit goes into that table in memory, and nothing
' here writes to a database. The grid is bound to the table. Clicking a row stores its TCStaticID
' in wl_TermsStaticID and loads its text, and Save then edits that row, or adds a new one when the
' ID is 0. New, a successful Save and Delete all call wp_Clear, which resets the ID to 0 and so
' returns the form to add mode. The table must be assigned before the form loads, needs a primary
' key for Rows.Find, and is also read and written as .tac text files: a header line followed by
' one description per line.
Imports System.IO
Namespace Organizer
Public Class frmRBTermsandConditions
    Implements ITransaction

    ''' <summary>
    ''' Key of the row being edited, read from the grid's TCStaticID column; 0 means no row is
    ''' selected and Save will add instead of edit.
    ''' </summary>
    Private wl_TermsStaticID As Int64
    ''' <summary>
    ''' Copied into the bihID column of each row created by the file import handlers.
    ''' </summary>
    Private wl_BihID As Int64
    ''' <summary>
    ''' The table the grid is bound to and every handler reads or changes; it is the caller's own
    ''' object, not a copy.
    ''' </summary>
    Private odt_TermsAndCondition As DataTable

    ''' <summary>
    ''' Setting this stores the caller's DataTable reference, so rows added, edited or flagged here
    ''' are visible to the caller through its own reference once the form closes.
    ''' </summary>
    Public Property TermsAndConditions() As DataTable
        Get
            TermsAndConditions = odt_TermsAndCondition
        End Get
        Set(ByVal dt_TermsAndCondition As DataTable)
            odt_TermsAndCondition = dt_TermsAndCondition
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim drw_TermsAndCondition As DataRow

        Dim ls_sql As String

        ' NewRow runs outside the Try, so a table that was never assigned throws to the caller;
        ' tsbSave_Click catches it.
        drw_TermsAndCondition = odt_TermsAndCondition.NewRow

        Try
            If Trim(txtTermsandConditions.Text) = "" Then
                ls_sql = ""
            Else
                ls_sql = Trim(txtTermsandConditions.Text)
            End If

            ' Only the description is set; every other column keeps the table's column default.
            drw_TermsAndCondition("btcDescription") = ls_sql
            ' Adding the row to the bound table is what makes it appear in the grid.
            odt_TermsAndCondition.Rows.Add(drw_TermsAndCondition)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            drw_TermsAndCondition = Nothing
            ls_sql = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_TermsStaticID = 0
            txtTermsandConditions.Clear()
            epRBTaxDetails.SetError(txtTermsandConditions, "")
            txtTermsandConditions.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim drw_TermsAndCondition As DataRow
        Dim ll_row As Int64
        Dim ls_Sql As String

        ' Find looks up by primary key; if no row matches it returns Nothing, IndexOf then gives
        ' -1, and the indexer throws, which the Catch reports as a message.
        drw_TermsAndCondition = odt_TermsAndCondition.Rows.Find(wl_TermsStaticID)

        Try
            If Trim(txtTermsandConditions.Text) = "" Then
                ls_Sql = ""
            Else
                ls_Sql = Trim(txtTermsandConditions.Text)
            End If
            ' The row's position is looked up again so the edit goes through the table's Rows
            ' collection.
            ll_row = odt_TermsAndCondition.Rows.IndexOf(drw_TermsAndCondition)

            odt_TermsAndCondition.Rows(ll_row).Item("btcDescription") = ls_Sql


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Binding here creates the grid columns that wp_AddTableStyles later formats by index.
            grdLBTermsandConditions.DataSource = odt_TermsAndCondition
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim drw_TermsAndCondition As DataRow

        drw_TermsAndCondition = odt_TermsAndCondition.Rows.Find(wl_TermsStaticID)

        Try
            ' A DBNull description cannot be converted to String, so it is shown as an empty box
            ' instead.
            If IsDBNull(drw_TermsAndCondition("btcDescription")) Then
                txtTermsandConditions.Text = ""
            Else
                txtTermsandConditions.Text = drw_TermsAndCondition("btcDescription")
            End If
            ' Selecting all the text lets typing replace the loaded line at once.
            txtTermsandConditions.SelectAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            drw_TermsAndCondition = Nothing
        End Try
    End Sub

    Private Sub frmLBTermsandConditions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Binding must come first: the styling step indexes columns 0 to 4, which exist only
            ' after the table is bound.
            wp_Fill()

            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            wp_Clear()
            ' Removes the grid highlight so no row appears selected while the form is in add mode.
            grdLBTermsandConditions.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' A blank or all-space entry is rejected with an error-provider message, and no row is
            ' added or changed.
            If Trim(txtTermsandConditions.Text) <> "" Then
                If wl_TermsStaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                ' Resetting after either path returns the form to add mode, so the next Save adds
                ' a new row.
                wp_Clear()
            Else
                epRBTaxDetails.SetError(txtTermsandConditions, "Please enter Terms or Conditions for the Bill")
                txtTermsandConditions.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Dim drw_TermsAndCondition As DataRow
        Try
            ' The form is in add mode, so there is no row to flag.
            If wl_TermsStaticID = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            drw_TermsAndCondition = odt_TermsAndCondition.Rows.Find(wl_TermsStaticID)

            ' Deletion is a flag on the row, which stays in the table; the export handlers skip
            ' flagged rows.
            drw_TermsAndCondition("IsDeleted") = True

            wp_Clear()
            grdLBTermsandConditions.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally

        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            ' Shows the grid's row count on the calling form's button; for example, 3 rows give
            ' "Terms and Conditions (3)".
            objfrmRBBill.btnTermsAndCondition.Text = "Terms and Conditions (" & grdLBTermsandConditions.RowCount & ")"
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub grdLBTermsandConditions_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLBTermsandConditions.CellClick
        Try
            If grdLBTermsandConditions.RowCount > 0 Then
                wp_Clear()
                ' Clears first, because wp_Clear would reset the ID to 0; then takes the key from
                ' the hidden TCStaticID cell of the current row.
                wl_TermsStaticID = grdLBTermsandConditions.Item("TCStaticID", grdLBTermsandConditions.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Dim oStreamReader As StreamReader
        Dim drwnewrow As DataRow
        Dim ls_text As String = ""
        Try
            ' The cursor is restored after the Try, so it also resets after a caught error or an
            ' invalid file.
            Me.Cursor = Cursors.WaitCursor
            Dim ofdbrowse As New OpenFileDialog
            Dim ls_filepath As String
            Dim iLoop As Integer

            ofdbrowse.Filter = "Terms & condition(*.tac)|*.tac"
            ofdbrowse.ShowDialog()
            ' Cancelling the dialog leaves FileName empty, and nothing is read.
            If ofdbrowse.FileName <> "" Then
                ls_filepath = ofdbrowse.FileName.ToString
                oStreamReader = File.OpenText(ls_filepath)
                ' The bound is the file's line count, read once before the first line is read.
                For iLoop = 0 To File.ReadAllLines(ls_filepath).Length - 1
                    If oStreamReader.Peek <> -1 Then ls_text = oStreamReader.ReadLine()

                    If iLoop = 0 Then
                        If ls_text = "<<Terms and Conditions>>" Then
                            ' Setting iLoop to 1 here makes the next pass run with iLoop 2, so
                            ' skipping the header does not cost a pass.
                            iLoop = 1
                            ls_text = oStreamReader.ReadLine()
                        Else
                            MsgBox("Invalid File, please select the correct file and upload again")
                            ls_text = Nothing
                            oStreamReader.Close()
                            Exit Try
                        End If
                    End If

                    ' In VB an empty string equals Nothing, so a blank line in the file ends the
                    ' import, as does running out of lines after Peek returns -1.
                    If ls_text = Nothing Then
                        Exit Try
                    End If
                    ' Each line becomes a row with btcID 0 and the form's bihID, added to the
                    ' bound table.
                    drwnewrow = odt_TermsAndCondition.NewRow
                    drwnewrow("btcID") = 0
                    drwnewrow("bihID") = wl_BihID
                    drwnewrow("btcDescription") = ls_text
                    odt_TermsAndCondition.Rows.Add(drwnewrow)
                    drwnewrow = Nothing
                    ls_text = Nothing
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            oStreamReader = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes the same format the import reads: the header line, then one line per table row,
    ''' skipping rows flagged IsDeleted. A description containing line breaks comes back as several
    ''' rows.
    ''' </summary>
    Private Sub btnSaveasTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveasTemplate.Click
        Dim oSave As New Windows.Forms.SaveFileDialog
        Dim oStreamWriter As StreamWriter
        Dim ls_text As String
        Try
            ' With no grid rows nothing is written and no dialog opens.
            If grdLBTermsandConditions.Rows.Count > 0 Then
                oSave.Filter = "Terms & condition (*.tac)|*.tac"

                oSave.ShowDialog()
                Dim ls_filenm As String = oSave.FileName.ToString
                ' Cancelling the dialog leaves FileName empty and ends the handler.
                If ls_filenm = "" Then
                    Exit Sub
                End If
                ' False overwrites an existing file instead of appending to it.
                oStreamWriter = New StreamWriter(ls_filenm, False)
                oStreamWriter.WriteLine("<<Terms and Conditions>>")

                For iLoop As Integer = 0 To odt_TermsAndCondition.Rows.Count - 1
                    ' IsDeleted is read as a Boolean; a DBNull value in that column or in
                    ' btcDescription throws, and the Catch reports it.
                    If odt_TermsAndCondition.Rows(iLoop).Item("IsDeleted") Then Continue For
                    ls_text = odt_TermsAndCondition.Rows(iLoop).Item("btcDescription")
                    oStreamWriter.WriteLine(ls_text)
                    oStreamWriter.NewLine.ToString()
                Next
                oStreamWriter.Close()
                MsgBox("The TextFile is Saved successfully", MsgBoxStyle.Information, "ORGANiZER")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            oSave = Nothing
            oStreamWriter = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as btnUpload_Click: check the header, then add one row per line until
    ''' a blank line or the end of the file.
    ''' </summary>
    Private Sub tsbimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbimport.Click
        Dim oStreamReader As StreamReader
        Dim drwnewrow As DataRow
        Dim ls_text As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim ofdbrowse As New OpenFileDialog
            Dim ls_filepath As String
            Dim iLoop As Integer

            ofdbrowse.Filter = "Terms & condition(*.tac)|*.tac"
            ofdbrowse.ShowDialog()
            If ofdbrowse.FileName <> "" Then
                ls_filepath = ofdbrowse.FileName.ToString
                oStreamReader = File.OpenText(ls_filepath)
                For iLoop = 0 To File.ReadAllLines(ls_filepath).Length - 1
                    If oStreamReader.Peek <> -1 Then ls_text = oStreamReader.ReadLine()

                    If iLoop = 0 Then
                        If ls_text = "<<Terms and Conditions>>" Then
                            iLoop = 1
                            ls_text = oStreamReader.ReadLine()
                        Else
                            MsgBox("Invalid File, please select the correct file and upload again")
                            ls_text = Nothing
                            oStreamReader.Close()
                            Exit Try
                        End If
                    End If

                    If ls_text = Nothing Then
                        Exit Try
                    End If
                    drwnewrow = odt_TermsAndCondition.NewRow
                    drwnewrow("btcID") = 0
                    drwnewrow("bihID") = wl_BihID
                    drwnewrow("btcDescription") = ls_text
                    odt_TermsAndCondition.Rows.Add(drwnewrow)
                    drwnewrow = Nothing
                    ls_text = Nothing
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            oStreamReader = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Writes the same file format as btnSaveasTemplate_Click: the header, then each row's
    ''' description unless the row is flagged IsDeleted.
    ''' </summary>
    Private Sub tsbexport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbexport.Click
        Dim oSave As New Windows.Forms.SaveFileDialog
        Dim oStreamWriter As StreamWriter
        Dim ls_text As String
        Try
            If grdLBTermsandConditions.Rows.Count > 0 Then
                oSave.Filter = "Terms & condition (*.tac)|*.tac"

                oSave.ShowDialog()
                Dim ls_filenm As String = oSave.FileName.ToString
                If ls_filenm = "" Then
                    Exit Sub
                End If
                oStreamWriter = New StreamWriter(ls_filenm, False)
                oStreamWriter.WriteLine("<<Terms and Conditions>>")

                For iLoop As Integer = 0 To odt_TermsAndCondition.Rows.Count - 1
                    If odt_TermsAndCondition.Rows(iLoop).Item("IsDeleted") Then Continue For
                    ls_text = odt_TermsAndCondition.Rows(iLoop).Item("btcDescription")
                    oStreamWriter.WriteLine(ls_text)
                    oStreamWriter.NewLine.ToString()
                Next
                oStreamWriter.Close()
                MsgBox("The TextFile is Saved successfully", MsgBoxStyle.Information, "ORGANiZER")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            oSave = Nothing
            oStreamWriter = Nothing
        End Try
    End Sub

    Private Sub wp_AddTableStyles()
        Try
            With Me.grdLBTermsandConditions
                ' Columns are addressed by position, so the bound table must have at least five
                ' columns, with the description in position 3.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Description"
                .Columns(3).Width = 375
                ' The value 1 converts to DataGridViewTriState.True, letting the user resize the
                ' only visible column.
                .Columns(3).Resizable = 1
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
