Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewAMC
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
        Me.epNewAMC = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsNewAMC = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.cboCustomer = New System.Windows.Forms.ComboBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblSerialNo = New System.Windows.Forms.Label
        Me.txtSerialNo = New System.Windows.Forms.TextBox
        Me.lblBrandName = New System.Windows.Forms.Label
        Me.txtBrandName = New System.Windows.Forms.TextBox
        Me.lblModelName = New System.Windows.Forms.Label
        Me.txtModelName = New System.Windows.Forms.TextBox
        Me.lblTonnage = New System.Windows.Forms.Label
        Me.txtTonnage = New System.Windows.Forms.TextBox
        Me.lblType = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.lblAMCDate = New System.Windows.Forms.Label
        Me.dtpAMCDate = New System.Windows.Forms.DateTimePicker
        Me.lblAMCExpiryDate = New System.Windows.Forms.Label
        Me.dtpAMCExpiryDate = New System.Windows.Forms.DateTimePicker
        Me.lblAMCAmount = New System.Windows.Forms.Label
        Me.txtAMCAmount = New System.Windows.Forms.TextBox
        Me.lblNote = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        CType(Me.epNewAMC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsNewAMC.SuspendLayout()
        Me.SuspendLayout()
        '
        'epNewAMC
        '
        Me.epNewAMC.ContainerControl = Me
        '
        'tsNewAMC
        '
        Me.tsNewAMC.BackColor = System.Drawing.Color.White
        Me.tsNewAMC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsNewAMC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsNewAMC.Location = New System.Drawing.Point(0, 0)
        Me.tsNewAMC.Name = "tsNewAMC"
        Me.tsNewAMC.Size = New System.Drawing.Size(1028, 36)
        Me.tsNewAMC.TabIndex = 0
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources._New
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
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomer.Location = New System.Drawing.Point(20, 53)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(80, 13)
        Me.lblCustomer.TabIndex = 1
        Me.lblCustomer.Text = "Billing Name *"
        '
        'cboCustomer
        '
        Me.cboCustomer.FormattingEnabled = True
        Me.cboCustomer.Location = New System.Drawing.Point(150, 50)
        Me.cboCustomer.Name = "cboCustomer"
        Me.cboCustomer.Size = New System.Drawing.Size(220, 21)
        Me.cboCustomer.TabIndex = 2
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(20, 83)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(80, 13)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "Installation Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(150, 80)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(220, 21)
        Me.txtName.TabIndex = 4
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Location = New System.Drawing.Point(20, 113)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(80, 13)
        Me.lblAddress.TabIndex = 5
        Me.lblAddress.Text = "Address"
        '
        'txtAddress
        '
        Me.txtAddress.Multiline = True
        Me.txtAddress.Location = New System.Drawing.Point(150, 110)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(220, 45)
        Me.txtAddress.TabIndex = 6
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPhone.Location = New System.Drawing.Point(20, 167)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(80, 13)
        Me.lblPhone.TabIndex = 7
        Me.lblPhone.Text = "Telephone"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(150, 164)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(220, 21)
        Me.txtPhone.TabIndex = 8
        '
        'lblSerialNo
        '
        Me.lblSerialNo.AutoSize = True
        Me.lblSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNo.Location = New System.Drawing.Point(20, 197)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.Size = New System.Drawing.Size(80, 13)
        Me.lblSerialNo.TabIndex = 9
        Me.lblSerialNo.Text = "Serial No *"
        '
        'txtSerialNo
        '
        Me.txtSerialNo.Location = New System.Drawing.Point(150, 194)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.Size = New System.Drawing.Size(220, 21)
        Me.txtSerialNo.TabIndex = 10
        '
        'lblBrandName
        '
        Me.lblBrandName.AutoSize = True
        Me.lblBrandName.BackColor = System.Drawing.Color.Transparent
        Me.lblBrandName.Location = New System.Drawing.Point(20, 227)
        Me.lblBrandName.Name = "lblBrandName"
        Me.lblBrandName.Size = New System.Drawing.Size(80, 13)
        Me.lblBrandName.TabIndex = 11
        Me.lblBrandName.Text = "Brand"
        '
        'txtBrandName
        '
        Me.txtBrandName.Location = New System.Drawing.Point(150, 224)
        Me.txtBrandName.Name = "txtBrandName"
        Me.txtBrandName.Size = New System.Drawing.Size(220, 21)
        Me.txtBrandName.TabIndex = 12
        '
        'lblModelName
        '
        Me.lblModelName.AutoSize = True
        Me.lblModelName.BackColor = System.Drawing.Color.Transparent
        Me.lblModelName.Location = New System.Drawing.Point(20, 257)
        Me.lblModelName.Name = "lblModelName"
        Me.lblModelName.Size = New System.Drawing.Size(80, 13)
        Me.lblModelName.TabIndex = 13
        Me.lblModelName.Text = "Model"
        '
        'txtModelName
        '
        Me.txtModelName.Location = New System.Drawing.Point(150, 254)
        Me.txtModelName.Name = "txtModelName"
        Me.txtModelName.Size = New System.Drawing.Size(220, 21)
        Me.txtModelName.TabIndex = 14
        '
        'lblTonnage
        '
        Me.lblTonnage.AutoSize = True
        Me.lblTonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblTonnage.Location = New System.Drawing.Point(20, 287)
        Me.lblTonnage.Name = "lblTonnage"
        Me.lblTonnage.Size = New System.Drawing.Size(80, 13)
        Me.lblTonnage.TabIndex = 15
        Me.lblTonnage.Text = "Capacity"
        '
        'txtTonnage
        '
        Me.txtTonnage.Location = New System.Drawing.Point(150, 284)
        Me.txtTonnage.Name = "txtTonnage"
        Me.txtTonnage.Size = New System.Drawing.Size(220, 21)
        Me.txtTonnage.TabIndex = 16
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Location = New System.Drawing.Point(20, 317)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(80, 13)
        Me.lblType.TabIndex = 17
        Me.lblType.Text = "Type"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(150, 314)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(220, 21)
        Me.cboType.TabIndex = 18
        '
        'lblAMCDate
        '
        Me.lblAMCDate.AutoSize = True
        Me.lblAMCDate.BackColor = System.Drawing.Color.Transparent
        Me.lblAMCDate.Location = New System.Drawing.Point(20, 347)
        Me.lblAMCDate.Name = "lblAMCDate"
        Me.lblAMCDate.Size = New System.Drawing.Size(80, 13)
        Me.lblAMCDate.TabIndex = 19
        Me.lblAMCDate.Text = "AMC Date"
        '
        'dtpAMCDate
        '
        Me.dtpAMCDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAMCDate.Location = New System.Drawing.Point(150, 344)
        Me.dtpAMCDate.Name = "dtpAMCDate"
        Me.dtpAMCDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpAMCDate.TabIndex = 20
        '
        'lblAMCExpiryDate
        '
        Me.lblAMCExpiryDate.AutoSize = True
        Me.lblAMCExpiryDate.BackColor = System.Drawing.Color.Transparent
        Me.lblAMCExpiryDate.Location = New System.Drawing.Point(20, 377)
        Me.lblAMCExpiryDate.Name = "lblAMCExpiryDate"
        Me.lblAMCExpiryDate.Size = New System.Drawing.Size(80, 13)
        Me.lblAMCExpiryDate.TabIndex = 21
        Me.lblAMCExpiryDate.Text = "AMC Expiry Date"
        '
        'dtpAMCExpiryDate
        '
        Me.dtpAMCExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAMCExpiryDate.Location = New System.Drawing.Point(150, 374)
        Me.dtpAMCExpiryDate.Name = "dtpAMCExpiryDate"
        Me.dtpAMCExpiryDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpAMCExpiryDate.TabIndex = 22
        '
        'lblAMCAmount
        '
        Me.lblAMCAmount.AutoSize = True
        Me.lblAMCAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAMCAmount.Location = New System.Drawing.Point(20, 407)
        Me.lblAMCAmount.Name = "lblAMCAmount"
        Me.lblAMCAmount.Size = New System.Drawing.Size(80, 13)
        Me.lblAMCAmount.TabIndex = 23
        Me.lblAMCAmount.Text = "AMC Amount"
        '
        'txtAMCAmount
        '
        Me.txtAMCAmount.Location = New System.Drawing.Point(150, 404)
        Me.txtAMCAmount.Name = "txtAMCAmount"
        Me.txtAMCAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtAMCAmount.TabIndex = 24
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.BackColor = System.Drawing.Color.Transparent
        Me.lblNote.Location = New System.Drawing.Point(20, 437)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(80, 13)
        Me.lblNote.TabIndex = 25
        Me.lblNote.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.Multiline = True
        Me.txtNote.Location = New System.Drawing.Point(150, 434)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(220, 45)
        Me.txtNote.TabIndex = 26
        '
        'frmNewAMC
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.cboCustomer)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblSerialNo)
        Me.Controls.Add(Me.txtSerialNo)
        Me.Controls.Add(Me.lblBrandName)
        Me.Controls.Add(Me.txtBrandName)
        Me.Controls.Add(Me.lblModelName)
        Me.Controls.Add(Me.txtModelName)
        Me.Controls.Add(Me.lblTonnage)
        Me.Controls.Add(Me.txtTonnage)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.lblAMCDate)
        Me.Controls.Add(Me.dtpAMCDate)
        Me.Controls.Add(Me.lblAMCExpiryDate)
        Me.Controls.Add(Me.dtpAMCExpiryDate)
        Me.Controls.Add(Me.lblAMCAmount)
        Me.Controls.Add(Me.txtAMCAmount)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.tsNewAMC)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmNewAMC"
        Me.ShowInTaskbar = False
        Me.Text = "New AMC"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epNewAMC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsNewAMC.ResumeLayout(False)
        Me.tsNewAMC.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epNewAMC As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsNewAMC As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents cboCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialNo As System.Windows.Forms.Label
    Friend WithEvents txtSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents lblBrandName As System.Windows.Forms.Label
    Friend WithEvents txtBrandName As System.Windows.Forms.TextBox
    Friend WithEvents lblModelName As System.Windows.Forms.Label
    Friend WithEvents txtModelName As System.Windows.Forms.TextBox
    Friend WithEvents lblTonnage As System.Windows.Forms.Label
    Friend WithEvents txtTonnage As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAMCDate As System.Windows.Forms.Label
    Friend WithEvents dtpAMCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAMCExpiryDate As System.Windows.Forms.Label
    Friend WithEvents dtpAMCExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAMCAmount As System.Windows.Forms.Label
    Friend WithEvents txtAMCAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
End Class
End Namespace
