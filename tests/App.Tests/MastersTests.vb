''' <summary>
''' The Masters menu: each master form is opened from its menu item and saves, lists, edits and
''' deletes its records.
''' </summary>
Public Class MastersTests

    Private Shared Sub Menu(ByVal Item As ToolStripMenuItem)
        Item.PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Sub Click(ByVal Button As ToolStripButton)
        Button.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Picks the grid row whose second column holds Name, as a click on it does.
    ''' </summary>
    Private Shared Sub Pick(ByVal Grid As DataGridView, ByVal Name As String)
        For Each lo_Row As DataGridViewRow In Grid.Rows
            If CStr(lo_Row.Cells(1).Value) = Name Then
                Grid.CurrentCell = lo_Row.Cells(1)
                Grid.GetType().GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New DataGridViewCellEventArgs(1, lo_Row.Index)})
                Exit Sub
            End If
        Next
        Throw New Exception(Name & " is not in the list")
    End Sub

    <Fact>
    Public Sub ARegionIsAddedFoundEditedAndDeleted()
        FreshDatabase()
        Menu(ow_Main.tsmiRegions)
        Dim lo_Form = objfrmRegion
        lo_Form.txtName.Text = "North"
        Click(lo_Form.tsbSave)
        Assert.Contains("Record Saved!", Messages)
        lo_Form.txtSearchName.Text = "Nor"
        lo_Form.btnSearch.PerformClick()
        Assert.Equal(1, lo_Form.grdRegion.RowCount)
        Pick(lo_Form.grdRegion, "North")
        lo_Form.txtName.Text = "North Zone"
        Click(lo_Form.tsbSave)
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM Region WHERE regName = 'North Zone'"))
        Pick(lo_Form.grdRegion, "North Zone")
        TestSupport.Answer = DialogResult.Yes
        Click(lo_Form.tsbDelete)
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM Region"))
        lo_Form.Close()
    End Sub
End Class
