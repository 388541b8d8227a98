Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNSQtyDelivered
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
        Me.epNSQtyDelivered = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsNSQtyDelivered = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.txtProduct = New System.Windows.Forms.TextBox()
        Me.lblQuantity = New System.Windows.Forms.Label()
        Me.txtQuantity = New System.Windows.Forms.TextBox()
        Me.lblDeliveredQty = New System.Windows.Forms.Label()
        Me.txtDeliveredQty = New System.Windows.Forms.TextBox()
        CType(Me.epNSQtyDelivered, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsNSQtyDelivered.SuspendLayout()
        Me.SuspendLayout()
        '
        'epNSQtyDelivered
        '
        Me.epNSQtyDelivered.ContainerControl = Me
        '
        'tsNSQtyDelivered
        '
        Me.tsNSQtyDelivered.BackColor = System.Drawing.Color.White
        Me.tsNSQtyDelivered.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNSQtyDelivered.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsNSQtyDelivered.Location = New System.Drawing.Point(0, 0)
        Me.tsNSQtyDelivered.Name = "tsNSQtyDelivered"
        Me.tsNSQtyDelivered.Size = New System.Drawing.Size(300, 36)
        Me.tsNSQtyDelivered.TabIndex = 10
        Me.tsNSQtyDelivered.Text = "Parameter"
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
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Location = New System.Drawing.Point(14, 53)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(44, 13)
        Me.lblProduct.TabIndex = 11
        Me.lblProduct.Text = "Product"
        '
        'txtProduct
        '
        Me.txtProduct.Location = New System.Drawing.Point(110, 50)
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.ReadOnly = True
        Me.txtProduct.Size = New System.Drawing.Size(170, 21)
        Me.txtProduct.TabIndex = 12
        Me.txtProduct.TabStop = False
        '
        'lblQuantity
        '
        Me.lblQuantity.AutoSize = True
        Me.lblQuantity.Location = New System.Drawing.Point(14, 84)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(70, 13)
        Me.lblQuantity.TabIndex = 13
        Me.lblQuantity.Text = "Pending Qty."
        '
        'txtQuantity
        '
        Me.txtQuantity.Location = New System.Drawing.Point(110, 81)
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.ReadOnly = True
        Me.txtQuantity.Size = New System.Drawing.Size(95, 21)
        Me.txtQuantity.TabIndex = 15
        Me.txtQuantity.TabStop = False
        '
        'lblDeliveredQty
        '
        Me.lblDeliveredQty.AutoSize = True
        Me.lblDeliveredQty.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveredQty.Location = New System.Drawing.Point(14, 115)
        Me.lblDeliveredQty.Name = "lblDeliveredQty"
        Me.lblDeliveredQty.Size = New System.Drawing.Size(90, 13)
        Me.lblDeliveredQty.TabIndex = 14
        Me.lblDeliveredQty.Text = "Delivered Qty. *"
        '
        'txtDeliveredQty
        '
        Me.txtDeliveredQty.ForeColor = System.Drawing.Color.Black
        Me.txtDeliveredQty.Location = New System.Drawing.Point(110, 112)
        Me.txtDeliveredQty.MaxLength = 4
        Me.txtDeliveredQty.Name = "txtDeliveredQty"
        Me.txtDeliveredQty.Size = New System.Drawing.Size(95, 21)
        Me.txtDeliveredQty.TabIndex = 1
        '
        'frmNSQtyDelivered
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(300, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.txtProduct)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.lblDeliveredQty)
        Me.Controls.Add(Me.txtDeliveredQty)
        Me.Controls.Add(Me.tsNSQtyDelivered)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNSQtyDelivered"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Quantity Delivered"
        CType(Me.epNSQtyDelivered, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsNSQtyDelivered.ResumeLayout(False)
        Me.tsNSQtyDelivered.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epNSQtyDelivered As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsNSQtyDelivered As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents txtProduct As System.Windows.Forms.TextBox
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents lblDeliveredQty As System.Windows.Forms.Label
    Friend WithEvents txtDeliveredQty As System.Windows.Forms.TextBox
End Class
End Namespace
