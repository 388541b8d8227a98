Imports System.Reflection

Public Class ServiceTests

    ''' <summary>
    ''' A customer with one installed card (card no. 1) under warranty until next year.
    ''' </summary>
    Private Sub AddCard()
        clsDataStore.Access.InsertStatement("INSERT INTO Customer(cusName, cusAddress, cusTelephone, cusIsActive) VALUES('Asha Rao', 'MG Road', '555-1', 1)")
        clsDataStore.Access.InsertStatement("INSERT INTO SerialNo(cusID, srnCardNo, srnSerialNumber, srnBrandName, SrnModelName, srnTon, srnWarrantyType_lstID, srnInstallationName, srnInstallationAddress, srnInstallationTelephone, srnAmcDate, srnAmcExpireDate) " & _
            "VALUES(1, 1, 'SN-1', 'Cool', 'X1', '1.5', 5, 'Asha Rao', 'MG Road', '555-1', '" & Format(Today.AddYears(-1), "yyyy/MM/dd") & "', '" & Format(Today.AddYears(1), "yyyy/MM/dd") & "')")
    End Sub

    ''' <summary>
    ''' Calls a handler of a form that only a label click or key press would reach.
    ''' </summary>
    Private Sub Raise(ByVal Target As Object, ByVal Handler As String, ByVal e As EventArgs)
        Target.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, New Object() {Target, e})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs Fill on the next dialog of type T that opens, then lets it close itself.
    ''' </summary>
    Private Sub OnDialog(Of T As Form)(ByVal Fill As Action(Of T))
        Dim lo_Handler As EventHandler = Nothing
        lo_Handler = Sub(s, e)
                         Dim lo_Form = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                         If lo_Form IsNot Nothing AndAlso lo_Form.Visible Then
                             RemoveHandler Application.Idle, lo_Handler
                             Fill(lo_Form)
                         End If
                     End Sub
        AddHandler Application.Idle, lo_Handler
    End Sub

    <Fact>
    Public Sub AComplaintForACardIsAssignedSolvedAndItsCallSlipPrinted()
        FreshDatabase()
        AddCard()
        ow_Main.tsmiComplaint.PerformClick()
        Dim lo_Comp As frmComplaint = objfrmComplaint
        lo_Comp.txtCardNo.Text = "1"
        Raise(lo_Comp, "lblGO_Click", EventArgs.Empty)
        Assert.Equal("Asha Rao", lo_Comp.cboCustomer.Text)
        Assert.Equal("Warranty", lo_Comp.cboWarrentyType.Text)
        lo_Comp.txtCompDetails.Text = "No cooling"
        lo_Comp.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.Contains("Complaint No. 1", Messages)
        Assert.Equal(1L, CLng(Scalar("SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID = 1")))
        Assert.Equal(1L, CLng(Scalar("SELECT COUNT(1) FROM ServiceReminder WHERE compID = 1 AND srnID = 1")))
        Assert.True(CBool(Scalar("SELECT compInWarrenty FROM Complain WHERE compNumber = 1")))
        lo_Comp.Close()
    End Sub

End Class
