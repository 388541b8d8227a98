' Lets the user pick a service reminder date and writes it into the DataTable the caller assigns
' to ServiceReminder, changing that table in place. StaticID selects the mode: zero adds a row on
' save, while any other value is the key of an existing row whose date is loaded on open and
' overwritten on save. Set both properties before the form loads, because Load reads StaticID.
Namespace Organizer
Public Class frmCardServiceDate
    Implements ITransaction

    Private odt_SerRemind As New DataTable
    Private wl_StaticID As Long

    Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal Value As Long)
            wl_StaticID = Value
        End Set
    End Property

    Property ServiceReminder() As DataTable
        Get
            Return odt_SerRemind
        End Get
        Set(ByVal Value As DataTable)
            odt_SerRemind = Value
        End Set
    End Property


#Region " Interface "

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_Row As DataRow
        Dim ol_val As Long

        ' NewRow takes the table's schema, and columns not set here keep their defaults once
        ' Rows.Add attaches the row.
        odr_Row = odt_SerRemind.NewRow
        Try
            odr_Row("svrDate") = dtpServiceDate.Value.Date
            odt_SerRemind.Rows.Add(odr_Row)
            Me.Close()

            ' Renumbers StaticCount across the whole table in row order, counting only rows whose
            ' IsDeleted is False; rows flagged False, True, False get 1, unchanged, 2.
            For Each odr As Object In odt_SerRemind.Rows
                If odr("IsDeleted") = False Then
                    ol_val = ol_val + 1
                    odr.Item("StaticCount") = ol_val
                End If
            Next


        Catch Exp As Exception
            MsgBox(Exp.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr_Row = Nothing
            ol_val = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim obj_Row As DataRow
        Dim ol_Index As Long

        ' Find searches the table's primary key, so the table must have one; if no row matches,
        ' the indexing below throws and the error shows in a message box while the form stays
        ' open.
        obj_Row = odt_SerRemind.Rows.Find(wl_StaticID)
        Try
            ol_Index = odt_SerRemind.Rows.IndexOf(obj_Row)
            With odt_SerRemind
                .Rows(ol_Index)("svrDate") = dtpServiceDate.Value.Date
            End With
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            ol_Index = Nothing
            obj_Row = Nothing

        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Dim odr As DataRow
        odr = odt_SerRemind.Rows.Find(wl_StaticID)
        Try
            dtpServiceDate.Value = odr.Item("svrDate")

        Catch oExc As Exception
            MsgBox(oExc.Message, MsgBoxStyle.Critical, "ORGANiZER")
        Finally
            odr = Nothing
        End Try
    End Sub

#End Region

#Region "Form"

    Private Sub frmCardServiceDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If wl_StaticID > 0 Then
                wp_Retrieve()
            End If

            ' License types 0 and 4 leave the picker unlimited; any other type caps it at three
            ' years after the license expiry date.
            If lg_LicenseType <> 4 And lg_LicenseType <> 0 Then
                dtpServiceDate.MaxDate = DateAdd(DateInterval.Year, 3, og_License.ExpiryDate)
            End If
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' Zero means a new reminder; any other value is treated as the key of an existing row.
            If wl_StaticID = 0 Then
                wp_Add()
            Else
                wp_Edit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

#End Region

End Class
End Namespace
