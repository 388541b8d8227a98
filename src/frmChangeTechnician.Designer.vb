Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeTechnician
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
        Me.epChangeTechnician = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsChangeTechnician = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblAssignDate = New System.Windows.Forms.Label
        Me.dtpAssignDate = New System.Windows.Forms.DateTimePicker
        Me.lblTechnician = New System.Windows.Forms.Label
        Me.cboTechnician = New System.Windows.Forms.ComboBox
        CType(Me.epChangeTechnician, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsChangeTechnician.SuspendLayout()
        Me.SuspendLayout()
        '
        'epChangeTechnician
        '
        Me.epChangeTechnician.ContainerControl = Me
        '
        'tsChangeTechnician
        '
        Me.tsChangeTechnician.BackColor = System.Drawing.Color.White
        Me.tsChangeTechnician.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsChangeTechnician.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsChangeTechnician.Location = New System.Drawing.Point(0, 0)
        Me.tsChangeTechnician.Name = "tsChangeTechnician"
        Me.tsChangeTechnician.Size = New System.Drawing.Size(317, 36)
        Me.tsChangeTechnician.TabIndex = 20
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
        'lblAssignDate
        '
        Me.lblAssignDate.AutoSize = True
        Me.lblAssignDate.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignDate.Location = New System.Drawing.Point(12, 55)
        Me.lblAssignDate.Name = "lblAssignDate"
        Me.lblAssignDate.Size = New System.Drawing.Size(67, 13)
        Me.lblAssignDate.TabIndex = 0
        Me.lblAssignDate.Text = "Assign Date"
        '
        'dtpAssignDate
        '
        Me.dtpAssignDate.Location = New System.Drawing.Point(101, 52)
        Me.dtpAssignDate.Name = "dtpAssignDate"
        Me.dtpAssignDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpAssignDate.TabIndex = 1
        Me.dtpAssignDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAssignDate.CustomFormat = "dd/MM/yyyy"
        '
        'lblTechnician
        '
        Me.lblTechnician.AutoSize = True
        Me.lblTechnician.BackColor = System.Drawing.Color.Transparent
        Me.lblTechnician.Location = New System.Drawing.Point(12, 84)
        Me.lblTechnician.Name = "lblTechnician"
        Me.lblTechnician.Size = New System.Drawing.Size(67, 13)
        Me.lblTechnician.TabIndex = 2
        Me.lblTechnician.Text = "Technician *"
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
        'frmChangeTechnician
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(317, 120)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAssignDate)
        Me.Controls.Add(Me.dtpAssignDate)
        Me.Controls.Add(Me.lblTechnician)
        Me.Controls.Add(Me.cboTechnician)
        Me.Controls.Add(Me.tsChangeTechnician)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeTechnician"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Technician"
        CType(Me.epChangeTechnician, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsChangeTechnician.ResumeLayout(False)
        Me.tsChangeTechnician.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epChangeTechnician As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsChangeTechnician As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblAssignDate As System.Windows.Forms.Label
    Friend WithEvents dtpAssignDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTechnician As System.Windows.Forms.Label
    Friend WithEvents cboTechnician As System.Windows.Forms.ComboBox
End Class
End Namespace
