Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSBRC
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
        Me.epSBRC = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsSBRC = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.lblTax = New System.Windows.Forms.Label
        Me.cboTax = New System.Windows.Forms.ComboBox
        Me.lblRCAmount = New System.Windows.Forms.Label
        Me.txtRCAmount = New System.Windows.Forms.TextBox
        CType(Me.epSBRC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsSBRC.SuspendLayout()
        Me.SuspendLayout()
        '
        'epSBRC
        '
        Me.epSBRC.ContainerControl = Me
        '
        'tsSBRC
        '
        Me.tsSBRC.BackColor = System.Drawing.Color.White
        Me.tsSBRC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSBRC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsSBRC.Location = New System.Drawing.Point(0, 0)
        Me.tsSBRC.Name = "tsSBRC"
        Me.tsSBRC.Size = New System.Drawing.Size(317, 36)
        Me.tsSBRC.TabIndex = 20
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
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Location = New System.Drawing.Point(12, 55)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(80, 13)
        Me.lblAmount.TabIndex = 0
        Me.lblAmount.Text = "Amount with Tax"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(111, 52)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(180, 21)
        Me.txtAmount.TabIndex = 1
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Location = New System.Drawing.Point(12, 84)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(25, 13)
        Me.lblTax.TabIndex = 2
        Me.lblTax.Text = "Tax"
        '
        'cboTax
        '
        Me.cboTax.Location = New System.Drawing.Point(111, 81)
        Me.cboTax.Name = "cboTax"
        Me.cboTax.Size = New System.Drawing.Size(180, 21)
        Me.cboTax.TabIndex = 3
        Me.cboTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTax.FormattingEnabled = True
        '
        'lblRCAmount
        '
        Me.lblRCAmount.AutoSize = True
        Me.lblRCAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblRCAmount.Location = New System.Drawing.Point(12, 113)
        Me.lblRCAmount.Name = "lblRCAmount"
        Me.lblRCAmount.Size = New System.Drawing.Size(30, 13)
        Me.lblRCAmount.TabIndex = 4
        Me.lblRCAmount.Text = "Rate"
        '
        'txtRCAmount
        '
        Me.txtRCAmount.Location = New System.Drawing.Point(111, 110)
        Me.txtRCAmount.Name = "txtRCAmount"
        Me.txtRCAmount.Size = New System.Drawing.Size(180, 21)
        Me.txtRCAmount.TabIndex = 5
        Me.txtRCAmount.ReadOnly = True
        '
        'frmSBRC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(317, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.cboTax)
        Me.Controls.Add(Me.lblRCAmount)
        Me.Controls.Add(Me.txtRCAmount)
        Me.Controls.Add(Me.tsSBRC)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSBRC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reverse Calculation"
        CType(Me.epSBRC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsSBRC.ResumeLayout(False)
        Me.tsSBRC.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epSBRC As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsSBRC As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents cboTax As System.Windows.Forms.ComboBox
    Friend WithEvents lblRCAmount As System.Windows.Forms.Label
    Friend WithEvents txtRCAmount As System.Windows.Forms.TextBox
End Class
End Namespace
