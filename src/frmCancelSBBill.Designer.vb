Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCancelSBBill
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
        Me.epCancelSBBill = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsCancelSBBill = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblCancelDate = New System.Windows.Forms.Label
        Me.dtpCancelDate = New System.Windows.Forms.DateTimePicker
        Me.lblCancelRemarks = New System.Windows.Forms.Label
        Me.txtCancelRemarks = New System.Windows.Forms.TextBox
        CType(Me.epCancelSBBill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsCancelSBBill.SuspendLayout()
        Me.SuspendLayout()
        '
        'epCancelSBBill
        '
        Me.epCancelSBBill.ContainerControl = Me
        '
        'tsCancelSBBill
        '
        Me.tsCancelSBBill.BackColor = System.Drawing.Color.White
        Me.tsCancelSBBill.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCancelSBBill.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsCancelSBBill.Location = New System.Drawing.Point(0, 0)
        Me.tsCancelSBBill.Name = "tsCancelSBBill"
        Me.tsCancelSBBill.Size = New System.Drawing.Size(317, 36)
        Me.tsCancelSBBill.TabIndex = 20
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
        'lblCancelDate
        '
        Me.lblCancelDate.AutoSize = True
        Me.lblCancelDate.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelDate.Location = New System.Drawing.Point(12, 55)
        Me.lblCancelDate.Name = "lblCancelDate"
        Me.lblCancelDate.Size = New System.Drawing.Size(67, 13)
        Me.lblCancelDate.TabIndex = 0
        Me.lblCancelDate.Text = "Cancel Date"
        '
        'dtpCancelDate
        '
        Me.dtpCancelDate.Location = New System.Drawing.Point(101, 52)
        Me.dtpCancelDate.Name = "dtpCancelDate"
        Me.dtpCancelDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpCancelDate.TabIndex = 1
        Me.dtpCancelDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCancelDate.CustomFormat = "dd/MM/yyyy"
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.AutoSize = True
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Location = New System.Drawing.Point(12, 84)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(46, 13)
        Me.lblCancelRemarks.TabIndex = 2
        Me.lblCancelRemarks.Text = "Reason *"
        '
        'txtCancelRemarks
        '
        Me.txtCancelRemarks.Location = New System.Drawing.Point(101, 81)
        Me.txtCancelRemarks.Name = "txtCancelRemarks"
        Me.txtCancelRemarks.Size = New System.Drawing.Size(190, 80)
        Me.txtCancelRemarks.TabIndex = 3
        Me.txtCancelRemarks.MaxLength = 255
        Me.txtCancelRemarks.Multiline = True
        Me.txtCancelRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'frmCancelSBBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(317, 180)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCancelDate)
        Me.Controls.Add(Me.dtpCancelDate)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.txtCancelRemarks)
        Me.Controls.Add(Me.tsCancelSBBill)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCancelSBBill"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cancel Bill"
        CType(Me.epCancelSBBill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsCancelSBBill.ResumeLayout(False)
        Me.tsCancelSBBill.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epCancelSBBill As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsCancelSBBill As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCancelDate As System.Windows.Forms.Label
    Friend WithEvents dtpCancelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents txtCancelRemarks As System.Windows.Forms.TextBox
End Class
End Namespace
