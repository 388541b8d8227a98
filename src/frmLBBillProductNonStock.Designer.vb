Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLBBillProductNonStock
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
        Me.tsNonStockProduct = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.epNonStockProduct = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ttLBNonstockProduct = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRefCus = New System.Windows.Forms.Button()
        Me.btnAddNSP = New System.Windows.Forms.Button()
        Me.btnRC = New System.Windows.Forms.Button()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtNSAmount = New System.Windows.Forms.TextBox()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.txtRate = New System.Windows.Forms.TextBox()
        Me.cboNonStockProduct = New System.Windows.Forms.ComboBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.lblQuantity = New System.Windows.Forms.Label()
        Me.lblRate = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblNonStockProduct = New System.Windows.Forms.Label()
        Me.tsNonStockProduct.SuspendLayout()
        CType(Me.epNonStockProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsNonStockProduct
        '
        Me.tsNonStockProduct.BackColor = System.Drawing.Color.White
        Me.tsNonStockProduct.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNonStockProduct.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsNonStockProduct.Location = New System.Drawing.Point(0, 0)
        Me.tsNonStockProduct.Name = "tsNonStockProduct"
        Me.tsNonStockProduct.Size = New System.Drawing.Size(370, 36)
        Me.tsNonStockProduct.TabIndex = 12
        Me.tsNonStockProduct.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = Global.My.Resources.Resources._New
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(32, 33)
        Me.tsbNew.Text = "New"
        Me.tsbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbNew.Visible = False
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        Me.tssNew.Visible = False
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
        Me.tssSave.Visible = False
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = Global.My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbDelete.Visible = False
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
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
        'epNonStockProduct
        '
        Me.epNonStockProduct.ContainerControl = Me
        '
        'btnRefCus
        '
        Me.btnRefCus.BackColor = System.Drawing.Color.Transparent
        Me.btnRefCus.Location = New System.Drawing.Point(256, 51)
        Me.btnRefCus.Name = "btnRefCus"
        Me.btnRefCus.Size = New System.Drawing.Size(22, 23)
        Me.btnRefCus.TabIndex = 3
        Me.btnRefCus.TabStop = False
        Me.btnRefCus.Text = "R"
        Me.ttLBNonstockProduct.SetToolTip(Me.btnRefCus, "Refresh Non - Stock Product List")
        Me.btnRefCus.UseVisualStyleBackColor = False
        '
        'btnAddNSP
        '
        Me.btnAddNSP.BackColor = System.Drawing.Color.Transparent
        Me.btnAddNSP.Location = New System.Drawing.Point(228, 51)
        Me.btnAddNSP.Name = "btnAddNSP"
        Me.btnAddNSP.Size = New System.Drawing.Size(22, 23)
        Me.btnAddNSP.TabIndex = 2
        Me.btnAddNSP.TabStop = False
        Me.btnAddNSP.Text = "+"
        Me.ttLBNonstockProduct.SetToolTip(Me.btnAddNSP, "Go to Non - Stock Product Master")
        Me.btnAddNSP.UseVisualStyleBackColor = False
        '
        'btnRC
        '
        Me.btnRC.BackColor = System.Drawing.Color.Transparent
        Me.btnRC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRC.Location = New System.Drawing.Point(235, 160)
        Me.btnRC.Name = "btnRC"
        Me.btnRC.Size = New System.Drawing.Size(43, 23)
        Me.btnRC.TabIndex = 6
        Me.btnRC.Text = "RC"
        Me.ttLBNonstockProduct.SetToolTip(Me.btnRC, "Go to Reverse calculation")
        Me.btnRC.UseVisualStyleBackColor = False
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.White
        Me.txtDescription.ForeColor = System.Drawing.Color.Black
        Me.txtDescription.Location = New System.Drawing.Point(82, 89)
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDescription.Size = New System.Drawing.Size(196, 62)
        Me.txtDescription.TabIndex = 4
        Me.ttLBNonstockProduct.SetToolTip(Me.txtDescription, "Enter Product description")
        '
        'txtNSAmount
        '
        Me.txtNSAmount.BackColor = System.Drawing.Color.White
        Me.txtNSAmount.ForeColor = System.Drawing.Color.Black
        Me.txtNSAmount.Location = New System.Drawing.Point(82, 224)
        Me.txtNSAmount.MaxLength = 10
        Me.txtNSAmount.Name = "txtNSAmount"
        Me.txtNSAmount.ReadOnly = True
        Me.txtNSAmount.Size = New System.Drawing.Size(196, 21)
        Me.txtNSAmount.TabIndex = 8
        Me.txtNSAmount.Text = "0"
        Me.ttLBNonstockProduct.SetToolTip(Me.txtNSAmount, "Total amount")
        '
        'txtQuantity
        '
        Me.txtQuantity.BackColor = System.Drawing.Color.White
        Me.txtQuantity.ForeColor = System.Drawing.Color.Black
        Me.txtQuantity.Location = New System.Drawing.Point(82, 193)
        Me.txtQuantity.MaxLength = 4
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Size = New System.Drawing.Size(196, 21)
        Me.txtQuantity.TabIndex = 7
        Me.txtQuantity.Text = "1"
        Me.ttLBNonstockProduct.SetToolTip(Me.txtQuantity, "Enter Product Quantity")
        '
        'txtRate
        '
        Me.txtRate.BackColor = System.Drawing.Color.White
        Me.txtRate.ForeColor = System.Drawing.Color.Black
        Me.txtRate.Location = New System.Drawing.Point(82, 160)
        Me.txtRate.MaxLength = 10
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(134, 21)
        Me.txtRate.TabIndex = 5
        Me.txtRate.Text = "0"
        Me.ttLBNonstockProduct.SetToolTip(Me.txtRate, "Enter Product rate")
        '
        'cboNonStockProduct
        '
        Me.cboNonStockProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNonStockProduct.ForeColor = System.Drawing.Color.Black
        Me.cboNonStockProduct.FormattingEnabled = True
        Me.cboNonStockProduct.Location = New System.Drawing.Point(82, 53)
        Me.cboNonStockProduct.Name = "cboNonStockProduct"
        Me.cboNonStockProduct.Size = New System.Drawing.Size(134, 21)
        Me.cboNonStockProduct.TabIndex = 1
        Me.ttLBNonstockProduct.SetToolTip(Me.cboNonStockProduct, "Select Product")
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Location = New System.Drawing.Point(14, 227)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Size = New System.Drawing.Size(44, 13)
        Me.lblAmount.TabIndex = 110
        Me.lblAmount.Text = "Amount"
        '
        'lblQuantity
        '
        Me.lblQuantity.AutoSize = True
        Me.lblQuantity.BackColor = System.Drawing.Color.Transparent
        Me.lblQuantity.Location = New System.Drawing.Point(14, 196)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(58, 13)
        Me.lblQuantity.TabIndex = 109
        Me.lblQuantity.Text = "Quantity *"
        '
        'lblRate
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.BackColor = System.Drawing.Color.Transparent
        Me.lblRate.Location = New System.Drawing.Point(14, 163)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(39, 13)
        Me.lblRate.TabIndex = 108
        Me.lblRate.Text = "Rate *"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Location = New System.Drawing.Point(14, 92)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 107
        Me.lblDescription.Text = "Description"
        '
        'lblNonStockProduct
        '
        Me.lblNonStockProduct.AutoSize = True
        Me.lblNonStockProduct.BackColor = System.Drawing.Color.Transparent
        Me.lblNonStockProduct.Location = New System.Drawing.Point(14, 56)
        Me.lblNonStockProduct.Name = "lblNonStockProduct"
        Me.lblNonStockProduct.Size = New System.Drawing.Size(44, 13)
        Me.lblNonStockProduct.TabIndex = 101
        Me.lblNonStockProduct.Text = "Product"
        '
        'frmLBBillProductNonStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(370, 266)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnRefCus)
        Me.Controls.Add(Me.btnAddNSP)
        Me.Controls.Add(Me.btnRC)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtNSAmount)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.cboNonStockProduct)
        Me.Controls.Add(Me.lblAmount)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblNonStockProduct)
        Me.Controls.Add(Me.tsNonStockProduct)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLBBillProductNonStock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Non - Stock Product"
        Me.tsNonStockProduct.ResumeLayout(False)
        Me.tsNonStockProduct.PerformLayout()
        CType(Me.epNonStockProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsNonStockProduct As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epNonStockProduct As System.Windows.Forms.ErrorProvider
    Friend WithEvents ttLBNonstockProduct As System.Windows.Forms.ToolTip
    Friend WithEvents btnRefCus As System.Windows.Forms.Button
    Friend WithEvents btnAddNSP As System.Windows.Forms.Button
    Friend WithEvents btnRC As System.Windows.Forms.Button
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtNSAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents cboNonStockProduct As System.Windows.Forms.ComboBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblNonStockProduct As System.Windows.Forms.Label
End Class
End Namespace
