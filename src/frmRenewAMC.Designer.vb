Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRenewAMC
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
        Me.epRenewAMC = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsRenewAMC = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbAMCLetter = New System.Windows.Forms.ToolStripButton
        Me.tssPrint = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblExpiringTill = New System.Windows.Forms.Label
        Me.dtpExpiringTill = New System.Windows.Forms.DateTimePicker
        Me.btnShow = New System.Windows.Forms.Button
        Me.grdRenewAMC = New System.Windows.Forms.DataGridView
        Me.lblCardNo = New System.Windows.Forms.Label
        Me.txtCardNo = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblSerialNo = New System.Windows.Forms.Label
        Me.txtSerialNo = New System.Windows.Forms.TextBox
        Me.lblModelName = New System.Windows.Forms.Label
        Me.txtModelName = New System.Windows.Forms.TextBox
        Me.lblOldExpiryDate = New System.Windows.Forms.Label
        Me.txtOldExpiryDate = New System.Windows.Forms.TextBox
        Me.lblType = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.lblAMCDate = New System.Windows.Forms.Label
        Me.dtpAMCDate = New System.Windows.Forms.DateTimePicker
        Me.lblAMCExpiryDate = New System.Windows.Forms.Label
        Me.dtpAMCExpiryDate = New System.Windows.Forms.DateTimePicker
        Me.lblAMCAmount = New System.Windows.Forms.Label
        Me.txtAMCAmount = New System.Windows.Forms.TextBox
        CType(Me.epRenewAMC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRenewAMC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsRenewAMC.SuspendLayout()
        Me.SuspendLayout()
        '
        'epRenewAMC
        '
        Me.epRenewAMC.ContainerControl = Me
        '
        'tsRenewAMC
        '
        Me.tsRenewAMC.BackColor = System.Drawing.Color.White
        Me.tsRenewAMC.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsRenewAMC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbAMCLetter, Me.tssPrint, Me.tsbClose})
        Me.tsRenewAMC.Location = New System.Drawing.Point(0, 0)
        Me.tsRenewAMC.Name = "tsRenewAMC"
        Me.tsRenewAMC.Size = New System.Drawing.Size(1028, 36)
        Me.tsRenewAMC.TabIndex = 0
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
        'tsbAMCLetter
        '
        Me.tsbAMCLetter.Image = My.Resources.Resources.printer
        Me.tsbAMCLetter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAMCLetter.Name = "tsbAMCLetter"
        Me.tsbAMCLetter.Size = New System.Drawing.Size(60, 33)
        Me.tsbAMCLetter.Text = "AMC Letter"
        Me.tsbAMCLetter.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssPrint
        '
        Me.tssPrint.Name = "tssPrint"
        Me.tssPrint.Size = New System.Drawing.Size(6, 36)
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
        'lblExpiringTill
        '
        Me.lblExpiringTill.AutoSize = True
        Me.lblExpiringTill.BackColor = System.Drawing.Color.Transparent
        Me.lblExpiringTill.Location = New System.Drawing.Point(20, 53)
        Me.lblExpiringTill.Name = "lblExpiringTill"
        Me.lblExpiringTill.Size = New System.Drawing.Size(80, 13)
        Me.lblExpiringTill.TabIndex = 1
        Me.lblExpiringTill.Text = "AMC Expiring till"
        '
        'dtpExpiringTill
        '
        Me.dtpExpiringTill.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExpiringTill.Location = New System.Drawing.Point(150, 50)
        Me.dtpExpiringTill.Name = "dtpExpiringTill"
        Me.dtpExpiringTill.Size = New System.Drawing.Size(100, 21)
        Me.dtpExpiringTill.TabIndex = 2
        '
        'btnShow
        '
        Me.btnShow.Location = New System.Drawing.Point(260, 49)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(75, 23)
        Me.btnShow.TabIndex = 3
        Me.btnShow.Text = "Show"
        Me.btnShow.UseVisualStyleBackColor = True
        '
        'grdRenewAMC
        '
        Me.grdRenewAMC.AllowUserToAddRows = False
        Me.grdRenewAMC.AllowUserToDeleteRows = False
        Me.grdRenewAMC.AllowUserToResizeRows = False
        Me.grdRenewAMC.BackgroundColor = System.Drawing.Color.White
        Me.grdRenewAMC.MultiSelect = False
        Me.grdRenewAMC.ReadOnly = True
        Me.grdRenewAMC.RowHeadersVisible = False
        Me.grdRenewAMC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRenewAMC.Location = New System.Drawing.Point(20, 80)
        Me.grdRenewAMC.Name = "grdRenewAMC"
        Me.grdRenewAMC.Size = New System.Drawing.Size(460, 300)
        Me.grdRenewAMC.TabIndex = 4
        '
        'lblCardNo
        '
        Me.lblCardNo.AutoSize = True
        Me.lblCardNo.BackColor = System.Drawing.Color.Transparent
        Me.lblCardNo.Location = New System.Drawing.Point(510, 53)
        Me.lblCardNo.Name = "lblCardNo"
        Me.lblCardNo.Size = New System.Drawing.Size(80, 13)
        Me.lblCardNo.TabIndex = 5
        Me.lblCardNo.Text = "Card No. *"
        '
        'txtCardNo
        '
        Me.txtCardNo.Location = New System.Drawing.Point(640, 50)
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Size = New System.Drawing.Size(100, 21)
        Me.txtCardNo.TabIndex = 6
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(510, 83)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(80, 13)
        Me.lblName.TabIndex = 7
        Me.lblName.Text = "Installation Name"
        '
        'txtName
        '
        Me.txtName.ReadOnly = True
        Me.txtName.Location = New System.Drawing.Point(640, 80)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(220, 21)
        Me.txtName.TabIndex = 8
        '
        'lblSerialNo
        '
        Me.lblSerialNo.AutoSize = True
        Me.lblSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNo.Location = New System.Drawing.Point(510, 113)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.Size = New System.Drawing.Size(80, 13)
        Me.lblSerialNo.TabIndex = 9
        Me.lblSerialNo.Text = "Serial No"
        '
        'txtSerialNo
        '
        Me.txtSerialNo.ReadOnly = True
        Me.txtSerialNo.Location = New System.Drawing.Point(640, 110)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.Size = New System.Drawing.Size(220, 21)
        Me.txtSerialNo.TabIndex = 10
        '
        'lblModelName
        '
        Me.lblModelName.AutoSize = True
        Me.lblModelName.BackColor = System.Drawing.Color.Transparent
        Me.lblModelName.Location = New System.Drawing.Point(510, 143)
        Me.lblModelName.Name = "lblModelName"
        Me.lblModelName.Size = New System.Drawing.Size(80, 13)
        Me.lblModelName.TabIndex = 11
        Me.lblModelName.Text = "Model"
        '
        'txtModelName
        '
        Me.txtModelName.ReadOnly = True
        Me.txtModelName.Location = New System.Drawing.Point(640, 140)
        Me.txtModelName.Name = "txtModelName"
        Me.txtModelName.Size = New System.Drawing.Size(220, 21)
        Me.txtModelName.TabIndex = 12
        '
        'lblOldExpiryDate
        '
        Me.lblOldExpiryDate.AutoSize = True
        Me.lblOldExpiryDate.BackColor = System.Drawing.Color.Transparent
        Me.lblOldExpiryDate.Location = New System.Drawing.Point(510, 173)
        Me.lblOldExpiryDate.Name = "lblOldExpiryDate"
        Me.lblOldExpiryDate.Size = New System.Drawing.Size(80, 13)
        Me.lblOldExpiryDate.TabIndex = 13
        Me.lblOldExpiryDate.Text = "AMC Expiry Date"
        '
        'txtOldExpiryDate
        '
        Me.txtOldExpiryDate.ReadOnly = True
        Me.txtOldExpiryDate.Location = New System.Drawing.Point(640, 170)
        Me.txtOldExpiryDate.Name = "txtOldExpiryDate"
        Me.txtOldExpiryDate.Size = New System.Drawing.Size(100, 21)
        Me.txtOldExpiryDate.TabIndex = 14
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Location = New System.Drawing.Point(510, 203)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(80, 13)
        Me.lblType.TabIndex = 15
        Me.lblType.Text = "Type"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(640, 200)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(220, 21)
        Me.cboType.TabIndex = 16
        '
        'lblAMCDate
        '
        Me.lblAMCDate.AutoSize = True
        Me.lblAMCDate.BackColor = System.Drawing.Color.Transparent
        Me.lblAMCDate.Location = New System.Drawing.Point(510, 233)
        Me.lblAMCDate.Name = "lblAMCDate"
        Me.lblAMCDate.Size = New System.Drawing.Size(80, 13)
        Me.lblAMCDate.TabIndex = 17
        Me.lblAMCDate.Text = "New AMC Date"
        '
        'dtpAMCDate
        '
        Me.dtpAMCDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAMCDate.Location = New System.Drawing.Point(640, 230)
        Me.dtpAMCDate.Name = "dtpAMCDate"
        Me.dtpAMCDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpAMCDate.TabIndex = 18
        '
        'lblAMCExpiryDate
        '
        Me.lblAMCExpiryDate.AutoSize = True
        Me.lblAMCExpiryDate.BackColor = System.Drawing.Color.Transparent
        Me.lblAMCExpiryDate.Location = New System.Drawing.Point(510, 263)
        Me.lblAMCExpiryDate.Name = "lblAMCExpiryDate"
        Me.lblAMCExpiryDate.Size = New System.Drawing.Size(80, 13)
        Me.lblAMCExpiryDate.TabIndex = 19
        Me.lblAMCExpiryDate.Text = "New Expiry Date"
        '
        'dtpAMCExpiryDate
        '
        Me.dtpAMCExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpAMCExpiryDate.Location = New System.Drawing.Point(640, 260)
        Me.dtpAMCExpiryDate.Name = "dtpAMCExpiryDate"
        Me.dtpAMCExpiryDate.Size = New System.Drawing.Size(100, 21)
        Me.dtpAMCExpiryDate.TabIndex = 20
        '
        'lblAMCAmount
        '
        Me.lblAMCAmount.AutoSize = True
        Me.lblAMCAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAMCAmount.Location = New System.Drawing.Point(510, 293)
        Me.lblAMCAmount.Name = "lblAMCAmount"
        Me.lblAMCAmount.Size = New System.Drawing.Size(80, 13)
        Me.lblAMCAmount.TabIndex = 21
        Me.lblAMCAmount.Text = "AMC Amount"
        '
        'txtAMCAmount
        '
        Me.txtAMCAmount.Location = New System.Drawing.Point(640, 290)
        Me.txtAMCAmount.Name = "txtAMCAmount"
        Me.txtAMCAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtAMCAmount.TabIndex = 22
        '
        'frmRenewAMC
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.lblExpiringTill)
        Me.Controls.Add(Me.dtpExpiringTill)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.grdRenewAMC)
        Me.Controls.Add(Me.lblCardNo)
        Me.Controls.Add(Me.txtCardNo)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblSerialNo)
        Me.Controls.Add(Me.txtSerialNo)
        Me.Controls.Add(Me.lblModelName)
        Me.Controls.Add(Me.txtModelName)
        Me.Controls.Add(Me.lblOldExpiryDate)
        Me.Controls.Add(Me.txtOldExpiryDate)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.lblAMCDate)
        Me.Controls.Add(Me.dtpAMCDate)
        Me.Controls.Add(Me.lblAMCExpiryDate)
        Me.Controls.Add(Me.dtpAMCExpiryDate)
        Me.Controls.Add(Me.lblAMCAmount)
        Me.Controls.Add(Me.txtAMCAmount)
        Me.Controls.Add(Me.tsRenewAMC)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmRenewAMC"
        Me.ShowInTaskbar = False
        Me.Text = "Renew AMC"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.epRenewAMC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRenewAMC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsRenewAMC.ResumeLayout(False)
        Me.tsRenewAMC.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents epRenewAMC As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsRenewAMC As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAMCLetter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssPrint As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblExpiringTill As System.Windows.Forms.Label
    Friend WithEvents dtpExpiringTill As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents grdRenewAMC As System.Windows.Forms.DataGridView
    Friend WithEvents lblCardNo As System.Windows.Forms.Label
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialNo As System.Windows.Forms.Label
    Friend WithEvents txtSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents lblModelName As System.Windows.Forms.Label
    Friend WithEvents txtModelName As System.Windows.Forms.TextBox
    Friend WithEvents lblOldExpiryDate As System.Windows.Forms.Label
    Friend WithEvents txtOldExpiryDate As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAMCDate As System.Windows.Forms.Label
    Friend WithEvents dtpAMCDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAMCExpiryDate As System.Windows.Forms.Label
    Friend WithEvents dtpAMCExpiryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAMCAmount As System.Windows.Forms.Label
    Friend WithEvents txtAMCAmount As System.Windows.Forms.TextBox
End Class
End Namespace
