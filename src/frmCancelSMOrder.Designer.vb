Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCancelSMOrder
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
        Me.tsCancelOrder = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.dtpCancelDate = New System.Windows.Forms.DateTimePicker()
        Me.lblCancelDate = New System.Windows.Forms.Label()
        Me.txtCancelRemarks = New System.Windows.Forms.TextBox()
        Me.lblCancelRemarks = New System.Windows.Forms.Label()
        Me.epCancelSMOrder = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsCancelOrder.SuspendLayout()
        CType(Me.epCancelSMOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsCancelOrder
        '
        Me.tsCancelOrder.BackColor = System.Drawing.Color.White
        Me.tsCancelOrder.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCancelOrder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsCancelOrder.Location = New System.Drawing.Point(0, 0)
        Me.tsCancelOrder.Name = "tsCancelOrder"
        Me.tsCancelOrder.Size = New System.Drawing.Size(330, 36)
        Me.tsCancelOrder.TabIndex = 0
        '
        'tsbSave
        '
        Me.tsbSave.Image = Global.My.Resources.Resources.Save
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
        Me.lblCancelDate.Location = New System.Drawing.Point(12, 54)
        Me.lblCancelDate.Name = "lblCancelDate"
        Me.lblCancelDate.TabIndex = 1
        Me.lblCancelDate.Text = "Cancel Date"
        '
        'dtpCancelDate
        '
        Me.dtpCancelDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpCancelDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCancelDate.Location = New System.Drawing.Point(130, 50)
        Me.dtpCancelDate.Name = "dtpCancelDate"
        Me.dtpCancelDate.Size = New System.Drawing.Size(180, 21)
        Me.dtpCancelDate.TabIndex = 2
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.AutoSize = True
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Location = New System.Drawing.Point(12, 83)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.TabIndex = 3
        Me.lblCancelRemarks.Text = "Cancel Remarks *"
        '
        'txtCancelRemarks
        '
        Me.txtCancelRemarks.Multiline = True
        Me.txtCancelRemarks.MaxLength = 255
        Me.txtCancelRemarks.Location = New System.Drawing.Point(130, 79)
        Me.txtCancelRemarks.Name = "txtCancelRemarks"
        Me.txtCancelRemarks.Size = New System.Drawing.Size(180, 60)
        Me.txtCancelRemarks.TabIndex = 4
        '
        'epCancelSMOrder
        '
        Me.epCancelSMOrder.ContainerControl = Me
        '
        'frmCancelSMOrder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(330, 157)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpCancelDate)
        Me.Controls.Add(Me.lblCancelDate)
        Me.Controls.Add(Me.txtCancelRemarks)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.tsCancelOrder)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCancelSMOrder"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cancel Order"
        Me.tsCancelOrder.ResumeLayout(False)
        Me.tsCancelOrder.PerformLayout()
        CType(Me.epCancelSMOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsCancelOrder As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents dtpCancelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblCancelDate As System.Windows.Forms.Label
    Friend WithEvents txtCancelRemarks As System.Windows.Forms.TextBox
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents epCancelSMOrder As System.Windows.Forms.ErrorProvider
End Class
End Namespace
