Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRBTaxDetails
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
        Me.tsTaxDetails = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblTax = New System.Windows.Forms.Label
        Me.cboTax = New System.Windows.Forms.ComboBox
        Me.lblTaxableItem = New System.Windows.Forms.Label
        Me.cboTaxableItem = New System.Windows.Forms.ComboBox
        Me.lblTaxableAmount = New System.Windows.Forms.Label
        Me.txtTaxableAmount = New System.Windows.Forms.TextBox
        Me.lblPercentage = New System.Windows.Forms.Label
        Me.txtPercentage = New System.Windows.Forms.TextBox
        Me.lblAmount = New System.Windows.Forms.Label
        Me.txtAmount = New System.Windows.Forms.TextBox
        Me.grdTaxDetails = New System.Windows.Forms.DataGridView
        Me.epTaxDetails = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsTaxDetails.SuspendLayout()
        CType(Me.grdTaxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epTaxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsTaxDetails
        '
        Me.tsTaxDetails.BackColor = System.Drawing.Color.White
        Me.tsTaxDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTaxDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsTaxDetails.Location = New System.Drawing.Point(0, 0)
        Me.tsTaxDetails.Name = "tsTaxDetails"
        Me.tsTaxDetails.Size = New System.Drawing.Size(464, 36)
        Me.tsTaxDetails.TabIndex = 50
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
        'tsbDelete
        '
        Me.tsbDelete.Image = Global.My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(37, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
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
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.BackColor = System.Drawing.Color.Transparent
        Me.lblTax.Text = "Tax"
        Me.lblTax.Location = New System.Drawing.Point(12, 52)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(80, 13)
        Me.lblTax.TabIndex = 0
        '
        'cboTax
        '
        Me.cboTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTax.FormattingEnabled = True
        Me.cboTax.Location = New System.Drawing.Point(115, 48)
        Me.cboTax.Name = "cboTax"
        Me.cboTax.Size = New System.Drawing.Size(170, 21)
        Me.cboTax.TabIndex = 1
        '
        'lblTaxableItem
        '
        Me.lblTaxableItem.AutoSize = True
        Me.lblTaxableItem.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxableItem.Text = "Taxable Item"
        Me.lblTaxableItem.Location = New System.Drawing.Point(12, 79)
        Me.lblTaxableItem.Name = "lblTaxableItem"
        Me.lblTaxableItem.Size = New System.Drawing.Size(80, 13)
        Me.lblTaxableItem.TabIndex = 2
        '
        'cboTaxableItem
        '
        Me.cboTaxableItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaxableItem.FormattingEnabled = True
        Me.cboTaxableItem.Items.AddRange(New Object() {"Stock", "Non-Stock", "Stock & Non-Stock"})
        Me.cboTaxableItem.Location = New System.Drawing.Point(115, 75)
        Me.cboTaxableItem.Name = "cboTaxableItem"
        Me.cboTaxableItem.Size = New System.Drawing.Size(170, 21)
        Me.cboTaxableItem.TabIndex = 3
        '
        'lblTaxableAmount
        '
        Me.lblTaxableAmount.AutoSize = True
        Me.lblTaxableAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxableAmount.Text = "Taxable Amount"
        Me.lblTaxableAmount.Location = New System.Drawing.Point(12, 106)
        Me.lblTaxableAmount.Name = "lblTaxableAmount"
        Me.lblTaxableAmount.Size = New System.Drawing.Size(80, 13)
        Me.lblTaxableAmount.TabIndex = 4
        '
        'txtTaxableAmount
        '
        Me.txtTaxableAmount.MaxLength = 15
        Me.txtTaxableAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTaxableAmount.ReadOnly = True
        Me.txtTaxableAmount.TabStop = False
        Me.txtTaxableAmount.Location = New System.Drawing.Point(115, 102)
        Me.txtTaxableAmount.Name = "txtTaxableAmount"
        Me.txtTaxableAmount.Size = New System.Drawing.Size(110, 21)
        Me.txtTaxableAmount.TabIndex = 5
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.BackColor = System.Drawing.Color.Transparent
        Me.lblPercentage.Text = "Percentage"
        Me.lblPercentage.Location = New System.Drawing.Point(12, 133)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Size = New System.Drawing.Size(80, 13)
        Me.lblPercentage.TabIndex = 6
        '
        'txtPercentage
        '
        Me.txtPercentage.MaxLength = 15
        Me.txtPercentage.Location = New System.Drawing.Point(115, 129)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(60, 21)
        Me.txtPercentage.TabIndex = 7
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Text = "Tax Amount"
        Me.lblAmount.Location = New System.Drawing.Point(12, 160)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(80, 13)
        Me.lblAmount.TabIndex = 8
        '
        'txtAmount
        '
        Me.txtAmount.MaxLength = 15
        Me.txtAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtAmount.ReadOnly = True
        Me.txtAmount.TabStop = False
        Me.txtAmount.Location = New System.Drawing.Point(115, 156)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(110, 21)
        Me.txtAmount.TabIndex = 9
        '
        'grdTaxDetails
        '
        Me.grdTaxDetails.AllowUserToAddRows = False
        Me.grdTaxDetails.AllowUserToDeleteRows = False
        Me.grdTaxDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdTaxDetails.ReadOnly = True
        Me.grdTaxDetails.RowHeadersVisible = False
        Me.grdTaxDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTaxDetails.Location = New System.Drawing.Point(12, 190)
        Me.grdTaxDetails.Name = "grdTaxDetails"
        Me.grdTaxDetails.Size = New System.Drawing.Size(440, 150)
        Me.grdTaxDetails.TabIndex = 10
        '
        'epTaxDetails
        '
        Me.epTaxDetails.ContainerControl = Me
        '
        'frmRBTaxDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(464, 352)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdTaxDetails)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.txtPercentage)
        Me.Controls.Add(Me.lblPercentage)
        Me.Controls.Add(Me.txtTaxableAmount)
        Me.Controls.Add(Me.lblTaxableAmount)
        Me.Controls.Add(Me.cboTaxableItem)
        Me.Controls.Add(Me.lblTaxableItem)
        Me.Controls.Add(Me.cboTax)
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.tsTaxDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRBTaxDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RB - Tax Details"
        Me.tsTaxDetails.ResumeLayout(False)
        Me.tsTaxDetails.PerformLayout()
        CType(Me.grdTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsTaxDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents cboTax As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxableItem As System.Windows.Forms.Label
    Friend WithEvents cboTaxableItem As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxableAmount As System.Windows.Forms.Label
    Friend WithEvents txtTaxableAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents grdTaxDetails As System.Windows.Forms.DataGridView
    Friend WithEvents epTaxDetails As System.Windows.Forms.ErrorProvider
End Class
End Namespace
