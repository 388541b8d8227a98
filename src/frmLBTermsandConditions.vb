' Edits an in-memory DataTable of terms-and-conditions rows that the caller hands in through
' TermsAndConditions, and binds it to grdLBTermsandConditions when the form loads. Clicking a grid
' row stores that row's TCStaticID key in wl_TermsStaticID and copies its btcDescription into the
' text box. Save then edits that row, or adds a new one when the key is 0, and wp_Clear resets the
' key to 0. Delete only sets the row's IsDeleted flag. The import and upload buttons add one row
' per line of a .tac text file whose first line is a fixed header, and the export and template
' buttons write that header followed by every row not flagged deleted.
Imports System.IO
Namespace Organizer
Public Class frmLBTermsandConditions
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Primary key of the row picked in the grid, or 0 when none is picked. wp_Clear sets it to 0,
    ''' and tsbSave_Click uses 0 to choose wp_Add over wp_Edit.
    ''' </summary>
    Dim wl_TermsStaticID As Long
    ''' <summary>
    ''' Value written into the bihID column of each row read from a .tac file.
    ''' </summary>
    Dim wl_BihID As Long
    Dim odt_TermsAndCondition As DataTable
    ''' <summary>
    ''' The property stores the object it is given, and wp_Fill binds that same object to the grid,
    ''' so every add, edit and delete flag made here lands in the caller's table. It must be set
    ''' before the form loads.
    ''' </summary>
    Public Property TermsAndConditions() As DataTable
        Get
            Return odt_TermsAndCondition
        End Get
        Set(ByVal Value As DataTable)
            odt_TermsAndCondition = Value
        End Set
    End Property
#Region "Interface"

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim odt_row As DataRow            'The Dtatrow type object
        Dim ls_termsandcondtions As String
        odt_row = odt_TermsAndCondition.NewRow()
        Try
            ' Blank or whitespace-only text is stored as an empty string, and other text is stored
            ' trimmed, e.g. "  Net 30  " becomes "Net 30".
            If Trim(txtTermsandConditions.Text) = "" Then
                ls_termsandcondtions = ""
            Else
                ls_termsandcondtions = Trim(txtTermsandConditions.Text)
            End If
            odt_row.Item("btcDescription") = ls_termsandcondtions
            odt_TermsAndCondition.Rows.Add(odt_row)       'To add the row to the datatable
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odt_row = Nothing
            ls_termsandcondtions = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Zeroing the key makes the next Save add a new row instead of editing the last one
            ' picked.
            wl_TermsStaticID = 0
            txtTermsandConditions.Clear()
            ' Removes the error icon that tsbSave_Click shows when the text is empty.
            epLBTaxDetails.SetError(txtTermsandConditions, "")
            txtTermsandConditions.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ll_Pos As Long
        Dim odr_Row As DataRow
        Dim ls_termsandcondtions As String
        ' Rows.Find looks up by the table's primary key, so the table must have one. The key is
        ' the one stored by the grid's CellClick handler.
        odr_Row = odt_TermsAndCondition.Rows.Find(wl_TermsStaticID)
        Try
            If Trim(txtTermsandConditions.Text) = "" Then
                ls_termsandcondtions = ""
            Else
                ls_termsandcondtions = Trim(txtTermsandConditions.Text)
            End If
            ' If no row matches the key, this lookup and the write below fail with an exception,
            ' which the Catch reports.
            ll_Pos = odt_TermsAndCondition.Rows.IndexOf(odr_Row)
            odt_TermsAndCondition.Rows(ll_Pos).Item("btcDescription") = ls_termsandcondtions
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Binding to the table lets the grid generate its columns, which wp_AddTableStyles
            ' then formats by position.
            grdLBTermsandConditions.DataSource = odt_TermsAndCondition
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_Row As DataRow
        odr_Row = odt_TermsAndCondition.Rows.Find(wl_TermsStaticID)
        Try

            ' A null description is shown as an empty box, since DBNull cannot be assigned to
            ' Text.
            If IsDBNull(odr_Row.Item("btcDescription")) Then
                txtTermsandConditions.Text = ""
            Else
                txtTermsandConditions.Text = odr_Row.Item("btcDescription")
            End If
            ' Selecting all the text lets the user overwrite the description by typing straight
            ' away.
            txtTermsandConditions.SelectAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_Row = Nothing
        End Try
    End Sub
#End Region
    Private Sub frmLBTermsandConditions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' wp_Fill must run first, because the grid's columns exist only after it is bound and
            ' wp_AddTableStyles addresses them by index.
            wp_Fill()             'Call the Fill procedure.
            wp_AddTableStyles()     'Formatting of the grid is done here
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            ' Clearing the selection along with the key means no row appears picked while a new
            ' entry is typed.
            wp_Clear()
            grdLBTermsandConditions.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' Empty or whitespace-only text is refused with an error icon on the box. Otherwise
            ' the key picks add (0) or edit (nonzero), and wp_Clear then resets the key so the
            ' next Save adds.
            If Trim(txtTermsandConditions.Text) <> "" Then
                If wl_TermsStaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_Clear()
            Else
                epLBTaxDetails.SetError(txtTermsandConditions, "Please enter Terms or Conditions for the Bill")
                txtTermsandConditions.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            ' For a Long, Nothing means 0, so this is the same no-row-picked test that Save uses.
            If wl_TermsStaticID = Nothing Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            Else
                ' The row is only flagged, not removed. It stays in the table, and export skips
                ' it.
                odt_TermsAndCondition.Rows.Find(wl_TermsStaticID).Item("IsDeleted") = True
                wp_Clear()
                grdLBTermsandConditions.ClearSelection()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            ' Reports the grid's row count in the button caption on objfrmLBBill, e.g. 3 rows give
            ' "Terms and Conditions (3)".
            objfrmLBBill.btnTermsAndCondition.Text = "Terms and Conditions (" & grdLBTermsandConditions.RowCount & ")"
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub grdLBTermsandConditions_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLBTermsandConditions.CellClick
        Try
            If grdLBTermsandConditions.RowCount > 0 Then
                ' wp_Clear must run before the key is read, because it resets the key to 0.
                wp_Clear()
                ' The key comes from the TCStaticID cell of the clicked row, and wp_Retrieve then
                ' uses it to find the table row.
                wl_TermsStaticID = grdLBTermsandConditions.Item("TCStaticID", grdLBTermsandConditions.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Dim odr_row As DataRow
        Dim oReader As StreamReader
        Dim ls_text As String = ""

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim open_tac As New OpenFileDialog
            open_tac.Filter = "Terms & condition(*.tac)|*.tac"
            open_tac.ShowDialog()
            ' Cancelling the dialog leaves FileName empty, so nothing is read.
            If open_tac.FileName <> "" Then
                Dim filepath As String = open_tac.FileName.ToString
                oReader = File.OpenText(filepath)
                ' The loop bound is the file's line count, while the reader advances on its own.
                ' Example: a header plus three lines gives bound 3. Pass 0 reads the header and
                ' the first line and sets the counter to 1, so passes 2 and 3 read the second and
                ' third lines, and three rows are added.
                For rowcount As Integer = 0 To (File.ReadAllLines(filepath).Length - 1)
                    If oReader.Peek <> -1 Then
                        ls_text = oReader.ReadLine
                    End If

                    If rowcount = 0 Then
                        ' The first line must be exactly the header that the export writes. Any
                        ' other first line ends the upload with no rows added.
                        If ls_text = "<<Terms and Conditions>>" Then
                            rowcount = 1
                            ls_text = oReader.ReadLine
                        Else
                            MsgBox("Invalid File, please select the correct file and upload again")
                            ls_text = Nothing
                            oReader.Close()
                            Exit For
                        End If
                    End If
                    ' In a String comparison Nothing equals an empty string, so both the end of
                    ' the file and the first blank line stop the upload. Lines after a blank line
                    ' are not read.
                    If ls_text = Nothing Then
                        Exit For
                    End If
                    odr_row = odt_TermsAndCondition.NewRow()
                    ' Each imported row gets btcID 0 and the form's wl_BihID value.
                    odr_row("btcID") = 0
                    odr_row("bihID") = wl_BihID
                    odr_row("btcDescription") = ls_text
                    odt_TermsAndCondition.Rows.Add(odr_row)
                    odr_row = Nothing
                    ls_text = Nothing
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' The Finally closes the reader on every path, including an invalid header or an
            ' exception while reading.
            If oReader IsNot Nothing Then oReader.Close()
            oReader = Nothing
        End Try
        ' The cursor is restored outside the Try, so it returns to the arrow after an error too.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSaveasTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveasTemplate.Click
        Dim ls_description As String
        Dim oWriter As StreamWriter
        Dim saveasTemplate As New SaveFileDialog
        Dim filename As String
        Try
            ' With no rows in the grid, nothing is written and no message is shown.
            If grdLBTermsandConditions.Rows.Count > 0 Then
                saveasTemplate.Filter = "Terms & condition (*.tac)|*.tac"
                saveasTemplate.ShowDialog()
                filename = saveasTemplate.FileName.ToString()
                ' An empty name means the dialog was cancelled.
                If filename = "" Then
                    Exit Sub
                End If
                ' The False argument replaces the contents of an existing file.
                oWriter = New StreamWriter(filename, False)
                ' btnUpload_Click and tsbimport_Click check for this header before reading, so a
                ' file saved here can be loaded back.
                oWriter.WriteLine("<<Terms and Conditions>>")
                ' Rows flagged IsDeleted are skipped.
                For rowcount As Integer = 0 To (odt_TermsAndCondition.Rows.Count - 1)
                    If odt_TermsAndCondition.Rows(rowcount).Item("IsDeleted") Then Continue For
                    ' Each description goes on its own line, and the import reads each line back
                    ' as one row. A blank description would stop a later import at that line.
                    ls_description = odt_TermsAndCondition.Rows(rowcount).Item("btcDescription")
                    oWriter.WriteLine(ls_description)
                    oWriter.NewLine.ToString()
                Next
                oWriter.Close()
                MsgBox("The TextFile is Saved successfully", MsgBoxStyle.Information, "ORGANiZER")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            saveasTemplate = Nothing
            oWriter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as btnUpload_Click: a header check, then one new row per line until
    ''' the end of the file or a blank line.
    ''' </summary>
    Private Sub tsbimport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbimport.Click
        Dim odr_row As DataRow
        Dim oReader As StreamReader
        Dim ls_text As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim open_tac As New OpenFileDialog
            open_tac.Filter = "Terms & condition(*.tac)|*.tac"
            open_tac.ShowDialog()
            If open_tac.FileName <> "" Then
                Dim filepath As String = open_tac.FileName.ToString
                oReader = File.OpenText(filepath)
                ' A file holding only the header has one line. Pass 0 reads it, the next read
                ' returns Nothing, and the loop exits with no rows added.
                For rowcount As Integer = 0 To (File.ReadAllLines(filepath).Length - 1)
                    If oReader.Peek <> -1 Then
                        ls_text = oReader.ReadLine
                    End If

                    If rowcount = 0 Then
                        If ls_text = "<<Terms and Conditions>>" Then
                            rowcount = 1
                            ls_text = oReader.ReadLine
                        Else
                            MsgBox("Invalid File, please select the correct file and upload again")
                            ls_text = Nothing
                            oReader.Close()
                            Exit For
                        End If
                    End If
                    If ls_text = Nothing Then
                        Exit For
                    End If
                    odr_row = odt_TermsAndCondition.NewRow()
                    odr_row("btcID") = 0
                    odr_row("bihID") = wl_BihID
                    odr_row("btcDescription") = ls_text
                    odt_TermsAndCondition.Rows.Add(odr_row)
                    odr_row = Nothing
                    ls_text = Nothing
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            If oReader IsNot Nothing Then oReader.Close()
            oReader = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Follows the same steps as btnSaveasTemplate_Click: the header line, then each row's
    ''' description unless IsDeleted is set.
    ''' </summary>
    Private Sub tsbexport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbexport.Click
        Dim ls_description As String
        Dim oWriter As StreamWriter
        Dim saveasTemplate As New SaveFileDialog
        Dim filename As String
        Try
            If grdLBTermsandConditions.Rows.Count > 0 Then
                saveasTemplate.Filter = "Terms & condition (*.tac)|*.tac"
                saveasTemplate.ShowDialog()
                filename = saveasTemplate.FileName.ToString()
                If filename = "" Then
                    Exit Sub
                End If
                ' The False argument replaces the contents of an existing file.
                oWriter = New StreamWriter(filename, False)
                oWriter.WriteLine("<<Terms and Conditions>>")
                ' Rows flagged IsDeleted are skipped.
                For rowcount As Integer = 0 To (odt_TermsAndCondition.Rows.Count - 1)
                    If odt_TermsAndCondition.Rows(rowcount).Item("IsDeleted") Then Continue For
                    ls_description = odt_TermsAndCondition.Rows(rowcount).Item("btcDescription")
                    oWriter.WriteLine(ls_description)
                    oWriter.NewLine.ToString()
                Next
                oWriter.Close()
                MsgBox("The TextFile is Saved successfully", MsgBoxStyle.Information, "ORGANiZER")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            saveasTemplate = Nothing
            oWriter = Nothing
        End Try
    End Sub
#Region "TableStyle"
    ''' <summary>
    ''' Columns are addressed by position, so this depends on the table's column order. Only the
    ''' fourth column stays visible, titled Description, 375 pixels wide, resizable and read-only,
    ''' so edits go through the text box and Save.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdLBTermsandConditions

                .Columns.Item(0).Visible = False
                .Columns.Item(1).Visible = False
                .Columns.Item(2).Visible = False
                .Columns.Item(3).HeaderText = "Description"
                .Columns.Item(3).Width = 375
                .Columns.Item(3).Resizable = DataGridViewTriState.True
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns.Item(4).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
#End Region
End Class
End Namespace
