Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeWorkDoneDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tscngwrkdneDetails = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.dtpServiceDoneDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpServiceAssignedDate = New System.Windows.Forms.DateTimePicker()
        Me.cboEmpAssigned = New System.Windows.Forms.ComboBox()
        Me.cboEmpSolved = New System.Windows.Forms.ComboBox()
        Me.txtServiceDoneRemarks = New System.Windows.Forms.TextBox()
        Me.txtRecordNo = New System.Windows.Forms.TextBox()
        Me.lblAssignedDate = New System.Windows.Forms.Label()
        Me.lblAssignTo = New System.Windows.Forms.Label()
        Me.lblSolvedDate = New System.Windows.Forms.Label()
        Me.lblSolvedBy = New System.Windows.Forms.Label()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.lblRecordNo = New System.Windows.Forms.Label()
        Me.btnRefreshSolvedEmployee = New System.Windows.Forms.Button()
        Me.btnAddSolvedEmployee = New System.Windows.Forms.Button()
        Me.btnRefreshEmployee = New System.Windows.Forms.Button()
        Me.btnAddEmployee = New System.Windows.Forms.Button()
        Me.ttChangeWorkDoneDetails = New System.Windows.Forms.ToolTip(Me.components)
        Me.tscngwrkdneDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tscngwrkdneDetails
        '
        Me.tscngwrkdneDetails.BackColor = System.Drawing.Color.White
        Me.tscngwrkdneDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tscngwrkdneDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tscngwrkdneDetails.Location = New System.Drawing.Point(0, 0)
        Me.tscngwrkdneDetails.Name = "tscngwrkdneDetails"
        Me.tscngwrkdneDetails.Size = New System.Drawing.Size(405, 36)
        Me.tscngwrkdneDetails.TabIndex = 23
        Me.tscngwrkdneDetails.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = Global.My.Resources.Resources._New
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(32, 33)
        Me.tsbNew.Text = "New"
        Me.tsbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbNew.Visible = False
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        Me.tssNew.Visible = False
        '
        'tsbSave
        '
        Me.tsbSave.Image = Global.My.Resources.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(25, 33)
        Me.tsbSave.Text = "OK"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        Me.tssSave.Visible = False
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = Global.My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbDelete.Visible = False
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Image = Global.My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'dtpServiceDoneDate
        '
        Me.dtpServiceDoneDate.Checked = False
        Me.dtpServiceDoneDate.CustomFormat = ""
        Me.dtpServiceDoneDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpServiceDoneDate.Location = New System.Drawing.Point(105, 108)
        Me.dtpServiceDoneDate.Name = "dtpServiceDoneDate"
        Me.dtpServiceDoneDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpServiceDoneDate.TabIndex = 3
        '
        'dtpServiceAssignedDate
        '
        Me.dtpServiceAssignedDate.Checked = False
        Me.dtpServiceAssignedDate.CustomFormat = ""
        Me.dtpServiceAssignedDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpServiceAssignedDate.Location = New System.Drawing.Point(105, 54)
        Me.dtpServiceAssignedDate.Name = "dtpServiceAssignedDate"
        Me.dtpServiceAssignedDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpServiceAssignedDate.TabIndex = 1
        '
        'cboEmpAssigned
        '
        Me.cboEmpAssigned.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpAssigned.ForeColor = System.Drawing.Color.Black
        Me.cboEmpAssigned.FormattingEnabled = True
        Me.cboEmpAssigned.Location = New System.Drawing.Point(105, 81)
        Me.cboEmpAssigned.Name = "cboEmpAssigned"
        Me.cboEmpAssigned.Size = New System.Drawing.Size(168, 21)
        Me.cboEmpAssigned.TabIndex = 2
        Me.ttChangeWorkDoneDetails.SetToolTip(Me.cboEmpAssigned, "Assign To ")
        '
        'cboEmpSolved
        '
        Me.cboEmpSolved.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpSolved.ForeColor = System.Drawing.Color.Black
        Me.cboEmpSolved.FormattingEnabled = True
        Me.cboEmpSolved.Location = New System.Drawing.Point(105, 135)
        Me.cboEmpSolved.Name = "cboEmpSolved"
        Me.cboEmpSolved.Size = New System.Drawing.Size(168, 21)
        Me.cboEmpSolved.TabIndex = 4
        Me.ttChangeWorkDoneDetails.SetToolTip(Me.cboEmpSolved, "Solved By")
        '
        'txtServiceDoneRemarks
        '
        Me.txtServiceDoneRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceDoneRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtServiceDoneRemarks.Location = New System.Drawing.Point(105, 162)
        Me.txtServiceDoneRemarks.MaxLength = 255
        Me.txtServiceDoneRemarks.Multiline = True
        Me.txtServiceDoneRemarks.Name = "txtServiceDoneRemarks"
        Me.txtServiceDoneRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtServiceDoneRemarks.Size = New System.Drawing.Size(228, 83)
        Me.txtServiceDoneRemarks.TabIndex = 5
        Me.ttChangeWorkDoneDetails.SetToolTip(Me.txtServiceDoneRemarks, "Remark details")
        '
        'txtRecordNo
        '
        Me.txtRecordNo.ForeColor = System.Drawing.Color.Black
        Me.txtRecordNo.Location = New System.Drawing.Point(105, 251)
        Me.txtRecordNo.MaxLength = 10
        Me.txtRecordNo.Name = "txtRecordNo"
        Me.txtRecordNo.Size = New System.Drawing.Size(228, 21)
        Me.txtRecordNo.TabIndex = 6
        Me.ttChangeWorkDoneDetails.SetToolTip(Me.txtRecordNo, "Record No")
        '
        'lblAssignedDate
        '
        Me.lblAssignedDate.AutoSize = True
        Me.lblAssignedDate.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignedDate.Location = New System.Drawing.Point(12, 58)
        Me.lblAssignedDate.Name = "lblAssignedDate"
        Me.lblAssignedDate.Size = New System.Drawing.Size(76, 13)
        Me.lblAssignedDate.TabIndex = 325
        Me.lblAssignedDate.Text = "Assigned Date"
        '
        'lblAssignTo
        '
        Me.lblAssignTo.AutoSize = True
        Me.lblAssignTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignTo.Location = New System.Drawing.Point(12, 84)
        Me.lblAssignTo.Name = "lblAssignTo"
        Me.lblAssignTo.Size = New System.Drawing.Size(65, 13)
        Me.lblAssignTo.TabIndex = 326
        Me.lblAssignTo.Text = "Assigned To"
        '
        'lblSolvedDate
        '
        Me.lblSolvedDate.AutoSize = True
        Me.lblSolvedDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSolvedDate.Location = New System.Drawing.Point(12, 112)
        Me.lblSolvedDate.Name = "lblSolvedDate"
        Me.lblSolvedDate.Size = New System.Drawing.Size(65, 13)
        Me.lblSolvedDate.TabIndex = 327
        Me.lblSolvedDate.Text = "Solved Date"
        '
        'lblSolvedBy
        '
        Me.lblSolvedBy.AutoSize = True
        Me.lblSolvedBy.BackColor = System.Drawing.Color.Transparent
        Me.lblSolvedBy.Location = New System.Drawing.Point(12, 138)
        Me.lblSolvedBy.Name = "lblSolvedBy"
        Me.lblSolvedBy.Size = New System.Drawing.Size(54, 13)
        Me.lblSolvedBy.TabIndex = 328
        Me.lblSolvedBy.Text = "Solved By"
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Location = New System.Drawing.Point(12, 165)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 329
        Me.lblRemarks.Text = "Remarks"
        '
        'lblRecordNo
        '
        Me.lblRecordNo.AutoSize = True
        Me.lblRecordNo.BackColor = System.Drawing.Color.Transparent
        Me.lblRecordNo.Location = New System.Drawing.Point(12, 254)
        Me.lblRecordNo.Name = "lblRecordNo"
        Me.lblRecordNo.Size = New System.Drawing.Size(61, 13)
        Me.lblRecordNo.TabIndex = 330
        Me.lblRecordNo.Text = "Record No."
        '
        'btnRefreshSolvedEmployee
        '
        Me.btnRefreshSolvedEmployee.BackColor = System.Drawing.Color.Transparent
        Me.btnRefreshSolvedEmployee.Location = New System.Drawing.Point(311, 133)
        Me.btnRefreshSolvedEmployee.Name = "btnRefreshSolvedEmployee"
        Me.btnRefreshSolvedEmployee.Size = New System.Drawing.Size(22, 23)
        Me.btnRefreshSolvedEmployee.TabIndex = 334
        Me.btnRefreshSolvedEmployee.TabStop = False
        Me.btnRefreshSolvedEmployee.Text = "R"
        Me.ttChangeWorkDoneDetails.SetToolTip(Me.btnRefreshSolvedEmployee, "Refresh Employee List")
        Me.btnRefreshSolvedEmployee.UseVisualStyleBackColor = False
        Me.btnRefreshSolvedEmployee.Visible = False
        '
        'btnAddSolvedEmployee
        '
        Me.btnAddSolvedEmployee.BackColor = System.Drawing.Color.Transparent
        Me.btnAddSolvedEmployee.Location = New System.Drawing.Point(283, 133)
        Me.btnAddSolvedEmployee.Name = "btnAddSolvedEmployee"
        Me.btnAddSolvedEmployee.Size = New System.Drawing.Size(22, 23)
        Me.btnAddSolvedEmployee.TabIndex = 333
        Me.btnAddSolvedEmployee.TabStop = False
        Me.btnAddSolvedEmployee.Text = "+"
        Me.ttChangeWorkDoneDetails.SetToolTip(Me.btnAddSolvedEmployee, "Go to Employee master")
        Me.btnAddSolvedEmployee.UseVisualStyleBackColor = False
        Me.btnAddSolvedEmployee.Visible = False
        '
        'btnRefreshEmployee
        '
        Me.btnRefreshEmployee.BackColor = System.Drawing.Color.Transparent
        Me.btnRefreshEmployee.Location = New System.Drawing.Point(311, 79)
        Me.btnRefreshEmployee.Name = "btnRefreshEmployee"
        Me.btnRefreshEmployee.Size = New System.Drawing.Size(22, 23)
        Me.btnRefreshEmployee.TabIndex = 332
        Me.btnRefreshEmployee.TabStop = False
        Me.btnRefreshEmployee.Text = "R"
        Me.ttChangeWorkDoneDetails.SetToolTip(Me.btnRefreshEmployee, "Refresh Employee List")
        Me.btnRefreshEmployee.UseVisualStyleBackColor = False
        Me.btnRefreshEmployee.Visible = False
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.BackColor = System.Drawing.Color.Transparent
        Me.btnAddEmployee.Location = New System.Drawing.Point(283, 79)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(22, 23)
        Me.btnAddEmployee.TabIndex = 331
        Me.btnAddEmployee.TabStop = False
        Me.btnAddEmployee.Text = "+"
        Me.ttChangeWorkDoneDetails.SetToolTip(Me.btnAddEmployee, "Go to Employee master")
        Me.btnAddEmployee.UseVisualStyleBackColor = False
        Me.btnAddEmployee.Visible = False
        '
        'frmChangeWorkDoneDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(405, 291)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnRefreshSolvedEmployee)
        Me.Controls.Add(Me.btnAddSolvedEmployee)
        Me.Controls.Add(Me.btnRefreshEmployee)
        Me.Controls.Add(Me.btnAddEmployee)
        Me.Controls.Add(Me.lblRecordNo)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.lblSolvedBy)
        Me.Controls.Add(Me.lblSolvedDate)
        Me.Controls.Add(Me.lblAssignTo)
        Me.Controls.Add(Me.lblAssignedDate)
        Me.Controls.Add(Me.txtRecordNo)
        Me.Controls.Add(Me.txtServiceDoneRemarks)
        Me.Controls.Add(Me.cboEmpSolved)
        Me.Controls.Add(Me.cboEmpAssigned)
        Me.Controls.Add(Me.dtpServiceDoneDate)
        Me.Controls.Add(Me.dtpServiceAssignedDate)
        Me.Controls.Add(Me.tscngwrkdneDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeWorkDoneDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Work Done Details"
        Me.tscngwrkdneDetails.ResumeLayout(False)
        Me.tscngwrkdneDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tscngwrkdneDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpServiceDoneDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpServiceAssignedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboEmpAssigned As System.Windows.Forms.ComboBox
    Friend WithEvents cboEmpSolved As System.Windows.Forms.ComboBox
    Friend WithEvents txtServiceDoneRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtRecordNo As System.Windows.Forms.TextBox
    Friend WithEvents lblAssignedDate As System.Windows.Forms.Label
    Friend WithEvents lblAssignTo As System.Windows.Forms.Label
    Friend WithEvents lblSolvedDate As System.Windows.Forms.Label
    Friend WithEvents lblSolvedBy As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents lblRecordNo As System.Windows.Forms.Label
    Friend WithEvents btnRefreshSolvedEmployee As System.Windows.Forms.Button
    Friend WithEvents btnAddSolvedEmployee As System.Windows.Forms.Button
    Friend WithEvents btnRefreshEmployee As System.Windows.Forms.Button
    Friend WithEvents btnAddEmployee As System.Windows.Forms.Button
    Friend WithEvents ttChangeWorkDoneDetails As System.Windows.Forms.ToolTip

End Class
End Namespace
