' Dialog for viewing and changing the record number tied to one complaint. The caller sets
' ComplaintID and RecordNo before the form loads. On load, the text box is filled from RecordNo,
' and the label and caption may be renamed from CompanyType.ini. Save writes the text box value to
' ServiceHistory through wp_Edit and then closes the form.
Option Strict On

Imports GalbetiaKey.clsDataStore
Imports GalbetiaKey.clsLogin

Namespace Organizer
Public Class frmRecordNo
    Implements ITransaction

    Private ws_RecordNumber As String
    Private wl_CompID As Long

    Public Property ComplaintID() As Long
        Get
            Return wl_CompID
        End Get
        Set(ByVal value As Long)
            wl_CompID = value
        End Set
    End Property

    Public Property RecordNo() As String
        Get
            Return ws_RecordNumber
        End Get
        Set(ByVal value As String)
            ws_RecordNumber = value
        End Set
    End Property

#Region " Interface Property "

    Private Function wf_IsValid() As Boolean Implements ITransaction.wf_Isvalid


    End Function

    Private Sub wp_Additem() Implements ITransaction.wp_Add


    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear


    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete


    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ls_SQL As String

        Try
            ' Single quotes are doubled so the text stays one SQL literal, e.g. O'Neil becomes
            ' 'O''Neil'. The Long ID needs no quoting, and every ServiceHistory row with that
            ' compID is updated.
            ls_SQL = "UPDATE ServiceHistory SET  svhRecordNo='" & txtRecordNo.Text.Replace("'", "''") & "' " & _
                    " WHERE compID=" & wl_CompID
            clsDataStore.Access.UpdateStatement(ls_SQL)

        Catch ex As Exception
            Throw

        Finally
            ls_SQL = Nothing

        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill


    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve


    End Sub

#End Region

    Private Sub frmRecordNo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            If bg_Laptop Then
                ' When the laptop flag is set, the toolstrip item at index 2 is disabled.
                tsRecordNo.Items(2).Enabled = False
            End If

            wp_SetTypeLabel()
            ' The text box is copied from the field only here, so RecordNo must be assigned before
            ' the form is shown.
            txtRecordNo.Text = ws_RecordNumber

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click

        Try
            ' wp_Edit rethrows update errors, so the form stays open and the error is shown here
            ' when the update fails.
            wp_Edit()
            Me.Close()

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

    Private Sub wp_SetTypeLabel()
        Dim ls_CustomerType As String

        ls_CustomerType = wf_ReadINI_CompanyType("RecordNo")
        ' The designer text stays unless the INI lookup returns a real name; the "<<Not Defined>>"
        ' default and blank results are both ignored.
        If ls_CustomerType <> "<<Not Defined>>" And Trim(ls_CustomerType) <> "" Then
            lblRecordNo.Text = Trim(ls_CustomerType)
            Me.Text = Trim(ls_CustomerType)
        End If

        ls_CustomerType = Nothing

    End Sub

    Private Function wf_ReadINI_CompanyType(ByVal SerialNo As String) As String
        Dim s As String = ""

        Try
            ' Reads the given key from the CompanyType section. On an error the message is shown
            ' and an empty string is returned, which wp_SetTypeLabel treats as undefined.
            s = INIReadWrite.INIRead(wf_ReadINI_DBPath() & "\CompanyType.ini", "CompanyType", SerialNo, "<<Not Defined>>")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")

        End Try

        Return s
    End Function

End Class
End Namespace
