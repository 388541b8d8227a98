Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReverseCalculation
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
        Me.tsRC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbClose})
        Me.tsRC.Location = New System.Drawing.Point(0, 0)
        Me.tsRC.Name = "tsRC"
        Me.tsRC.Size = New System.Drawing.Size(320, 36)
        Me.tsRC.TabIndex = 0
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
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(20, 55)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Text = "Amount (with tax)"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(130, 52)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(160, 21)
        Me.txtAmount.TabIndex = 1
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.Location = New System.Drawing.Point(20, 84)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Text = "Tax"
        '
        'cboTax
        '
        Me.cboTax.Location = New System.Drawing.Point(130, 81)
        Me.cboTax.Name = "cboTax"
        Me.cboTax.Size = New System.Drawing.Size(160, 21)
        Me.cboTax.TabIndex = 2
        Me.cboTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.Location = New System.Drawing.Point(20, 113)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Text = "Tax %"
        '
        'txtPercentage
        '
        Me.txtPercentage.Location = New System.Drawing.Point(130, 110)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(160, 21)
        Me.txtPercentage.TabIndex = 3
        '
        'lblRCAmount
        '
        Me.lblRCAmount.AutoSize = True
        Me.lblRCAmount.Location = New System.Drawing.Point(20, 142)
        Me.lblRCAmount.Name = "lblRCAmount"
        Me.lblRCAmount.Text = "Amount before tax"
        '
        'txtRCAmount
        '
        Me.txtRCAmount.Location = New System.Drawing.Point(130, 139)
        Me.txtRCAmount.Name = "txtRCAmount"
        Me.txtRCAmount.Size = New System.Drawing.Size(160, 21)
        Me.txtRCAmount.TabIndex = 4
        Me.txtRCAmount.ReadOnly = True
        '
        'epRC
        '
        Me.epRC.ContainerControl = Me
        '
        'frmReverseCalculation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 180)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.cboTax)
        Me.Controls.Add(Me.lblPercentage)
        Me.Controls.Add(Me.txtPercentage)
        Me.Controls.Add(Me.lblRCAmount)
        Me.Controls.Add(Me.txtRCAmount)
        Me.Controls.Add(Me.tsRC)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReverseCalculation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reverse Calculation"
        Me.tsRC.ResumeLayout(False)
        Me.tsRC.PerformLayout()
        CType(Me.epRC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsRC As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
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
