Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDepartmentSettings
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
        Me.epDepartment = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsDepartment = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblTaxNo = New System.Windows.Forms.Label
        Me.txtTaxNo = New System.Windows.Forms.TextBox
        CType(Me.epDepartment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsDepartment.SuspendLayout()
        Me.SuspendLayout()
        '
        'epDepartment
        '
        Me.epDepartment.ContainerControl = Me
        '
        'tsDepartment
        '
        Me.tsDepartment.BackColor = System.Drawing.Color.White
        Me.tsDepartment.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsDepartment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsDepartment.Location = New System.Drawing.Point(0, 0)
        Me.tsDepartment.Name = "tsDepartment"
        Me.tsDepartment.Size = New System.Drawing.Size(400, 36)
        Me.tsDepartment.TabIndex = 20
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
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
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
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(12, 55)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(85, 13)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Company Name *"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(110, 52)
        Me.txtName.MaxLength = 255
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 21)
        Me.txtName.TabIndex = 1
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Location = New System.Drawing.Point(12, 84)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblAddress.TabIndex = 2
        Me.lblAddress.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(110, 81)
        Me.txtAddress.MaxLength = 255
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddress.Size = New System.Drawing.Size(270, 70)
        Me.txtAddress.TabIndex = 3
        '
        'lblTaxNo
        '
        Me.lblTaxNo.AutoSize = True
        Me.lblTaxNo.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxNo.Location = New System.Drawing.Point(12, 163)
        Me.lblTaxNo.Name = "lblTaxNo"
        Me.lblTaxNo.Size = New System.Drawing.Size(44, 13)
        Me.lblTaxNo.TabIndex = 4
        Me.lblTaxNo.Text = "Tax No."
        '
        'txtTaxNo
        '
        Me.txtTaxNo.Location = New System.Drawing.Point(110, 160)
        Me.txtTaxNo.MaxLength = 255
        Me.txtTaxNo.Name = "txtTaxNo"
        Me.txtTaxNo.Size = New System.Drawing.Size(270, 21)
        Me.txtTaxNo.TabIndex = 5
        '
        'frmDepartmentSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(400, 200)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblTaxNo)
        Me.Controls.Add(Me.txtTaxNo)
        Me.Controls.Add(Me.tsDepartment)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDepartmentSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report Settings"
        CType(Me.epDepartment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsDepartment.ResumeLayout(False)
        Me.tsDepartment.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epDepartment As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsDepartment As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxNo As System.Windows.Forms.Label
    Friend WithEvents txtTaxNo As System.Windows.Forms.TextBox
End Class
End Namespace
