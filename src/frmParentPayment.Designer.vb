Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParentPayment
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
        Me.tsParentPayment = New System.Windows.Forms.ToolStrip()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblParentCompany = New System.Windows.Forms.Label()
        Me.grdParentCompany = New System.Windows.Forms.DataGridView()
        Me.lblOrders = New System.Windows.Forms.Label()
        Me.grdOrders = New System.Windows.Forms.DataGridView()
        Me.lblPaymentDetails = New System.Windows.Forms.Label()
        Me.grdPaymentDetails = New System.Windows.Forms.DataGridView()
        Me.grpPayment = New System.Windows.Forms.GroupBox()
        Me.lblPaymentType = New System.Windows.Forms.Label()
        Me.cboPaymentType = New System.Windows.Forms.ComboBox()
        Me.lblChequeNo = New System.Windows.Forms.Label()
        Me.txtChequeNo = New System.Windows.Forms.TextBox()
        Me.lblChequeDate = New System.Windows.Forms.Label()
        Me.dtpChequeDate = New System.Windows.Forms.DateTimePicker()
        Me.lblBankName = New System.Windows.Forms.Label()
        Me.txtBankName = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.btnAddPayment = New System.Windows.Forms.Button()
        Me.tsParentPayment.SuspendLayout()
        CType(Me.grdParentCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPaymentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPayment.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsParentPayment
        '
        Me.tsParentPayment.BackColor = System.Drawing.Color.White
        Me.tsParentPayment.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsParentPayment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbClose})
        Me.tsParentPayment.Location = New System.Drawing.Point(0, 0)
        Me.tsParentPayment.Name = "tsParentPayment"
        Me.tsParentPayment.Size = New System.Drawing.Size(1000, 36)
        Me.tsParentPayment.TabIndex = 20
        Me.tsParentPayment.Text = "Parent Payment"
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
        'lblDisplay
        '
        Me.lblDisplay.BackColor = System.Drawing.Color.Transparent
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.Location = New System.Drawing.Point(500, 45)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(480, 20)
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParentCompany
        '
        Me.lblParentCompany.AutoSize = True
        Me.lblParentCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblParentCompany.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParentCompany.Location = New System.Drawing.Point(12, 75)
        Me.lblParentCompany.Name = "lblParentCompany"
        Me.lblParentCompany.Text = "Parent Companies"
        '
        'grdParentCompany
        '
        Me.grdParentCompany.AllowUserToAddRows = False
        Me.grdParentCompany.AllowUserToDeleteRows = False
        Me.grdParentCompany.AllowUserToResizeRows = False
        Me.grdParentCompany.BackgroundColor = System.Drawing.Color.White
        Me.grdParentCompany.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdParentCompany.GridColor = System.Drawing.Color.Gray
        Me.grdParentCompany.Location = New System.Drawing.Point(12, 92)
        Me.grdParentCompany.MultiSelect = False
        Me.grdParentCompany.Name = "grdParentCompany"
        Me.grdParentCompany.ReadOnly = True
        Me.grdParentCompany.RowHeadersVisible = False
        Me.grdParentCompany.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdParentCompany.Size = New System.Drawing.Size(976, 150)
        Me.grdParentCompany.TabIndex = 1
        Me.grdParentCompany.TabStop = False
        '
        'lblOrders
        '
        Me.lblOrders.AutoSize = True
        Me.lblOrders.BackColor = System.Drawing.Color.Transparent
        Me.lblOrders.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrders.Location = New System.Drawing.Point(12, 252)
        Me.lblOrders.Name = "lblOrders"
        Me.lblOrders.Text = "Orders"
        '
        'grdOrders
        '
        Me.grdOrders.AllowUserToAddRows = False
        Me.grdOrders.AllowUserToDeleteRows = False
        Me.grdOrders.AllowUserToResizeRows = False
        Me.grdOrders.BackgroundColor = System.Drawing.Color.White
        Me.grdOrders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdOrders.GridColor = System.Drawing.Color.Gray
        Me.grdOrders.Location = New System.Drawing.Point(12, 269)
        Me.grdOrders.MultiSelect = False
        Me.grdOrders.Name = "grdOrders"
        Me.grdOrders.ReadOnly = True
        Me.grdOrders.RowHeadersVisible = False
        Me.grdOrders.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOrders.Size = New System.Drawing.Size(976, 150)
        Me.grdOrders.TabIndex = 2
        Me.grdOrders.TabStop = False
        '
        'lblPaymentDetails
        '
        Me.lblPaymentDetails.AutoSize = True
        Me.lblPaymentDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblPaymentDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaymentDetails.Location = New System.Drawing.Point(12, 429)
        Me.lblPaymentDetails.Name = "lblPaymentDetails"
        Me.lblPaymentDetails.Text = "Payments"
        '
        'grdPaymentDetails
        '
        Me.grdPaymentDetails.AllowUserToAddRows = False
        Me.grdPaymentDetails.AllowUserToDeleteRows = False
        Me.grdPaymentDetails.AllowUserToResizeRows = False
        Me.grdPaymentDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdPaymentDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPaymentDetails.GridColor = System.Drawing.Color.Gray
        Me.grdPaymentDetails.Location = New System.Drawing.Point(12, 446)
        Me.grdPaymentDetails.MultiSelect = False
        Me.grdPaymentDetails.Name = "grdPaymentDetails"
        Me.grdPaymentDetails.ReadOnly = True
        Me.grdPaymentDetails.RowHeadersVisible = False
        Me.grdPaymentDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPaymentDetails.Size = New System.Drawing.Size(640, 150)
        Me.grdPaymentDetails.TabIndex = 3
        Me.grdPaymentDetails.TabStop = False
        '
        'grpPayment
        '
        Me.grpPayment.Controls.Add(Me.lblPaymentType)
        Me.grpPayment.Controls.Add(Me.cboPaymentType)
        Me.grpPayment.Controls.Add(Me.lblChequeNo)
        Me.grpPayment.Controls.Add(Me.txtChequeNo)
        Me.grpPayment.Controls.Add(Me.lblChequeDate)
        Me.grpPayment.Controls.Add(Me.dtpChequeDate)
        Me.grpPayment.Controls.Add(Me.lblBankName)
        Me.grpPayment.Controls.Add(Me.txtBankName)
        Me.grpPayment.Controls.Add(Me.lblAmount)
        Me.grpPayment.Controls.Add(Me.txtAmount)
        Me.grpPayment.Controls.Add(Me.btnAddPayment)
        Me.grpPayment.Location = New System.Drawing.Point(664, 440)
        Me.grpPayment.Name = "grpPayment"
        Me.grpPayment.Size = New System.Drawing.Size(324, 185)
        Me.grpPayment.TabIndex = 4
        Me.grpPayment.TabStop = False
        Me.grpPayment.Text = "Payment"
        '
        'lblPaymentType
        '
        Me.lblPaymentType.AutoSize = True
        Me.lblPaymentType.BackColor = System.Drawing.Color.Transparent
        Me.lblPaymentType.Location = New System.Drawing.Point(10, 23)
        Me.lblPaymentType.Name = "lblPaymentType"
        Me.lblPaymentType.Text = "Payment Type"
        '
        'cboPaymentType
        '
        Me.cboPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaymentType.Location = New System.Drawing.Point(110, 19)
        Me.cboPaymentType.Name = "cboPaymentType"
        Me.cboPaymentType.Size = New System.Drawing.Size(200, 21)
        Me.cboPaymentType.TabIndex = 1
        '
        'lblChequeNo
        '
        Me.lblChequeNo.AutoSize = True
        Me.lblChequeNo.BackColor = System.Drawing.Color.Transparent
        Me.lblChequeNo.Location = New System.Drawing.Point(10, 50)
        Me.lblChequeNo.Name = "lblChequeNo"
        Me.lblChequeNo.Text = "Cheque No."
        '
        'txtChequeNo
        '
        Me.txtChequeNo.Location = New System.Drawing.Point(110, 46)
        Me.txtChequeNo.MaxLength = 50
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.Size = New System.Drawing.Size(200, 21)
        Me.txtChequeNo.TabIndex = 2
        '
        'lblChequeDate
        '
        Me.lblChequeDate.AutoSize = True
        Me.lblChequeDate.BackColor = System.Drawing.Color.Transparent
        Me.lblChequeDate.Location = New System.Drawing.Point(10, 77)
        Me.lblChequeDate.Name = "lblChequeDate"
        Me.lblChequeDate.Text = "Cheque Date"
        '
        'dtpChequeDate
        '
        Me.dtpChequeDate.Checked = False
        Me.dtpChequeDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpChequeDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpChequeDate.Location = New System.Drawing.Point(110, 73)
        Me.dtpChequeDate.Name = "dtpChequeDate"
        Me.dtpChequeDate.ShowCheckBox = True
        Me.dtpChequeDate.Size = New System.Drawing.Size(120, 21)
        Me.dtpChequeDate.TabIndex = 3
        '
        'lblBankName
        '
        Me.lblBankName.AutoSize = True
        Me.lblBankName.BackColor = System.Drawing.Color.Transparent
        Me.lblBankName.Location = New System.Drawing.Point(10, 104)
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.Text = "Bank Name"
        '
        'txtBankName
        '
        Me.txtBankName.Location = New System.Drawing.Point(110, 100)
        Me.txtBankName.MaxLength = 100
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(200, 21)
        Me.txtBankName.TabIndex = 4
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblAmount.Location = New System.Drawing.Point(10, 131)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(110, 127)
        Me.txtAmount.MaxLength = 12
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtAmount.TabIndex = 5
        '
        'btnAddPayment
        '
        Me.btnAddPayment.Enabled = False
        Me.btnAddPayment.Location = New System.Drawing.Point(235, 150)
        Me.btnAddPayment.Name = "btnAddPayment"
        Me.btnAddPayment.Size = New System.Drawing.Size(75, 27)
        Me.btnAddPayment.TabIndex = 6
        Me.btnAddPayment.Text = "Add"
        Me.btnAddPayment.UseVisualStyleBackColor = True
        '
        'frmParentPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.grpPayment)
        Me.Controls.Add(Me.grdPaymentDetails)
        Me.Controls.Add(Me.lblPaymentDetails)
        Me.Controls.Add(Me.grdOrders)
        Me.Controls.Add(Me.lblOrders)
        Me.Controls.Add(Me.grdParentCompany)
        Me.Controls.Add(Me.lblParentCompany)
        Me.Controls.Add(Me.lblDisplay)
        Me.Controls.Add(Me.tsParentPayment)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmParentPayment"
        Me.Text = "Parent Payment"
        Me.tsParentPayment.ResumeLayout(False)
        Me.tsParentPayment.PerformLayout()
        CType(Me.grdParentCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPayment.ResumeLayout(False)
        Me.grpPayment.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsParentPayment As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblParentCompany As System.Windows.Forms.Label
    Friend WithEvents grdParentCompany As System.Windows.Forms.DataGridView
    Friend WithEvents lblOrders As System.Windows.Forms.Label
    Friend WithEvents grdOrders As System.Windows.Forms.DataGridView
    Friend WithEvents lblPaymentDetails As System.Windows.Forms.Label
    Friend WithEvents grdPaymentDetails As System.Windows.Forms.DataGridView
    Friend WithEvents grpPayment As System.Windows.Forms.GroupBox
    Friend WithEvents lblPaymentType As System.Windows.Forms.Label
    Friend WithEvents cboPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents lblChequeNo As System.Windows.Forms.Label
    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents lblChequeDate As System.Windows.Forms.Label
    Friend WithEvents dtpChequeDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblBankName As System.Windows.Forms.Label
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnAddPayment As System.Windows.Forms.Button
End Class
End Namespace
