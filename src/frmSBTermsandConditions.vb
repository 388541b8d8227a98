' Lets the user build and edit a list of terms-and-conditions lines held in the DataTable passed
' in through TermsAndConditions, which is bound to the grid on load and changed in place. Clicking
' a grid row copies that row's key into wl_SBTermsStaticID and loads its text into the text box.
' Save then either appends a new row, when the key is 0, or updates the row found by that key.
' Clear resets the key to 0 so the next Save adds. Lines can also be read from or written to .tac
' text files whose first line is <<Terms and Conditions>>, and closing writes the grid's row count
' onto a button of the service bill form.
Option Explicit On
Imports System.IO
Namespace Organizer
Public Class frmSBTermsandConditions
    Implements ITransaction
    ''' <summary>
    ''' Key of the row picked in the grid, or 0 when none is picked. Save, Retrieve and Delete all
    ''' act on the row this key finds, so it must be set before any of them runs.
    ''' </summary>
    Private wl_SBTermsStaticID As Int64
    ''' <summary>
    ''' Written into the bhsID column of every row added by Upload and Import.
    ''' </summary>
    Private wl_BhsID As Int64
    Private odt_SBTermsAndCondition As DataTable
    ''' <summary>
    ''' The table is a reference type, so the form edits the caller's own table object and the
    ''' caller sees every added, edited or flagged row. It must be set before the form loads,
    ''' because Load binds it to the grid.
    ''' </summary>
    Public Property TermsAndConditions() As DataTable
        Get
            TermsAndConditions = odt_SBTermsAndCondition
        End Get
        Set(ByVal tempTermsAndConditions As DataTable)
            odt_SBTermsAndCondition = tempTermsAndConditions
        End Set
    End Property
    '------------------------------------------------------------------------------
    'Name        : wp_Add
    'Procedure   : 
    'Description : Add values into Datatable
    'Inputs      : 
    'Returns     : 
    'Date        : 23/02/2011
    '------------------------------------------------------------------------------
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_NewRowRecord As DataRow
        Dim ls_BSTCDescription As String
        ' The row is created from the table's schema, so it has all the table's columns. Only
        ' btcsDescription is filled below, and every other column keeps the table's default value.
        odr_NewRowRecord = odt_SBTermsAndCondition.NewRow()
        Try
            'If the record doesn't exists, the record is added into the Datatable
            If Trim(txtTermsandConditions.Text) = "" Then
                ls_BSTCDescription = ""
            Else
                ls_BSTCDescription = Trim(txtTermsandConditions.Text)
            End If
            odr_NewRowRecord.Item("btcsDescription") = ls_BSTCDescription
            ' If the table's constraints reject the row, for example a missing key value, the
            ' exception is caught below and the row is not added.
            odt_SBTermsAndCondition.Rows.Add(odr_NewRowRecord)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_NewRowRecord = Nothing
            ls_BSTCDescription = Nothing
        End Try
    End Sub
    '------------------------------------------------------------------------------
    'Name        : wp_Clear
    'Procedure   : 
    'Description : Clear values from controls
    'Inputs      : - 
    'Returns     : - 
    'Date        : 23/02/2011
    '------------------------------------------------------------------------------
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            ' Setting the key to 0 makes the next Save call wp_Add instead of wp_Edit.
            wl_SBTermsStaticID = 0

            txtTermsandConditions.Clear()
            ' Removes any "please enter" error shown by a previous Save.
            epSBTermsAndConditions.SetError(txtTermsandConditions, "")
            txtTermsandConditions.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ll_SBTermsCount As Int64
        Dim ls_BSTCDescription As String
        Dim odr_NewRowRecord As DataRow
        ' Rows.Find looks the key up through the table's primary key, so the table must have one.
        ' This call sits outside the Try, so an exception here is handled by the caller's Catch.
        odr_NewRowRecord = odt_SBTermsAndCondition.Rows.Find(wl_SBTermsStaticID)
        Try
            'If record exists, the record data's are updated
            If Trim(txtTermsandConditions.Text) = "" Then
                ls_BSTCDescription = ""
            Else
                ls_BSTCDescription = Trim(txtTermsandConditions.Text)
            End If
            ' If no row matched, Find returns Nothing, IndexOf returns -1, and the indexer throws;
            ' the Catch reports it and nothing is changed.
            ll_SBTermsCount = odt_SBTermsAndCondition.Rows.IndexOf(odr_NewRowRecord)
            odt_SBTermsAndCondition.Rows(ll_SBTermsCount)("btcsDescription") = ls_BSTCDescription
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_NewRowRecord = Nothing
        End Try
    End Sub
    '------------------------------------------------------------------------------
    'Name        : wp_Fill
    'Procedure   : 
    'Description : Fill values in controls
    'Inputs      : - 
    'Returns     : - 
    'Date        : 23/02/2011
    '------------------------------------------------------------------------------
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            ' Binding the table shows every row, including rows flagged IsDeleted. Because the
            ' grid is bound, rows added or changed in the table appear in it without binding
            ' again.
            grdSBTermsandConditions.DataSource = odt_SBTermsAndCondition
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
    '------------------------------------------------------------------------------
    'Name        : wp_Retrieve
    'Procedure   : 
    'Description : Get values from database and fill controls
    'Inputs      : - 
    'Returns     : - 
    'Date        : 23/02/2011
    '------------------------------------------------------------------------------
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim odr_NewRowRecord As DataRow
        ' Uses the key set by CellClick. As in wp_Edit, the lookup is outside the Try, and a key
        ' with no matching row gives Nothing, which fails on the next line and is reported.
        odr_NewRowRecord = odt_SBTermsAndCondition.Rows.Find(wl_SBTermsStaticID)
        Try
            'To Populate the Terms and Conditions
            If IsDBNull(odr_NewRowRecord.Item("btcsDescription")) Then
                txtTermsandConditions.Text = ""
            Else
                txtTermsandConditions.Text = odr_NewRowRecord.Item("btcsDescription")
            End If
            ' Selecting all of the loaded text lets new typing replace it.
            txtTermsandConditions.SelectAll()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_NewRowRecord = Nothing
        End Try
    End Sub

    Private Sub frmLBTermsandConditions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            ' Columns are created from the bound table, so wp_AddTableStyles must run after this
            ' call; it addresses them by position.
            wp_Fill()
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNew.Click
        Try
            wp_Clear()
            ' Clearing the selection keeps the grid from showing a row as picked while the key is
            ' 0.
            grdSBTermsandConditions.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            If Trim(txtTermsandConditions.Text) <> "" Then
                ' For example, after clicking the row with key 7, Save updates that row; after
                ' New, the key is 0 and Save appends a row.
                If wl_SBTermsStaticID = 0 Then
                    'If the record doesn't exists, the record is added into the Datatable
                    wp_Add()
                Else
                    'If record exists, the record data's are updated
                    wp_Edit()
                End If
                ' Resets the key to 0, so a second Save without picking a row adds a new line.
                wp_Clear()
            Else
                epSBTermsAndConditions.SetError(txtTermsandConditions, "Please enter Terms or Conditions for the Bill")
                txtTermsandConditions.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDelete.Click
        Try
            If wl_SBTermsStaticID = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "ORGANiZER")
                Exit Sub
            End If
            'On the record already exists in the datatable, the values are cleared and the record is marked as deleted.
            odt_SBTermsAndCondition.Rows.Find(wl_SBTermsStaticID)("IsDeleted") = True
            wp_Clear()
            grdSBTermsandConditions.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            ' The count is the grid's RowCount, so it includes rows flagged IsDeleted.
            ObjectForm.objfrmServiceBill.btnTermsAndCondition.Text = "Terms and Conditions (" & grdSBTermsandConditions.RowCount & ")"
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub grdSBTermsandConditions_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSBTermsandConditions.CellClick
        Try
            If grdSBTermsandConditions.RowCount > 0 Then
                ' Clear resets the key to 0 first, so the key must be assigned after it, never
                ' before.
                wp_Clear()
                ' Reads the key from the BSTCStaticID column of the current row. That key is then
                ' found through the table's primary key in wp_Retrieve and later in Save or
                ' Delete.
                wl_SBTermsStaticID = grdSBTermsandConditions.Item("BSTCStaticID", grdSBTermsandConditions.CurrentRow.Index).Value
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Dim Openfiledialog As OpenFileDialog
        Dim ls_filepath As String
        Dim srReadFile As StreamReader
        Dim ls_strvalue As String
        Dim i As Integer
        Dim lrow As DataRow
        ls_strvalue = ""
        Try
            Cursor = Cursors.WaitCursor
            Openfiledialog = New OpenFileDialog
            Openfiledialog.Filter = "Terms & condition(*.tac)|*.tac"
            Openfiledialog.ShowDialog()
            If Openfiledialog.FileName <> "" Then
                ls_filepath = Openfiledialog.FileName.ToString()
                'Pass the file path and the file name to the StreamReader constructor
                srReadFile = File.OpenText(ls_filepath)
                For i = 0 To File.ReadAllLines(ls_filepath).Length - 1
                    ' Once the reader is at the end, nothing is read and ls_strvalue keeps the
                    ' Nothing set at the end of the last pass, which ends the loop below.
                    If srReadFile.Peek <> -1 Then
                        ls_strvalue = srReadFile.ReadLine()
                    End If
                    If i = 0 Then
                        ' Anything other than the exact header line makes the file invalid, and no
                        ' rows are added.
                        If ls_strvalue = "<<Terms and Conditions>>" Then
                            i = 1
                            ls_strvalue = srReadFile.ReadLine()
                        Else
                            MsgBox("Invalid File, please select the correct file and upload again")
                            ls_strvalue = Nothing
                            srReadFile.Close()
                            Exit For
                        End If
                    End If
                    ' In Visual Basic, comparing a string with = Nothing is also true for an empty
                    ' string, so a blank line ends the upload here, and so does reaching the end
                    ' of the file.
                    If ls_strvalue = Nothing Then
                        Exit For
                    End If
                    lrow = odt_SBTermsAndCondition.NewRow
                    ' New rows get 0 in btcsId and are not linked to any existing row.
                    lrow.Item("btcsId") = 0
                    lrow.Item("bhsID") = wl_BhsID
                    lrow.Item("btcsDescription") = ls_strvalue
                    odt_SBTermsAndCondition.Rows.Add(lrow)
                    lrow = Nothing
                    ls_strvalue = Nothing
                Next
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Closes the reader on every path, including after an exception partway through the
            ' file.
            If srReadFile IsNot Nothing Then srReadFile.Close()
            srReadFile = Nothing
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSaveasTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveasTemplate.Click
        Dim savefiledialog As SaveFileDialog
        Dim objstream As StreamWriter
        Dim ls_bsTC As String
        Dim ls_ofileName As String
        Dim i As Integer
        savefiledialog = New SaveFileDialog
        Try
            ' Nothing is written when the grid has no rows.
            If Not (grdSBTermsandConditions.Rows.Count <= 0) Then
                savefiledialog.Filter = "Terms & condition (*.tac)|*.tac"
                savefiledialog.ShowDialog()
                ls_ofileName = savefiledialog.FileName.ToString()
                ' Cancelling the dialog leaves FileName empty, so the method returns without
                ' creating a file.
                If ls_ofileName = "" Then
                    Exit Sub
                End If
                ' The False argument replaces the contents of an existing file.
                objstream = New StreamWriter(ls_ofileName, False)
                ' Writes the header line that Upload and Import check for, followed by one line
                ' per row.
                objstream.WriteLine("<<Terms and Conditions>>")
                For i = 0 To odt_SBTermsAndCondition.Rows.Count - 1
                    ' Every row is written here, including rows flagged IsDeleted.
                    ls_bsTC = odt_SBTermsAndCondition.Rows(i).Item("btcsDescription")
                    objstream.WriteLine(ls_bsTC)
                    objstream.NewLine.ToString()
                Next
                objstream.Close()
                MsgBox("The TextFile is Saved successfully", MsgBoxStyle.Information, "ORGANiZER")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            savefiledialog = Nothing
            objstream = Nothing
        End Try
    End Sub

    Private Sub tsbimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbimport.Click
        Dim Openfiledialog As OpenFileDialog
        Dim ls_filepath As String
        Dim srReadFile As StreamReader
        Dim ls_strvalue As String
        Dim i As Integer
        Dim lrow As DataRow
        ls_strvalue = ""
        Try
            Cursor = Cursors.WaitCursor
            Openfiledialog = New OpenFileDialog
            Openfiledialog.Filter = "Terms & condition(*.tac)|*.tac"
            Openfiledialog.ShowDialog()
            If Openfiledialog.FileName <> "" Then
                ls_filepath = Openfiledialog.FileName.ToString()
                'Pass the file path and the file name to the StreamReader constructor
                srReadFile = File.OpenText(ls_filepath)
                ' The loop bound is the file's line count, read before the first line is read.
                For i = 0 To File.ReadAllLines(ls_filepath).Length - 1
                    If srReadFile.Peek <> -1 Then
                        ls_strvalue = srReadFile.ReadLine()
                    End If
                    If i = 0 Then
                        ' Anything other than the exact header line makes the file invalid, and no
                        ' rows are added.
                        If ls_strvalue = "<<Terms and Conditions>>" Then
                            i = 1
                            ls_strvalue = srReadFile.ReadLine()
                        Else
                            MsgBox("Invalid File, please select the correct file and upload again")
                            ls_strvalue = Nothing
                            srReadFile.Close()
                            Exit For
                        End If
                    End If
                    ' End of file stops the import. A blank line is skipped.
                    If ls_strvalue Is Nothing Then
                        Exit For
                    End If
                    If ls_strvalue = "" Then
                        ls_strvalue = Nothing
                        Continue For
                    End If
                    lrow = odt_SBTermsAndCondition.NewRow
                    lrow.Item("btcsId") = 0
                    lrow.Item("bhsID") = wl_BhsID
                    lrow.Item("btcsDescription") = ls_strvalue
                    ' The grid is bound to this table, so each imported line shows up in it at
                    ' once.
                    odt_SBTermsAndCondition.Rows.Add(lrow)
                    lrow = Nothing
                    ls_strvalue = Nothing
                Next
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ' Closes the reader on every path, including after an exception partway through the
            ' file.
            If srReadFile IsNot Nothing Then srReadFile.Close()
            srReadFile = Nothing
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbexport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbexport.Click
        Dim savefiledialog As SaveFileDialog
        Dim objstream As StreamWriter
        Dim ls_bsTC As String
        Dim ls_ofileName As String
        Dim i As Integer
        savefiledialog = New SaveFileDialog
        Try
            ' Nothing is written when the grid has no rows.
            If Not (grdSBTermsandConditions.Rows.Count <= 0) Then
                savefiledialog.Filter = "Terms & condition (*.tac)|*.tac"
                savefiledialog.ShowDialog()
                ls_ofileName = savefiledialog.FileName.ToString()
                ' Cancelling the dialog leaves FileName empty, so the method returns without
                ' creating a file.
                If ls_ofileName = "" Then
                    Exit Sub
                End If
                ' The False argument replaces the contents of an existing file.
                objstream = New StreamWriter(ls_ofileName, False)
                ' Writes the header line that Upload and Import check for, followed by one line
                ' per row.
                objstream.WriteLine("<<Terms and Conditions>>")
                ' Rows marked IsDeleted are skipped.
                For i = 0 To odt_SBTermsAndCondition.Rows.Count - 1
                    ' A DBNull IsDeleted counts as not deleted, so only rows flagged True are left
                    ' out of the file.
                    If Not IsDBNull(odt_SBTermsAndCondition.Rows(i).Item("IsDeleted")) AndAlso CBool(odt_SBTermsAndCondition.Rows(i).Item("IsDeleted")) Then
                        Continue For
                    End If
                    ls_bsTC = odt_SBTermsAndCondition.Rows(i).Item("btcsDescription")
                    objstream.WriteLine(ls_bsTC)
                    objstream.NewLine.ToString()
                Next
                objstream.Close()
                MsgBox("The TextFile is Saved successfully", MsgBoxStyle.Information, "ORGANiZER")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            savefiledialog = Nothing
            ' Closes the writer even when an exception is raised while writing.
            If objstream IsNot Nothing Then objstream.Close()
            objstream = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Styles the grid columns by position, so it depends on the bound table's column order.
    ''' Columns 0, 1, 2 and 4 are hidden, and column 3 is shown as the read-only Description column.
    ''' The grid must be bound, as in Load, before this runs.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            With grdSBTermsandConditions
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Description"
                .Columns(3).Width = 375
                .Columns(3).Resizable = DataGridViewTriState.True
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
