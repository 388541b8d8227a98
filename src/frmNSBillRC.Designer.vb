Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNSBillRC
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
        Me.epNSBillRC = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsNSBillRC = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.lblPercentage = New System.Windows.Forms.Label()
        Me.txtPercentage = New System.Windows.Forms.TextBox()
        Me.lblRCAmount = New System.Windows.Forms.Label()
        Me.txtRCAmount = New System.Windows.Forms.TextBox()
        CType(Me.epNSBillRC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsNSBillRC.SuspendLayout()
        Me.SuspendLayout()
        '
        'epNSBillRC
        '
        Me.epNSBillRC.ContainerControl = Me
        '
        'tsNSBillRC
        '
        Me.tsNSBillRC.BackColor = System.Drawing.Color.White
        Me.tsNSBillRC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNSBillRC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsNSBillRC.Location = New System.Drawing.Point(0, 0)
        Me.tsNSBillRC.Name = "tsNSBillRC"
        Me.tsNSBillRC.Size = New System.Drawing.Size(300, 36)
        Me.tsNSBillRC.TabIndex = 10
        Me.tsNSBillRC.Text = "Parameter"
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
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(14, 53)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(90, 13)
        Me.lblAmount.TabIndex = 11
        Me.lblAmount.Text = "Amount with Tax"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(110, 50)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(95, 21)
        Me.txtAmount.TabIndex = 1
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.Location = New System.Drawing.Point(14, 84)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Size = New System.Drawing.Size(70, 13)
        Me.lblPercentage.TabIndex = 13
        Me.lblPercentage.Text = "Tax % *"
        '
        'txtPercentage
        '
        Me.txtPercentage.Location = New System.Drawing.Point(110, 81)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(95, 21)
        Me.txtPercentage.TabIndex = 2
        '
        'lblRCAmount
        '
        Me.lblRCAmount.AutoSize = True
        Me.lblRCAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblRCAmount.Location = New System.Drawing.Point(14, 115)
        Me.lblRCAmount.Name = "lblRCAmount"
        Me.lblRCAmount.Size = New System.Drawing.Size(90, 13)
        Me.lblRCAmount.TabIndex = 14
        Me.lblRCAmount.Text = "Amount without Tax"
        '
        'txtRCAmount
        '
        Me.txtRCAmount.ForeColor = System.Drawing.Color.Black
        Me.txtRCAmount.Location = New System.Drawing.Point(110, 112)
        Me.txtRCAmount.ReadOnly = True
        Me.txtRCAmount.Name = "txtRCAmount"
        Me.txtRCAmount.Size = New System.Drawing.Size(95, 21)
        Me.txtRCAmount.TabIndex = 3
        '
        'frmNSBillRC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(300, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblPercentage)
        Me.Controls.Add(Me.txtPercentage)
        Me.Controls.Add(Me.lblRCAmount)
        Me.Controls.Add(Me.txtRCAmount)
        Me.Controls.Add(Me.tsNSBillRC)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNSBillRC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reverse Calculation"
        CType(Me.epNSBillRC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsNSBillRC.ResumeLayout(False)
        Me.tsNSBillRC.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epNSBillRC As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsNSBillRC As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblRCAmount As System.Windows.Forms.Label
    Friend WithEvents txtRCAmount As System.Windows.Forms.TextBox
End Class
End Namespace
