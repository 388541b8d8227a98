Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCardServiceDate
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
        Me.tsCardServiceDate = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblServiceDate = New System.Windows.Forms.Label
        Me.dtpServiceDate = New System.Windows.Forms.DateTimePicker
        Me.tsCardServiceDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsCardServiceDate
        '
        Me.tsCardServiceDate.BackColor = System.Drawing.Color.White
        Me.tsCardServiceDate.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCardServiceDate.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsCardServiceDate.Location = New System.Drawing.Point(0, 0)
        Me.tsCardServiceDate.Name = "tsCardServiceDate"
        Me.tsCardServiceDate.Size = New System.Drawing.Size(251, 36)
        Me.tsCardServiceDate.TabIndex = 22
        Me.tsCardServiceDate.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources._New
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
        Me.tsbSave.Image = My.Resources.Resources.Save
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
        Me.tsbDelete.Image = My.Resources.Resources.Delete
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
        Me.tsbClose.Image = My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblServiceDate
        '
        Me.lblServiceDate.AutoSize = True
        Me.lblServiceDate.BackColor = System.Drawing.Color.Transparent
        Me.lblServiceDate.Location = New System.Drawing.Point(25, 56)
        Me.lblServiceDate.Name = "lblServiceDate"
        Me.lblServiceDate.Size = New System.Drawing.Size(68, 13)
        Me.lblServiceDate.TabIndex = 321
        Me.lblServiceDate.Text = "Service Date"
        '
        'dtpServiceDate
        '
        Me.dtpServiceDate.Checked = False
        Me.dtpServiceDate.CustomFormat = ""
        Me.dtpServiceDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpServiceDate.Location = New System.Drawing.Point(116, 52)
        Me.dtpServiceDate.Name = "dtpServiceDate"
        Me.dtpServiceDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpServiceDate.TabIndex = 320
        '
        'frmCardServiceDate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(251, 100)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblServiceDate)
        Me.Controls.Add(Me.dtpServiceDate)
        Me.Controls.Add(Me.tsCardServiceDate)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCardServiceDate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Service Date"
        Me.tsCardServiceDate.ResumeLayout(False)
        Me.tsCardServiceDate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsCardServiceDate As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblServiceDate As System.Windows.Forms.Label
    Friend WithEvents dtpServiceDate As System.Windows.Forms.DateTimePicker
End Class
End Namespace
