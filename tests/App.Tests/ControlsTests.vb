''' <summary>
''' The Infragistics controls as the program's forms use them (frmEmployee).
''' </summary>
Public Class ControlsTests

    <Fact>
    Public Sub ALoginThatExistsShowsTheLoginTabAndTheSearchBoxOpensAndCloses()
        FreshDatabase()
        ow_Main.tsmiEmployee.PerformClick()
        Application.DoEvents()
        Dim lo_Form As frmEmployee = objfrmEmployee
        lo_Form.uttcemployee.Tabs(0).Selected = True
        lo_Form.txtName.Text = "Ravi"
        lo_Form.txtLogin.Text = "Admin"
        ' Saving under the login "Admin" is refused in a fresh database. The form switches to the
        ' second tab and hides the first, and no Employee row for Ravi is written.
        lo_Form.tsbSave.PerformClick()
        Application.DoEvents()
        Assert.True(lo_Form.uttcemployee.Tabs(1).TabPage.Visible)
        Assert.False(lo_Form.uttcemployee.Tabs(0).TabPage.Visible)
        Assert.Equal(0L, CLng(Scalar("SELECT COUNT(*) FROM Employee WHERE empName = 'Ravi'")))

        ' The collapsed height is read first so the test can check that collapsing again restores
        ' it exactly. Expanding must set the height to ExpandedSize.Height.
        Dim ll_Collapsed As Integer = lo_Form.uegbEmpSearch.Height
        lo_Form.uegbEmpSearch.Expanded = True
        Assert.Equal(lo_Form.uegbEmpSearch.ExpandedSize.Height, lo_Form.uegbEmpSearch.Height)
        lo_Form.uegbEmpSearch.Expanded = False
        Assert.Equal(ll_Collapsed, lo_Form.uegbEmpSearch.Height)
        lo_Form.Close()
    End Sub
End Class
