Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLBTaxDetails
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
        Me.tsTax = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblTax = New System.Windows.Forms.Label
        Me.cboTax = New System.Windows.Forms.ComboBox
        Me.lblTaxableItem = New System.Windows.Forms.Label
        Me.cboTaxableItem = New System.Windows.Forms.ComboBox
        Me.lblTaxableAmount = New System.Windows.Forms.Label
        Me.txtTaxableAmount = New System.Windows.Forms.TextBox
        Me.lblPercentage = New System.Windows.Forms.Label
        Me.txtPercentage = New System.Windows.Forms.TextBox
        Me.lblTaxAmount = New System.Windows.Forms.Label
        Me.txtTaxAmount = New System.Windows.Forms.TextBox
        Me.grdTax = New System.Windows.Forms.DataGridView
        Me.epTax = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsTax.SuspendLayout()
        CType(Me.grdTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epTax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsTax
        '
        Me.tsTax.BackColor = System.Drawing.Color.White
        Me.tsTax.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTax.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbDelete, Me.tsbClose})
        Me.tsTax.Location = New System.Drawing.Point(0, 0)
        Me.tsTax.Name = "tsTax"
        Me.tsTax.Size = New System.Drawing.Size(440, 36)
        Me.tsTax.TabIndex = 0
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(40, 33)
        Me.tsbSave.Text = "Add"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(40, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Image = My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(40, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.Location = New System.Drawing.Point(20, 55)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Text = "Tax"
        '
        'cboTax
        '
        Me.cboTax.Location = New System.Drawing.Point(130, 52)
        Me.cboTax.Name = "cboTax"
        Me.cboTax.Size = New System.Drawing.Size(220, 21)
        Me.cboTax.TabIndex = 1
        Me.cboTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblTaxableItem
        '
        Me.lblTaxableItem.AutoSize = True
        Me.lblTaxableItem.Location = New System.Drawing.Point(20, 84)
        Me.lblTaxableItem.Name = "lblTaxableItem"
        Me.lblTaxableItem.Text = "Taxable Item"
        '
        'cboTaxableItem
        '
        Me.cboTaxableItem.Location = New System.Drawing.Point(130, 81)
        Me.cboTaxableItem.Name = "cboTaxableItem"
        Me.cboTaxableItem.Size = New System.Drawing.Size(220, 21)
        Me.cboTaxableItem.TabIndex = 2
        Me.cboTaxableItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblTaxableAmount
        '
        Me.lblTaxableAmount.AutoSize = True
        Me.lblTaxableAmount.Location = New System.Drawing.Point(20, 113)
        Me.lblTaxableAmount.Name = "lblTaxableAmount"
        Me.lblTaxableAmount.Text = "Taxable Amount"
        '
        'txtTaxableAmount
        '
        Me.txtTaxableAmount.Location = New System.Drawing.Point(130, 110)
        Me.txtTaxableAmount.Name = "txtTaxableAmount"
        Me.txtTaxableAmount.Size = New System.Drawing.Size(220, 21)
        Me.txtTaxableAmount.TabIndex = 3
        Me.txtTaxableAmount.ReadOnly = True
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.Location = New System.Drawing.Point(20, 142)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Text = "Tax %"
        '
        'txtPercentage
        '
        Me.txtPercentage.Location = New System.Drawing.Point(130, 139)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(220, 21)
        Me.txtPercentage.TabIndex = 4
        Me.txtPercentage.ReadOnly = True
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.AutoSize = True
        Me.lblTaxAmount.Location = New System.Drawing.Point(20, 171)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Text = "Tax Amount"
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.Location = New System.Drawing.Point(130, 168)
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.Size = New System.Drawing.Size(220, 21)
        Me.txtTaxAmount.TabIndex = 5
        Me.txtTaxAmount.ReadOnly = True
        '
        'grdTax
        '
        Me.grdTax.AllowUserToAddRows = False
        Me.grdTax.AllowUserToDeleteRows = False
        Me.grdTax.BackgroundColor = System.Drawing.Color.White
        Me.grdTax.Location = New System.Drawing.Point(20, 203)
        Me.grdTax.MultiSelect = False
        Me.grdTax.Name = "grdTax"
        Me.grdTax.ReadOnly = True
        Me.grdTax.RowHeadersVisible = False
        Me.grdTax.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTax.Size = New System.Drawing.Size(400, 140)
        Me.grdTax.TabIndex = 6
        '
        'epTax
        '
        Me.epTax.ContainerControl = Me
        '
        'frmLBTaxDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(440, 357)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.cboTax)
        Me.Controls.Add(Me.lblTaxableItem)
        Me.Controls.Add(Me.cboTaxableItem)
        Me.Controls.Add(Me.lblTaxableAmount)
        Me.Controls.Add(Me.txtTaxableAmount)
        Me.Controls.Add(Me.lblPercentage)
        Me.Controls.Add(Me.txtPercentage)
        Me.Controls.Add(Me.lblTaxAmount)
        Me.Controls.Add(Me.txtTaxAmount)
        Me.Controls.Add(Me.grdTax)
        Me.Controls.Add(Me.tsTax)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLBTaxDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LB - Tax Details"
        Me.tsTax.ResumeLayout(False)
        Me.tsTax.PerformLayout()
        CType(Me.grdTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsTax As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents cboTax As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxableItem As System.Windows.Forms.Label
    Friend WithEvents cboTaxableItem As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxableAmount As System.Windows.Forms.Label
    Friend WithEvents txtTaxableAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxAmount As System.Windows.Forms.Label
    Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents grdTax As System.Windows.Forms.DataGridView
    Friend WithEvents epTax As System.Windows.Forms.ErrorProvider
End Class
End Namespace
