Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNSTaxDetails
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.tsNSTaxDetails = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.epNSTaxDetails = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblTax = New System.Windows.Forms.Label()
        Me.cboTax = New System.Windows.Forms.ComboBox()
        Me.lblTaxableItem = New System.Windows.Forms.Label()
        Me.txtTaxableItem = New System.Windows.Forms.TextBox()
        Me.lblTaxableAmount = New System.Windows.Forms.Label()
        Me.txtTaxableAmount = New System.Windows.Forms.TextBox()
        Me.lblPercentage = New System.Windows.Forms.Label()
        Me.txtPercentage = New System.Windows.Forms.TextBox()
        Me.lblTaxAmount = New System.Windows.Forms.Label()
        Me.txtTaxAmount = New System.Windows.Forms.TextBox()
        Me.lblNSTaxDetails = New System.Windows.Forms.Label
        Me.grdNSTaxDetails = New System.Windows.Forms.DataGridView
        Me.ttNSTaxDetails = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsNSTaxDetails.SuspendLayout()
        CType(Me.epNSTaxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdNSTaxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsNSTaxDetails
        '
        Me.tsNSTaxDetails.BackColor = System.Drawing.Color.White
        Me.tsNSTaxDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNSTaxDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssClose, Me.tsbClose})
        Me.tsNSTaxDetails.Location = New System.Drawing.Point(0, 0)
        Me.tsNSTaxDetails.Name = "tsNSTaxDetails"
        Me.tsNSTaxDetails.Size = New System.Drawing.Size(429, 36)
        Me.tsNSTaxDetails.TabIndex = 172
        Me.tsNSTaxDetails.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources._New
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(32, 33)
        Me.tsbNew.Text = "New"
        Me.tsbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.Save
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
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssClose
        '
        Me.tssClose.Name = "tssClose"
        Me.tssClose.Size = New System.Drawing.Size(6, 36)
        '
        'tsbClose
        '
        Me.tsbClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbClose.Image = My.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'epNSTaxDetails
        '
        Me.epNSTaxDetails.ContainerControl = Me
        '
        'lblTax
        '
        Me.lblTax.AutoSize = True
        Me.lblTax.Location = New System.Drawing.Point(8, 215)
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Size = New System.Drawing.Size(90, 13)
        Me.lblTax.TabIndex = 20
        Me.lblTax.Text = "Tax *"
        '
        'cboTax
        '
        Me.cboTax.Location = New System.Drawing.Point(120, 212)
        Me.cboTax.Name = "cboTax"
        Me.cboTax.Size = New System.Drawing.Size(140, 21)
        Me.cboTax.TabIndex = 1
        Me.cboTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblTaxableItem
        '
        Me.lblTaxableItem.AutoSize = True
        Me.lblTaxableItem.Location = New System.Drawing.Point(8, 242)
        Me.lblTaxableItem.Name = "lblTaxableItem"
        Me.lblTaxableItem.Size = New System.Drawing.Size(90, 13)
        Me.lblTaxableItem.TabIndex = 21
        Me.lblTaxableItem.Text = "Taxable Item"
        '
        'txtTaxableItem
        '
        Me.txtTaxableItem.Location = New System.Drawing.Point(120, 239)
        Me.txtTaxableItem.Name = "txtTaxableItem"
        Me.txtTaxableItem.Size = New System.Drawing.Size(286, 21)
        Me.txtTaxableItem.TabIndex = 2
        '
        'lblTaxableAmount
        '
        Me.lblTaxableAmount.AutoSize = True
        Me.lblTaxableAmount.Location = New System.Drawing.Point(8, 269)
        Me.lblTaxableAmount.Name = "lblTaxableAmount"
        Me.lblTaxableAmount.Size = New System.Drawing.Size(90, 13)
        Me.lblTaxableAmount.TabIndex = 22
        Me.lblTaxableAmount.Text = "Taxable Amount *"
        '
        'txtTaxableAmount
        '
        Me.txtTaxableAmount.Location = New System.Drawing.Point(120, 266)
        Me.txtTaxableAmount.Name = "txtTaxableAmount"
        Me.txtTaxableAmount.Size = New System.Drawing.Size(140, 21)
        Me.txtTaxableAmount.TabIndex = 3
        '
        'lblPercentage
        '
        Me.lblPercentage.AutoSize = True
        Me.lblPercentage.Location = New System.Drawing.Point(8, 296)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Size = New System.Drawing.Size(90, 13)
        Me.lblPercentage.TabIndex = 23
        Me.lblPercentage.Text = "Tax % *"
        '
        'txtPercentage
        '
        Me.txtPercentage.Location = New System.Drawing.Point(120, 293)
        Me.txtPercentage.Name = "txtPercentage"
        Me.txtPercentage.Size = New System.Drawing.Size(140, 21)
        Me.txtPercentage.TabIndex = 4
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.AutoSize = True
        Me.lblTaxAmount.Location = New System.Drawing.Point(8, 323)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Size = New System.Drawing.Size(90, 13)
        Me.lblTaxAmount.TabIndex = 24
        Me.lblTaxAmount.Text = "Amount"
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.Location = New System.Drawing.Point(120, 320)
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.Size = New System.Drawing.Size(140, 21)
        Me.txtTaxAmount.TabIndex = 5
        Me.txtTaxAmount.ReadOnly = True
        Me.txtTaxAmount.TabStop = False
        '
        'lblNSTaxDetails
        '
        Me.lblNSTaxDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblNSTaxDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNSTaxDetails.Location = New System.Drawing.Point(8, 47)
        Me.lblNSTaxDetails.Name = "lblNSTaxDetails"
        Me.lblNSTaxDetails.Size = New System.Drawing.Size(413, 18)
        Me.lblNSTaxDetails.TabIndex = 180
        Me.lblNSTaxDetails.Text = "Tax Details"
        '
        'grdNSTaxDetails
        '
        Me.grdNSTaxDetails.AllowUserToAddRows = False
        Me.grdNSTaxDetails.AllowUserToDeleteRows = False
        Me.grdNSTaxDetails.AllowUserToOrderColumns = True
        Me.grdNSTaxDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSTaxDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdNSTaxDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdNSTaxDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdNSTaxDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdNSTaxDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdNSTaxDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdNSTaxDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNSTaxDetails.EnableHeadersVisualStyles = False
        Me.grdNSTaxDetails.GridColor = System.Drawing.Color.Gray
        Me.grdNSTaxDetails.Location = New System.Drawing.Point(8, 68)
        Me.grdNSTaxDetails.MultiSelect = False
        Me.grdNSTaxDetails.Name = "grdNSTaxDetails"
        Me.grdNSTaxDetails.ReadOnly = True
        Me.grdNSTaxDetails.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdNSTaxDetails.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdNSTaxDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNSTaxDetails.Size = New System.Drawing.Size(398, 134)
        Me.grdNSTaxDetails.TabIndex = 179
        Me.grdNSTaxDetails.TabStop = False
        '
        'frmNSTaxDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(429, 385)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTax)
        Me.Controls.Add(Me.cboTax)
        Me.Controls.Add(Me.lblTaxableItem)
        Me.Controls.Add(Me.txtTaxableItem)
        Me.Controls.Add(Me.lblTaxableAmount)
        Me.Controls.Add(Me.txtTaxableAmount)
        Me.Controls.Add(Me.lblPercentage)
        Me.Controls.Add(Me.txtPercentage)
        Me.Controls.Add(Me.lblTaxAmount)
        Me.Controls.Add(Me.txtTaxAmount)
        Me.Controls.Add(Me.lblNSTaxDetails)
        Me.Controls.Add(Me.grdNSTaxDetails)
        Me.Controls.Add(Me.tsNSTaxDetails)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNSTaxDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tax Details"
        Me.tsNSTaxDetails.ResumeLayout(False)
        Me.tsNSTaxDetails.PerformLayout()
        CType(Me.epNSTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdNSTaxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsNSTaxDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssClose As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epNSTaxDetails As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblTax As System.Windows.Forms.Label
    Friend WithEvents cboTax As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaxableItem As System.Windows.Forms.Label
    Friend WithEvents txtTaxableItem As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxableAmount As System.Windows.Forms.Label
    Friend WithEvents txtTaxableAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents txtPercentage As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxAmount As System.Windows.Forms.Label
    Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblNSTaxDetails As System.Windows.Forms.Label
    Friend WithEvents grdNSTaxDetails As System.Windows.Forms.DataGridView
    Friend WithEvents ttNSTaxDetails As System.Windows.Forms.ToolTip

End Class
End Namespace
