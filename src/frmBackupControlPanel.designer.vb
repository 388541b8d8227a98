Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupControlPanel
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
        Me.TlStrip = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator
        Me.tsbVerify = New System.Windows.Forms.ToolStripButton
        Me.tssVerify = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.pgBkpSettings = New System.Windows.Forms.PropertyGrid
        Me.TlStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlStrip
        '
        Me.TlStrip.AutoSize = False
        Me.TlStrip.BackColor = System.Drawing.Color.White
        Me.TlStrip.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TlStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.tssClose, Me.tsbVerify, Me.tssVerify, Me.btnClose})
        Me.TlStrip.Location = New System.Drawing.Point(0, 0)
        Me.TlStrip.Name = "TlStrip"
        Me.TlStrip.Size = New System.Drawing.Size(530, 38)
        Me.TlStrip.TabIndex = 131
        Me.TlStrip.Text = "ToolStrip"
        '
        'btnSave
        '
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 35)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssClose
        '
        Me.tssClose.Name = "tssClose"
        Me.tssClose.Size = New System.Drawing.Size(6, 38)
        '
        'tsbVerify
        '
        Me.tsbVerify.Image = My.Resources.Resources.finish_green_wizard
        Me.tsbVerify.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVerify.Name = "tsbVerify"
        Me.tsbVerify.Size = New System.Drawing.Size(39, 35)
        Me.tsbVerify.Text = "Verify"
        Me.tsbVerify.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssVerify
        '
        Me.tssVerify.Name = "tssVerify"
        Me.tssVerify.Size = New System.Drawing.Size(6, 38)
        Me.tssVerify.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 35)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'pgBkpSettings
        '
        Me.pgBkpSettings.CategoryForeColor = System.Drawing.Color.Black
        Me.pgBkpSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgBkpSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pgBkpSettings.HelpBackColor = System.Drawing.Color.White
        Me.pgBkpSettings.HelpForeColor = System.Drawing.Color.Black
        Me.pgBkpSettings.HelpVisible = False
        Me.pgBkpSettings.Location = New System.Drawing.Point(0, 38)
        Me.pgBkpSettings.Name = "pgBkpSettings"
        Me.pgBkpSettings.PropertySort = System.Windows.Forms.PropertySort.NoSort
        Me.pgBkpSettings.Size = New System.Drawing.Size(530, 159)
        Me.pgBkpSettings.TabIndex = 132
        Me.pgBkpSettings.ViewBackColor = System.Drawing.Color.White
        Me.pgBkpSettings.ViewForeColor = System.Drawing.Color.Black
        Me.pgBkpSettings.Visible = False
        '
        'frmBackupControlPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(530, 197)
        Me.Controls.Add(Me.pgBkpSettings)
        Me.Controls.Add(Me.TlStrip)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmBackupControlPanel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup"
        Me.TlStrip.ResumeLayout(False)
        Me.TlStrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TlStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssClose As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbVerify As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssVerify As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pgBkpSettings As System.Windows.Forms.PropertyGrid
End Class
End Namespace
