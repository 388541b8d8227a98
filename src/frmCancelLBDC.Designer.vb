Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCancelLBDC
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
        Me.components = New System.ComponentModel.Container
        Me.tsCancel = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblCancelDate = New System.Windows.Forms.Label
        Me.dtpCancelDate = New System.Windows.Forms.DateTimePicker
        Me.lblCancelRemarks = New System.Windows.Forms.Label
        Me.txtCancelRemarks = New System.Windows.Forms.TextBox
        Me.epCancel = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsCancel.SuspendLayout()
        CType(Me.epCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsCancel
        '
        Me.tsCancel.BackColor = System.Drawing.Color.White
        Me.tsCancel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCancel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbClose})
        Me.tsCancel.Location = New System.Drawing.Point(0, 0)
        Me.tsCancel.Name = "tsCancel"
        Me.tsCancel.Size = New System.Drawing.Size(330, 36)
        Me.tsCancel.TabIndex = 0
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
        'lblCancelDate
        '
        Me.lblCancelDate.AutoSize = True
        Me.lblCancelDate.Location = New System.Drawing.Point(20, 56)
        Me.lblCancelDate.Name = "lblCancelDate"
        Me.lblCancelDate.Text = "Cancel Date"
        '
        'dtpCancelDate
        '
        Me.dtpCancelDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpCancelDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCancelDate.Location = New System.Drawing.Point(120, 52)
        Me.dtpCancelDate.Name = "dtpCancelDate"
        Me.dtpCancelDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpCancelDate.TabIndex = 1
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.AutoSize = True
        Me.lblCancelRemarks.Location = New System.Drawing.Point(20, 86)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Text = "Cancel Reason"
        '
        'txtCancelRemarks
        '
        Me.txtCancelRemarks.Location = New System.Drawing.Point(120, 83)
        Me.txtCancelRemarks.MaxLength = 255
        Me.txtCancelRemarks.Multiline = True
        Me.txtCancelRemarks.Name = "txtCancelRemarks"
        Me.txtCancelRemarks.Size = New System.Drawing.Size(190, 70)
        Me.txtCancelRemarks.TabIndex = 2
        '
        'epCancel
        '
        Me.epCancel.ContainerControl = Me
        '
        'frmCancelLBDC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(330, 170)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCancelDate)
        Me.Controls.Add(Me.dtpCancelDate)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.txtCancelRemarks)
        Me.Controls.Add(Me.tsCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCancelLBDC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cancel Delivery Challan"
        Me.tsCancel.ResumeLayout(False)
        Me.tsCancel.PerformLayout()
        CType(Me.epCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsCancel As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCancelDate As System.Windows.Forms.Label
    Friend WithEvents dtpCancelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents txtCancelRemarks As System.Windows.Forms.TextBox
    Friend WithEvents epCancel As System.Windows.Forms.ErrorProvider
End Class
End Namespace
