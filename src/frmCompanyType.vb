' Shows three serial-number labels read from the CompanyType section of a CompanyType.ini file,
' and lets the user change and save them. On load each text box is filled from the ini file, and
' editions 2 and 3 hide the second and third fields. Save runs wp_Edit. wp_Edit rejects the input
' if any box contains a listed symbol. Otherwise it trims the three values and writes them in
' order. Reading and writing choose the file's folder by the same test: the application path when
' the edition is 5 or the license type is 3, otherwise the folder returned by wf_ReadINI_DBPath.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Namespace Organizer
Public Class frmCompanyType
    Implements IMaster

#Region "Implements Methods"

    ''' <summary>
    ''' With no assignment or Return in its body, this function yields the Boolean default, False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    ''' <summary>
    ''' Writes SrNo1, SrNo2 and SrNo3 one at a time, so a failure on SrNo2 leaves SrNo1 already
    ''' changed in the file and SrNo3 as it was. Hidden fields are still written, which puts their
    ''' loaded values back trimmed. A key that was missing on load shows "&lt;&lt;Not
    ''' Defined&gt;&gt;". That text contains none of the rejected symbols, so saving stores it in
    ''' the file as the real value.
    ''' </summary>
    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Dim SrNo1 As String
        Dim SrNo2 As String
        Dim SrNo3 As String

        Try

            ' Validation runs on the raw text, before spaces are trimmed.
            If wf_CheckValidSerialNo() Then

                ' A single quote is written as typed, as frmCardNo writes these keys: the ini
                ' file is not SQL.
                SrNo1 = Trim(txtSr1.Text)
                ' Trim strips only outer spaces: " A 1 " is stored as "A 1", and a box holding
                ' only spaces is stored as an empty value.
                SrNo2 = Trim(txtSr2.Text)
                SrNo3 = Trim(txtSr3.Text)

                ' A write that fails passes its error to the Catch below, which skips the
                ' remaining writes and the Saved message.
                wf_WriteINI_ComapnyType("SrNo1", SrNo1)
                wf_WriteINI_ComapnyType("SrNo2", SrNo2)
                wf_WriteINI_ComapnyType("SrNo3", SrNo3)

                ' Reached only after all three writes have returned.
                MsgBox("Settings Saved", MsgBoxStyle.Information, "ORGANiZER")
            Else
                ' Shown when any of the three boxes holds a rejected symbol; in that case nothing
                ' is written.
                MsgBox("Please avoid the use of any Special Symbol", MsgBoxStyle.Critical, "ORGANiZER")
            End If


        Catch ex As Exception
            ' Receives write errors rethrown by wf_WriteINI_ComapnyType. wf_CheckValidSerialNo
            ' handles its own errors and does not raise them here.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            SrNo1 = Nothing
            SrNo2 = Nothing
            SrNo3 = Nothing
        End Try

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

#Region "Event"

    ''' <summary>
    ''' The three keys are read before any field is hidden, so hidden boxes still hold the file's
    ''' values. If a read fails, wf_ReadINI_CompanyType shows the message itself and the box gets an
    ''' empty string.
    ''' </summary>
    Private Sub frmCompanyType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo

            txtSr1.Text = wf_ReadINI_CompanyType("SrNo1")

            txtSr2.Text = wf_ReadINI_CompanyType("SrNo2")

            txtSr3.Text = wf_ReadINI_CompanyType("SrNo3")

            ' Edition 1 shows all three fields, and editions 2 and 3 hide fields 2 and 3. Any
            ' other edition, such as 5, matches no case and leaves all three visible.
            Select Case lg_Edition
                Case 1, 2, 3
                    Select Case lg_Edition
                        Case 1
                        Case 2
                            lblSr2.Visible = False
                            lblSr3.Visible = False
                            txtSr2.Visible = False
                            txtSr3.Visible = False
                        Case 3
                            lblSr2.Visible = False
                            lblSr3.Visible = False
                            txtSr2.Visible = False
                            txtSr3.Visible = False
                    End Select

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    ''' <summary>
    ''' wp_Edit catches its own errors, so this Catch only sees what escapes that handler.
    ''' </summary>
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

#End Region

#Region "Private Function"
    ''' <summary>
    ''' Returns "&lt;&lt;Not Defined&gt;&gt;" when the key is absent. If the read throws, it returns
    ''' "" because the assignment before the Try still holds. For example, edition 5 with license 1
    ''' reads from the application path, edition 2 with license 3 also reads from the application
    ''' path, and edition 2 with license 1 reads from the database folder.
    ''' </summary>
    Private Function wf_ReadINI_CompanyType(ByVal SerialNo As String) As String
        wf_ReadINI_CompanyType = ""
        Try
            If lg_Edition = 5 Or lg_LicenseType = 3 Then
                wf_ReadINI_CompanyType = INIReadWrite.INIRead(sl_ApplicationPath & "\CompanyType.ini", "CompanyType", SerialNo, "<<Not Defined>>")

            Else
                wf_ReadINI_CompanyType = INIReadWrite.INIRead(wf_ReadINI_DBPath() & "\CompanyType.ini", "CompanyType", SerialNo, "<<Not Defined>>")

            End If

            Return wf_ReadINI_CompanyType

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function
    ''' <summary>
    ''' Checks the untrimmed text of all three boxes, hidden ones included, against a fixed list of
    ''' symbols. It returns False when any box holds any of them and True otherwise. For example,
    ''' "AB-12" fails at the "-" test. Characters not in the list, such as "&lt;", "&gt;", quotes
    ''' and spaces, pass. Because every branch gives the same result, the order of the ElseIf tests
    ''' does not change the outcome.
    ''' </summary>
    Private Function wf_CheckValidSerialNo() As Boolean
        Try
            wf_CheckValidSerialNo = True

            If (txtSr1.Text.Contains(".")) Or (txtSr2.Text.Contains(".")) Or (txtSr3.Text.Contains(".")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("&")) Or (txtSr2.Text.Contains("&")) Or (txtSr3.Text.Contains("&")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("/")) Or (txtSr2.Text.Contains("/")) Or (txtSr3.Text.Contains("/")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("*")) Or (txtSr2.Text.Contains("*")) Or (txtSr3.Text.Contains("*")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("@")) Or (txtSr2.Text.Contains("@")) Or (txtSr3.Text.Contains("@")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("#")) Or (txtSr2.Text.Contains("#")) Or (txtSr3.Text.Contains("#")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("$")) Or (txtSr2.Text.Contains("$")) Or (txtSr3.Text.Contains("$")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("!")) Or (txtSr2.Text.Contains("!")) Or (txtSr3.Text.Contains("!")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("%")) Or (txtSr2.Text.Contains("%")) Or (txtSr3.Text.Contains("%")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("^")) Or (txtSr2.Text.Contains("^")) Or (txtSr3.Text.Contains("^")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("(")) Or (txtSr2.Text.Contains("(")) Or (txtSr3.Text.Contains("(")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains(")")) Or (txtSr2.Text.Contains(")")) Or (txtSr3.Text.Contains(")")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("-")) Or (txtSr2.Text.Contains("-")) Or (txtSr3.Text.Contains("-")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("+")) Or (txtSr2.Text.Contains("+")) Or (txtSr3.Text.Contains("+")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("=")) Or (txtSr2.Text.Contains("=")) Or (txtSr3.Text.Contains("=")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("[")) Or (txtSr2.Text.Contains("[")) Or (txtSr3.Text.Contains("[")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("]")) Or (txtSr2.Text.Contains("]")) Or (txtSr3.Text.Contains("]")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("{")) Or (txtSr2.Text.Contains("{")) Or (txtSr3.Text.Contains("{")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("}")) Or (txtSr2.Text.Contains("}")) Or (txtSr3.Text.Contains("}")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("\")) Or (txtSr2.Text.Contains("\")) Or (txtSr3.Text.Contains("\")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("|")) Or (txtSr2.Text.Contains("|")) Or (txtSr3.Text.Contains("|")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains(";")) Or (txtSr2.Text.Contains(";")) Or (txtSr3.Text.Contains(";")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains(":")) Or (txtSr2.Text.Contains(":")) Or (txtSr3.Text.Contains(":")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains(",")) Or (txtSr2.Text.Contains(",")) Or (txtSr3.Text.Contains(",")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("?")) Or (txtSr2.Text.Contains("?")) Or (txtSr3.Text.Contains("?")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("`")) Or (txtSr2.Text.Contains("`")) Or (txtSr3.Text.Contains("`")) Then
                wf_CheckValidSerialNo = False
            ElseIf (txtSr1.Text.Contains("~")) Or (txtSr2.Text.Contains("~")) Or (txtSr3.Text.Contains("~")) Then
                wf_CheckValidSerialNo = False
            End If

            If wf_CheckValidSerialNo = False Then
                wf_CheckValidSerialNo = False
            Else
                wf_CheckValidSerialNo = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Function
    ''' <summary>
    ''' Writes one key to the same file wf_ReadINI_CompanyType reads from. Any exception is passed
    ''' back to the caller.
    ''' </summary>
    Private Sub wf_WriteINI_ComapnyType(ByVal SerialNo As String, ByVal SerialName As String)
        Try
            ' This test must stay the same as the one in wf_ReadINI_CompanyType. If the two
            ' differ, values are saved to one file and loaded from another.
            If lg_Edition = 5 Or lg_LicenseType = 3 Then
                INIReadWrite.INIWrite(sl_ApplicationPath & "\CompanyType.ini", "CompanyType", SerialNo, SerialName)
            Else
                INIReadWrite.INIWrite(wf_ReadINI_DBPath() & "\CompanyType.ini", "CompanyType", SerialNo, SerialName)
            End If
        Catch ex As Exception
            ' A bare Throw rethrows the exception with its stack trace intact, so wp_Edit's Catch
            ' shows the original message.
            Throw
        End Try
    End Sub
#End Region

End Class
End Namespace
