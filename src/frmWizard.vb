Namespace Organizer
''' <summary>
''' First-run set-up, shown by the Lite splashes while there is no employee or no customer: the
''' first employee (who logs in with the Administrator profile) and the first customer. Finish
''' saves them and shows the main window; closing it otherwise ends the program, as the hidden
''' splash would.
''' </summary>
Public Class frmWizard
    Implements IMaster

    ''' <summary>
    ''' Set only after the transaction commits. Finish and FormClosing read it to choose between
    ''' showing the main window and ending the program.
    ''' </summary>
    Private wb_Done As Boolean

    ''' <summary>
    ''' A box inside a disabled group reports Enabled as False, so it counts as filled and its error
    ''' is cleared.
    ''' </summary>
    Private Function wf_Required(ByVal Box As TextBox, ByVal Message As String) As Boolean
        If Box.Enabled AndAlso Trim(Box.Text) = "" Then
            epWizard.SetError(Box, Message)
            Box.Focus()
            Return False
        End If
        epWizard.SetError(Box, "")
        Return True
    End Function

    ''' <summary>
    ''' The fields are checked bottom to top, so focus ends on the highest one that failed. Each
    ''' call still runs, so every error icon is refreshed.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        wf_Isvalid = wf_Required(txtCusName, "Please enter the Customer Name")
        wf_Isvalid = wf_Required(txtPassword, "Please enter a Password") And wf_Isvalid
        wf_Isvalid = wf_Required(txtLogin, "Please enter the Login ID") And wf_Isvalid
        wf_Isvalid = wf_Required(txtEmpName, "Please enter an Employee Name") And wf_Isvalid
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Dim TRN As New clsDataStore.Access.Transaction
        Try
            TRN.BeginTransaction()
            If grpEmployee.Enabled Then
                ' The first employee gets the fixed IDs 1 and proID 1. Both inserts share one
                ' transaction, so either both rows are saved or neither is.
                TRN.UpdateStatement("INSERT INTO Employee(empID,empName,empIsActive,empLogin,empPassword,proID,shwInservice) VALUES(1,?,?,?,?,1,?)", _
                                    Trim(txtEmpName.Text), True, Trim(txtLogin.Text), Trim(txtPassword.Text), True)
            End If
            If grpCustomer.Enabled Then
                TRN.InsertStatement("INSERT INTO Customer(cusName,cusAddress,cusTelephone,CusIsActive) VALUES(?,?,?,?)", _
                                    Trim(txtCusName.Text), Trim(txtCusAddress.Text), Trim(txtCusTelephone.Text), True)
            End If
            TRN.CommitTransaction()
            wb_Done = True
        Catch ex As Exception
            ' After a rollback, wb_Done stays False, so Finish leaves the wizard open for another
            ' try.
            TRN.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
    End Sub

    ''' <summary>
    ''' Only the parts whose table is still empty are asked for.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            ' Each group is enabled only while its table has no rows, so an existing employee or
            ' customer is neither asked for nor inserted again.
            grpEmployee.Enabled = CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(empID) FROM Employee ")) = 0
            grpCustomer.Enabled = CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(cusID) FROM Customer ")) = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
    End Sub

    Private Sub frmWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.GalbetiaLogo
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click
        Try
            If wf_Isvalid() = True Then
                wp_Add()
                If wb_Done = True Then
                    ' Close raises FormClosing, but wb_Done is already True, so the program keeps
                    ' running and the main window is then shown.
                    Me.Close()
                    ow_Main.Show()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ORGANiZER")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmWizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel, the window's close box and a failed save all end here with wb_Done False, which
        ' ends the whole program.
        If wb_Done = False Then Application.Exit()
    End Sub
End Class
End Namespace
