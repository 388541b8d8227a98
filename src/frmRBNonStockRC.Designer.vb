Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRBNonStockRC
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
        Me.tsRC = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.lblTax = New System.Windows.Forms.Label
        Me.cboTax = New System.Windows.Forms.ComboBox
        Me.lblPercentage = New System.Windows.Forms.Label
        Me.txtPercentage = New System.Windows.Forms.TextBox
        Me.lblRCAmount = New System.Windows.Forms.Label
        Me.txtRCAmount = New System.Windows.Forms.TextBox
        Me.epRC = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsRC.SuspendLayout()
        CType(Me.epRC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsRC
        '
        Me.tsRC.BackColor = System.Drawing.Color.White
        Me.tsRC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsRC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsRC.Location = New System.Drawing.Point(0, 0)
        Me.tsRC.Name = "tsRC"
        Me.tsRC.Size = New System.Drawing.Size(300, 36)
        Me.tsRC.TabIndex = 50
        '
        'tsbSave
        '
        Me.tsbSave.Image = Global.My.Resources.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(37, 33)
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
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Location = New System.Drawing.Point(12, 52)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(80, 13)
        Me.lblAmount.TabIndex = 0
        '
        'txtAmount
        '
        Me.txtAmount.MaxLength = 15
        Me.txtAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.TabStop = False
        Me.txtAmount.Location = New System.Drawing.Point(115, 48)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(110, 21)
        Me.txtAmount.TabIndex = 1
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Text = "Tax"
        Me.lblTax.Location = New System.Drawing.Point(12, 79)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(80, 13)
        Me.lblTax.TabIndex = 2
        '
        'cboTax
        '
        Me.cboTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTax.FormattingEnabled = True
        Me.cboTax.Location = New System.Drawing.Point(115, 75)
        Me.cboTax.Name = "cboTax"
        Me.cboTax.Size = New System.Drawing.Size(170, 21)
        Me.cboTax.TabIndex = 3
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.BackColor = System.Drawing.Color.Transparent
        Me.lblPercentage.Text = "Percentage"
        Me.lblPercentage.Location = New System.Drawing.Point(12, 106)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Size = New System.Drawing.Size(80, 13)
        Me.lblPercentage.TabIndex = 4
        '
        'txtPercentage
        '
        Me.txtPercentage.MaxLength = 15
        Me.txtPercentage.Location = New System.Drawing.Point(115, 102)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(60, 21)
        Me.txtPercentage.TabIndex = 5
        '
        'lblRCAmount
        '
        Me.lblRCAmount.AutoSize = True
        Me.lblRCAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblRCAmount.Text = "Amount without Tax"
        Me.lblRCAmount.Location = New System.Drawing.Point(12, 133)
        Me.lblRCAmount.Name = "lblRCAmount"
        Me.lblRCAmount.Size = New System.Drawing.Size(80, 13)
        Me.lblRCAmount.TabIndex = 6
        '
        'txtRCAmount
        '
        Me.txtRCAmount.MaxLength = 15
        Me.txtRCAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtRCAmount.ReadOnly = True
        Me.txtRCAmount.TabStop = False
        Me.txtRCAmount.Location = New System.Drawing.Point(115, 129)
        Me.txtRCAmount.Name = "txtRCAmount"
        Me.txtRCAmount.Size = New System.Drawing.Size(110, 21)
        Me.txtRCAmount.TabIndex = 7
        '
        'epRC
        '
        Me.epRC.ContainerControl = Me
        '
        'frmRBNonStockRC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(300, 165)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtRCAmount)
        Me.Controls.Add(Me.lblRCAmount)
        Me.Controls.Add(Me.txtPercentage)
        Me.Controls.Add(Me.lblPercentage)
        Me.Controls.Add(Me.cboTax)
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.tsRC)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRBNonStockRC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RB - Reverse Calculation"
        Me.tsRC.ResumeLayout(False)
        Me.tsRC.PerformLayout()
        CType(Me.epRC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsRC As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents cboTax As System.Windows.Forms.ComboBox
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblRCAmount As System.Windows.Forms.Label
    Friend WithEvents txtRCAmount As System.Windows.Forms.TextBox
    Friend WithEvents epRC As System.Windows.Forms.ErrorProvider
End Class
End Namespace
