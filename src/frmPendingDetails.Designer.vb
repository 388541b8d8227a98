Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPendingDetails
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtPendingRemarks = New System.Windows.Forms.TextBox
        Me.epPendingDetails = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsPendingDetails = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblSolvedRemarks = New System.Windows.Forms.Label
        CType(Me.epPendingDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsPendingDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPendingRemarks
        '
        Me.txtPendingRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtPendingRemarks.Location = New System.Drawing.Point(101, 55)
        Me.txtPendingRemarks.MaxLength = 255
        Me.txtPendingRemarks.Multiline = True
        Me.txtPendingRemarks.Name = "txtPendingRemarks"
        Me.txtPendingRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPendingRemarks.Size = New System.Drawing.Size(190, 93)
        Me.txtPendingRemarks.TabIndex = 3
        '
        'epPendingDetails
        '
        Me.epPendingDetails.ContainerControl = Me
        '
        'tsPendingDetails
        '
        Me.tsPendingDetails.BackColor = System.Drawing.Color.White
        Me.tsPendingDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsPendingDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsPendingDetails.Location = New System.Drawing.Point(0, 0)
        Me.tsPendingDetails.Name = "tsPendingDetails"
        Me.tsPendingDetails.Size = New System.Drawing.Size(317, 36)
        Me.tsPendingDetails.TabIndex = 10
        Me.tsPendingDetails.Text = "Parameter"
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
        Me.tsbSave.Size = New System.Drawing.Size(35, 33)
        Me.tsbSave.Text = "Save"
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
        'lblSolvedRemarks
        '
        Me.lblSolvedRemarks.AutoSize = True
        Me.lblSolvedRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblSolvedRemarks.Location = New System.Drawing.Point(12, 58)
        Me.lblSolvedRemarks.Name = "lblSolvedRemarks"
        Me.lblSolvedRemarks.Size = New System.Drawing.Size(89, 13)
        Me.lblSolvedRemarks.TabIndex = 60
        Me.lblSolvedRemarks.Text = "Pending Remarks"
        '
        'frmPendingDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(317, 174)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblSolvedRemarks)
        Me.Controls.Add(Me.tsPendingDetails)
        Me.Controls.Add(Me.txtPendingRemarks)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPendingDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pending Details"
        CType(Me.epPendingDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsPendingDetails.ResumeLayout(False)
        Me.tsPendingDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPendingRemarks As System.Windows.Forms.TextBox
    Friend WithEvents epPendingDetails As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsPendingDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSolvedRemarks As System.Windows.Forms.Label
#End Region 
End Class
End Namespace
