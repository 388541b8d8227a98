Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSolvedDetails
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.epSolvedDetails = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsSolvedDetails = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblSolvedDate = New System.Windows.Forms.Label
        Me.dtpSolvedDate = New System.Windows.Forms.DateTimePicker
        Me.lblTechnician = New System.Windows.Forms.Label
        Me.cboTechnician = New System.Windows.Forms.ComboBox
        Me.lblWorkDone = New System.Windows.Forms.Label
        Me.txtWorkDone = New System.Windows.Forms.TextBox
        Me.lblRecordNo = New System.Windows.Forms.Label
        Me.txtRecordNo = New System.Windows.Forms.TextBox
        CType(Me.epSolvedDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsSolvedDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'epSolvedDetails
        '
        Me.epSolvedDetails.ContainerControl = Me
        '
        'tsSolvedDetails
        '
        Me.tsSolvedDetails.BackColor = System.Drawing.Color.White
        Me.tsSolvedDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSolvedDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsSolvedDetails.Location = New System.Drawing.Point(0, 0)
        Me.tsSolvedDetails.Name = "tsSolvedDetails"
        Me.tsSolvedDetails.Size = New System.Drawing.Size(317, 36)
        Me.tsSolvedDetails.TabIndex = 20
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(35, 33)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbDelete.Visible = False
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Image = My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
        '
        'lblSolvedDate
        '
        Me.lblSolvedDate.AutoSize = True
        Me.lblSolvedDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSolvedDate.Location = New System.Drawing.Point(12, 55)
        Me.lblSolvedDate.Name = "lblSolvedDate"
        Me.lblSolvedDate.Size = New System.Drawing.Size(67, 13)
        Me.lblSolvedDate.TabIndex = 0
        Me.lblSolvedDate.Text = "Solved Date"
        '
        'dtpSolvedDate
        '
        Me.dtpSolvedDate.Location = New System.Drawing.Point(101, 52)
        Me.dtpSolvedDate.Name = "dtpSolvedDate"
        Me.dtpSolvedDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpSolvedDate.TabIndex = 1
        Me.dtpSolvedDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSolvedDate.CustomFormat = "dd/MM/yyyy"
        '
        'lblTechnician
        '
        Me.lblTechnician.AutoSize = True
        Me.lblTechnician.BackColor = System.Drawing.Color.Transparent
        Me.lblTechnician.Location = New System.Drawing.Point(12, 84)
        Me.lblTechnician.Name = "lblTechnician"
        Me.lblTechnician.Size = New System.Drawing.Size(67, 13)
        Me.lblTechnician.TabIndex = 2
        Me.lblTechnician.Text = "Solved By *"
        '
        'cboTechnician
        '
        Me.cboTechnician.Location = New System.Drawing.Point(101, 81)
        Me.cboTechnician.Name = "cboTechnician"
        Me.cboTechnician.Size = New System.Drawing.Size(190, 21)
        Me.cboTechnician.TabIndex = 3
        Me.cboTechnician.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTechnician.FormattingEnabled = True
        '
        'lblWorkDone
        '
        Me.lblWorkDone.AutoSize = True
        Me.lblWorkDone.BackColor = System.Drawing.Color.Transparent
        Me.lblWorkDone.Location = New System.Drawing.Point(12, 113)
        Me.lblWorkDone.Name = "lblWorkDone"
        Me.lblWorkDone.Size = New System.Drawing.Size(60, 13)
        Me.lblWorkDone.TabIndex = 4
        Me.lblWorkDone.Text = "Work Done *"
        '
        'txtWorkDone
        '
        Me.txtWorkDone.Location = New System.Drawing.Point(101, 110)
        Me.txtWorkDone.Name = "txtWorkDone"
        Me.txtWorkDone.Size = New System.Drawing.Size(190, 80)
        Me.txtWorkDone.TabIndex = 5
        Me.txtWorkDone.MaxLength = 255
        Me.txtWorkDone.Multiline = True
        Me.txtWorkDone.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lblRecordNo
        '
        Me.lblRecordNo.AutoSize = True
        Me.lblRecordNo.BackColor = System.Drawing.Color.Transparent
        Me.lblRecordNo.Location = New System.Drawing.Point(12, 199)
        Me.lblRecordNo.Name = "lblRecordNo"
        Me.lblRecordNo.Size = New System.Drawing.Size(60, 13)
        Me.lblRecordNo.TabIndex = 6
        Me.lblRecordNo.Text = "Record No."
        '
        'txtRecordNo
        '
        Me.txtRecordNo.Location = New System.Drawing.Point(101, 196)
        Me.txtRecordNo.Name = "txtRecordNo"
        Me.txtRecordNo.Size = New System.Drawing.Size(190, 21)
        Me.txtRecordNo.TabIndex = 7
        Me.txtRecordNo.MaxLength = 50
        '
        'frmSolvedDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(317, 230)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblSolvedDate)
        Me.Controls.Add(Me.dtpSolvedDate)
        Me.Controls.Add(Me.lblTechnician)
        Me.Controls.Add(Me.cboTechnician)
        Me.Controls.Add(Me.lblWorkDone)
        Me.Controls.Add(Me.txtWorkDone)
        Me.Controls.Add(Me.lblRecordNo)
        Me.Controls.Add(Me.txtRecordNo)
        Me.Controls.Add(Me.tsSolvedDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSolvedDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Solved Details"
        CType(Me.epSolvedDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsSolvedDetails.ResumeLayout(False)
        Me.tsSolvedDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epSolvedDetails As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsSolvedDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSolvedDate As System.Windows.Forms.Label
    Friend WithEvents dtpSolvedDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTechnician As System.Windows.Forms.Label
    Friend WithEvents cboTechnician As System.Windows.Forms.ComboBox
    Friend WithEvents lblWorkDone As System.Windows.Forms.Label
    Friend WithEvents txtWorkDone As System.Windows.Forms.TextBox
    Friend WithEvents lblRecordNo As System.Windows.Forms.Label
    Friend WithEvents txtRecordNo As System.Windows.Forms.TextBox
End Class
End Namespace
