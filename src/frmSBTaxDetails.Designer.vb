Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSBTaxDetails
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
        Me.epSBTaxDetails = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsSBTaxDetails = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblTax = New System.Windows.Forms.Label
        Me.cboTax = New System.Windows.Forms.ComboBox
        Me.lblTaxableAmount = New System.Windows.Forms.Label
        Me.txtTaxableAmount = New System.Windows.Forms.TextBox
        Me.lblPercentage = New System.Windows.Forms.Label
        Me.txtPercentage = New System.Windows.Forms.TextBox
        Me.lblTaxAmount = New System.Windows.Forms.Label
        Me.txtTaxAmount = New System.Windows.Forms.TextBox
        Me.grdTaxDetails = New System.Windows.Forms.DataGridView
        CType(Me.epSBTaxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTaxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsSBTaxDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'epSBTaxDetails
        '
        Me.epSBTaxDetails.ContainerControl = Me
        '
        'tsSBTaxDetails
        '
        Me.tsSBTaxDetails.BackColor = System.Drawing.Color.White
        Me.tsSBTaxDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsSBTaxDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsSBTaxDetails.Location = New System.Drawing.Point(0, 0)
        Me.tsSBTaxDetails.Name = "tsSBTaxDetails"
        Me.tsSBTaxDetails.Size = New System.Drawing.Size(420, 36)
        Me.tsSBTaxDetails.TabIndex = 20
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
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Location = New System.Drawing.Point(12, 55)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(25, 13)
        Me.lblTax.TabIndex = 0
        Me.lblTax.Text = "Tax *"
        '
        'cboTax
        '
        Me.cboTax.Location = New System.Drawing.Point(121, 52)
        Me.cboTax.Name = "cboTax"
        Me.cboTax.Size = New System.Drawing.Size(180, 21)
        Me.cboTax.TabIndex = 1
        Me.cboTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTax.FormattingEnabled = True
        '
        'lblTaxableAmount
        '
        Me.lblTaxableAmount.AutoSize = True
        Me.lblTaxableAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxableAmount.Location = New System.Drawing.Point(12, 84)
        Me.lblTaxableAmount.Name = "lblTaxableAmount"
        Me.lblTaxableAmount.Size = New System.Drawing.Size(90, 13)
        Me.lblTaxableAmount.TabIndex = 2
        Me.lblTaxableAmount.Text = "Taxable Amount"
        '
        'txtTaxableAmount
        '
        Me.txtTaxableAmount.Location = New System.Drawing.Point(121, 81)
        Me.txtTaxableAmount.Name = "txtTaxableAmount"
        Me.txtTaxableAmount.Size = New System.Drawing.Size(180, 21)
        Me.txtTaxableAmount.TabIndex = 3
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.BackColor = System.Drawing.Color.Transparent
        Me.lblPercentage.Location = New System.Drawing.Point(12, 113)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Size = New System.Drawing.Size(70, 13)
        Me.lblPercentage.TabIndex = 4
        Me.lblPercentage.Text = "Percentage"
        '
        'txtPercentage
        '
        Me.txtPercentage.Location = New System.Drawing.Point(121, 110)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(180, 21)
        Me.txtPercentage.TabIndex = 5
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.AutoSize = True
        Me.lblTaxAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxAmount.Location = New System.Drawing.Point(12, 142)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Size = New System.Drawing.Size(70, 13)
        Me.lblTaxAmount.TabIndex = 6
        Me.lblTaxAmount.Text = "Tax Amount"
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.Location = New System.Drawing.Point(121, 139)
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.Size = New System.Drawing.Size(180, 21)
        Me.txtTaxAmount.TabIndex = 7
        Me.txtTaxAmount.ReadOnly = True
        '
        'grdTaxDetails
        '
        Me.grdTaxDetails.Location = New System.Drawing.Point(12, 170)
        Me.grdTaxDetails.Name = "grdTaxDetails"
        Me.grdTaxDetails.Size = New System.Drawing.Size(396, 148)
        Me.grdTaxDetails.TabIndex = 8
        Me.grdTaxDetails.AllowUserToAddRows = False
        Me.grdTaxDetails.AllowUserToDeleteRows = False
        Me.grdTaxDetails.ReadOnly = True
        Me.grdTaxDetails.RowHeadersVisible = False
        Me.grdTaxDetails.MultiSelect = False
        Me.grdTaxDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdTaxDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'frmSBTaxDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(420, 330)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.cboTax)
        Me.Controls.Add(Me.lblTaxableAmount)
        Me.Controls.Add(Me.txtTaxableAmount)
        Me.Controls.Add(Me.lblPercentage)
        Me.Controls.Add(Me.txtPercentage)
        Me.Controls.Add(Me.lblTaxAmount)
        Me.Controls.Add(Me.txtTaxAmount)
        Me.Controls.Add(Me.grdTaxDetails)
        Me.Controls.Add(Me.tsSBTaxDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSBTaxDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tax Details"
        CType(Me.epSBTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsSBTaxDetails.ResumeLayout(False)
        Me.tsSBTaxDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epSBTaxDetails As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsSBTaxDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents cboTax As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxableAmount As System.Windows.Forms.Label
    Friend WithEvents txtTaxableAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxAmount As System.Windows.Forms.Label
    Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents grdTaxDetails As System.Windows.Forms.DataGridView
End Class
End Namespace
