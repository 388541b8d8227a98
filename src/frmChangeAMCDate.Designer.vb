Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeAMCDate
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
        Me.tsChangeAMCDate = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.dtpAMCDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpAMCExpiryDate = New System.Windows.Forms.DateTimePicker()
        Me.lblAMCStartDate = New System.Windows.Forms.Label()
        Me.lblAMCExpiryDate = New System.Windows.Forms.Label()
        Me.tsChangeAMCDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsChangeAMCDate
        '
        Me.tsChangeAMCDate.BackColor = System.Drawing.Color.White
        Me.tsChangeAMCDate.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsChangeAMCDate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsChangeAMCDate.Location = New System.Drawing.Point(0, 0)
        Me.tsChangeAMCDate.Name = "tsChangeAMCDate"
        Me.tsChangeAMCDate.Size = New System.Drawing.Size(263, 36)
        Me.tsChangeAMCDate.TabIndex = 24
        Me.tsChangeAMCDate.Text = "Parameter"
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
        'dtpAMCDate
        '
        Me.dtpAMCDate.Checked = False
        Me.dtpAMCDate.CustomFormat = ""
        Me.dtpAMCDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAMCDate.Location = New System.Drawing.Point(123, 55)
        Me.dtpAMCDate.Name = "dtpAMCDate"
        Me.dtpAMCDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpAMCDate.TabIndex = 317
        '
        'dtpAMCExpiryDate
        '
        Me.dtpAMCExpiryDate.Checked = False
        Me.dtpAMCExpiryDate.CustomFormat = ""
        Me.dtpAMCExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAMCExpiryDate.Location = New System.Drawing.Point(123, 82)
        Me.dtpAMCExpiryDate.Name = "dtpAMCExpiryDate"
        Me.dtpAMCExpiryDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpAMCExpiryDate.TabIndex = 318
        '
        'lblAMCStartDate
        '
        Me.lblAMCStartDate.AutoSize = True
        Me.lblAMCStartDate.BackColor = System.Drawing.Color.Transparent
        Me.lblAMCStartDate.Location = New System.Drawing.Point(12, 59)
        Me.lblAMCStartDate.Name = "lblAMCStartDate"
        Me.lblAMCStartDate.Size = New System.Drawing.Size(82, 13)
        Me.lblAMCStartDate.TabIndex = 319
        Me.lblAMCStartDate.Text = "AMC Start Date"
        '
        'lblAMCExpiryDate
        '
        Me.lblAMCExpiryDate.AutoSize = True
        Me.lblAMCExpiryDate.BackColor = System.Drawing.Color.Transparent
        Me.lblAMCExpiryDate.Location = New System.Drawing.Point(12, 86)
        Me.lblAMCExpiryDate.Name = "lblAMCExpiryDate"
        Me.lblAMCExpiryDate.Size = New System.Drawing.Size(88, 13)
        Me.lblAMCExpiryDate.TabIndex = 320
        Me.lblAMCExpiryDate.Text = "AMC Expiry Date"
        '
        'frmChangeAMCDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(263, 126)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAMCExpiryDate)
        Me.Controls.Add(Me.lblAMCStartDate)
        Me.Controls.Add(Me.dtpAMCExpiryDate)
        Me.Controls.Add(Me.dtpAMCDate)
        Me.Controls.Add(Me.tsChangeAMCDate)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeAMCDate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change AMC Date"
        Me.tsChangeAMCDate.ResumeLayout(False)
        Me.tsChangeAMCDate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsChangeAMCDate As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpAMCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpAMCExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAMCStartDate As System.Windows.Forms.Label
    Friend WithEvents lblAMCExpiryDate As System.Windows.Forms.Label
End Class
End Namespace
