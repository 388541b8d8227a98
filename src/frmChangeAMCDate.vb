' Edits a start and expiry date pair in a small dialog. The caller fills AMCDate and AMCExpiryDate
' with date text before showing the form. Load moves that text into two date pickers and, for
' license types other than Buy and FreeTrial, caps both pickers against the license expiry. Moving
' the start picker resets the expiry to one year less a day. Save copies both dates back as text
' into objfrmCardNo and closes, while Close leaves that form untouched.
Option Explicit On
Namespace Organizer
Public Class frmChangeAMCDate
    Implements ITransaction

    Private ws_AMCDate As String
    Private ws_AMCExpiryDate As String

    ''' <summary>
    ''' Load reads this through CDate, so the text must parse as a date under the current culture.
    ''' </summary>
    Public Property AMCDate() As String
        Get
            Return ws_AMCDate
        End Get
        Set(ByVal value As String)
            ws_AMCDate = value
        End Set
    End Property

    Public Property AMCExpiryDate() As String
        Get
            Return ws_AMCExpiryDate
        End Get
        Set(ByVal value As String)
            ws_AMCExpiryDate = value
        End Set
    End Property

    Private Function Wf_IsValid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub
    Private Sub frmChangeAMCDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Setting the start raises ValueChanged, which recomputes the expiry, so the stored
            ' expiry must be assigned after it. An empty or non-date string throws here and skips
            ' the caps below.
            dtpAMCDate.Value = CDate(ws_AMCDate)
            dtpAMCExpiryDate.Value = CDate(ws_AMCExpiryDate)

            ' Here the start may fall at most 30 days past the license expiry, and the expiry at
            ' most three years past it.
            If lg_LicenseType <> eLicenseType.Buy And lg_LicenseType <> eLicenseType.FreeTrial Then
                dtpAMCDate.MaxDate = DateAdd(DateInterval.Day, 30, CDate(og_License.ExpiryDate))
                dtpAMCExpiryDate.MaxDate = DateAdd(DateInterval.Year, 3, CDate(og_License.ExpiryDate))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            ' CStr on a date with no time part gives only the short date text for the current
            ' culture.
            objfrmCardNo.txtAMCDate.Text = CStr(dtpAMCDate.Value.Date)
            objfrmCardNo.txtAMCExpiryDate.Text = CStr(dtpAMCExpiryDate.Value.Date)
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

    Private Sub dtpAMCDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAMCDate.ValueChanged
        Try
            ' The expiry is built in two steps, with the second reading the picker back, so a
            ' start on the 15th gives the 14th of that month a year later. A result beyond the
            ' expiry picker's MaxDate throws, and the message box shows instead.
            dtpAMCExpiryDate.Value = DateAdd(DateInterval.Year, 1, dtpAMCDate.Value.Date)
            dtpAMCExpiryDate.Value = DateAdd(DateInterval.Day, -1, dtpAMCExpiryDate.Value.Date)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub
End Class
End Namespace
