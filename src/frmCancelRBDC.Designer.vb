Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCancelRBDC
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
        Me.tsCancelRBDC = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblCancelDate = New System.Windows.Forms.Label
        Me.dtpCancelDate = New System.Windows.Forms.DateTimePicker
        Me.lblCancelRemarks = New System.Windows.Forms.Label
        Me.txtCancelRemarks = New System.Windows.Forms.TextBox
        Me.epCancel = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsCancelRBDC.SuspendLayout()
        CType(Me.epCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsCancelRBDC
        '
        Me.tsCancelRBDC.BackColor = System.Drawing.Color.White
        Me.tsCancelRBDC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCancelRBDC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsCancelRBDC.Location = New System.Drawing.Point(0, 0)
        Me.tsCancelRBDC.Name = "tsCancelRBDC"
        Me.tsCancelRBDC.Size = New System.Drawing.Size(344, 36)
        Me.tsCancelRBDC.TabIndex = 3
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
        'lblCancelDate
        '
        Me.lblCancelDate.AutoSize = True
        Me.lblCancelDate.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelDate.Location = New System.Drawing.Point(12, 55)
        Me.lblCancelDate.Name = "lblCancelDate"
        Me.lblCancelDate.Size = New System.Drawing.Size(79, 13)
        Me.lblCancelDate.TabIndex = 4
        Me.lblCancelDate.Text = "Cancelled Date"
        '
        'dtpCancelDate
        '
        Me.dtpCancelDate.CustomFormat = ""
        Me.dtpCancelDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCancelDate.Location = New System.Drawing.Point(112, 51)
        Me.dtpCancelDate.Name = "dtpCancelDate"
        Me.dtpCancelDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpCancelDate.TabIndex = 0
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.AutoSize = True
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Location = New System.Drawing.Point(12, 82)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(92, 13)
        Me.lblCancelRemarks.TabIndex = 5
        Me.lblCancelRemarks.Text = "Cancelled Reason"
        '
        'txtCancelRemarks
        '
        Me.txtCancelRemarks.Location = New System.Drawing.Point(112, 79)
        Me.txtCancelRemarks.MaxLength = 255
        Me.txtCancelRemarks.Multiline = True
        Me.txtCancelRemarks.Name = "txtCancelRemarks"
        Me.txtCancelRemarks.Size = New System.Drawing.Size(210, 66)
        Me.txtCancelRemarks.TabIndex = 1
        '
        'epCancel
        '
        Me.epCancel.ContainerControl = Me
        '
        'frmCancelRBDC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(344, 162)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtCancelRemarks)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.dtpCancelDate)
        Me.Controls.Add(Me.lblCancelDate)
        Me.Controls.Add(Me.tsCancelRBDC)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCancelRBDC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RB - Cancel Delivery Challan"
        Me.tsCancelRBDC.ResumeLayout(False)
        Me.tsCancelRBDC.PerformLayout()
        CType(Me.epCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsCancelRBDC As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCancelDate As System.Windows.Forms.Label
    Friend WithEvents dtpCancelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents txtCancelRemarks As System.Windows.Forms.TextBox
    Friend WithEvents epCancel As System.Windows.Forms.ErrorProvider
End Class
End Namespace
