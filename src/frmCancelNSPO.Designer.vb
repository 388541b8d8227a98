Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCancelNSPO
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
        Me.tsCancelNSPO = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.epCancelNSPO = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblCancelDate = New System.Windows.Forms.Label()
        Me.dtpCancelDate = New System.Windows.Forms.DateTimePicker()
        Me.lblCancelRemarks = New System.Windows.Forms.Label()
        Me.txtCancelRemarks = New System.Windows.Forms.TextBox()
        Me.tsCancelNSPO.SuspendLayout()
        CType(Me.epCancelNSPO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsCancelNSPO
        '
        Me.tsCancelNSPO.BackColor = System.Drawing.Color.White
        Me.tsCancelNSPO.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCancelNSPO.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsCancelNSPO.Location = New System.Drawing.Point(0, 0)
        Me.tsCancelNSPO.Name = "tsCancelNSPO"
        Me.tsCancelNSPO.Size = New System.Drawing.Size(340, 36)
        Me.tsCancelNSPO.TabIndex = 10
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.Save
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
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Image = My.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'epCancelNSPO
        '
        Me.epCancelNSPO.ContainerControl = Me
        '
        'lblCancelDate
        '
        Me.lblCancelDate.AutoSize = True
        Me.lblCancelDate.Location = New System.Drawing.Point(14, 55)
        Me.lblCancelDate.Name = "lblCancelDate"
        Me.lblCancelDate.Size = New System.Drawing.Size(66, 13)
        Me.lblCancelDate.TabIndex = 11
        Me.lblCancelDate.Text = "Cancel Date"
        '
        'dtpCancelDate
        '
        Me.dtpCancelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpCancelDate.Location = New System.Drawing.Point(110, 51)
        Me.dtpCancelDate.Name = "dtpCancelDate"
        Me.dtpCancelDate.Size = New System.Drawing.Size(110, 21)
        Me.dtpCancelDate.TabIndex = 1
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.AutoSize = True
        Me.lblCancelRemarks.Location = New System.Drawing.Point(14, 86)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(90, 13)
        Me.lblCancelRemarks.TabIndex = 12
        Me.lblCancelRemarks.Text = "Cancel Reason *"
        '
        'txtCancelRemarks
        '
        Me.txtCancelRemarks.Location = New System.Drawing.Point(110, 83)
        Me.txtCancelRemarks.MaxLength = 255
        Me.txtCancelRemarks.Multiline = True
        Me.txtCancelRemarks.Name = "txtCancelRemarks"
        Me.txtCancelRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCancelRemarks.Size = New System.Drawing.Size(200, 70)
        Me.txtCancelRemarks.TabIndex = 2
        '
        'frmCancelNSPO
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(340, 175)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtCancelRemarks)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.dtpCancelDate)
        Me.Controls.Add(Me.lblCancelDate)
        Me.Controls.Add(Me.tsCancelNSPO)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCancelNSPO"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cancel Non - Stock PO"
        Me.tsCancelNSPO.ResumeLayout(False)
        Me.tsCancelNSPO.PerformLayout()
        CType(Me.epCancelNSPO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsCancelNSPO As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epCancelNSPO As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblCancelDate As System.Windows.Forms.Label
    Friend WithEvents dtpCancelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents txtCancelRemarks As System.Windows.Forms.TextBox
End Class
End Namespace
