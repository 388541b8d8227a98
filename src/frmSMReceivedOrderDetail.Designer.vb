Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMReceivedOrderDetail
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
        Me.tsReceivedOrder = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.txtSerialNo = New System.Windows.Forms.TextBox()
        Me.lblSerialNo = New System.Windows.Forms.Label()
        Me.dtpDeliveryDate = New System.Windows.Forms.DateTimePicker()
        Me.lblDeliveryDate = New System.Windows.Forms.Label()
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox()
        Me.lblInvoiceNo = New System.Windows.Forms.Label()
        Me.dtpInvoiceDate = New System.Windows.Forms.DateTimePicker()
        Me.lblInvoiceDate = New System.Windows.Forms.Label()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.lblRemarks = New System.Windows.Forms.Label()
        Me.epSMReceivedOrderDetail = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsReceivedOrder.SuspendLayout()
        CType(Me.epSMReceivedOrderDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsReceivedOrder
        '
        Me.tsReceivedOrder.BackColor = System.Drawing.Color.White
        Me.tsReceivedOrder.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsReceivedOrder.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsReceivedOrder.Location = New System.Drawing.Point(0, 0)
        Me.tsReceivedOrder.Name = "tsReceivedOrder"
        Me.tsReceivedOrder.Size = New System.Drawing.Size(360, 36)
        Me.tsReceivedOrder.TabIndex = 0
        '
        'tsbSave
        '
        Me.tsbSave.Image = Global.My.Resources.Resources.Save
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
        Me.tsbClose.Image = Global.My.Resources.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblSerialNo
        '
        Me.lblSerialNo.AutoSize = True
        Me.lblSerialNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNo.Location = New System.Drawing.Point(12, 54)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.TabIndex = 1
        Me.lblSerialNo.Text = "Serial No. *"
        '
        'txtSerialNo
        '
        Me.txtSerialNo.MaxLength = 50
        Me.txtSerialNo.Location = New System.Drawing.Point(130, 50)
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.Size = New System.Drawing.Size(210, 21)
        Me.txtSerialNo.TabIndex = 2
        '
        'lblDeliveryDate
        '
        Me.lblDeliveryDate.AutoSize = True
        Me.lblDeliveryDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDeliveryDate.Location = New System.Drawing.Point(12, 83)
        Me.lblDeliveryDate.Name = "lblDeliveryDate"
        Me.lblDeliveryDate.TabIndex = 3
        Me.lblDeliveryDate.Text = "Delivery Date"
        '
        'dtpDeliveryDate
        '
        Me.dtpDeliveryDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpDeliveryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDeliveryDate.Location = New System.Drawing.Point(130, 79)
        Me.dtpDeliveryDate.Name = "dtpDeliveryDate"
        Me.dtpDeliveryDate.Size = New System.Drawing.Size(210, 21)
        Me.dtpDeliveryDate.TabIndex = 4
        '
        'lblInvoiceNo
        '
        Me.lblInvoiceNo.AutoSize = True
        Me.lblInvoiceNo.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceNo.Location = New System.Drawing.Point(12, 112)
        Me.lblInvoiceNo.Name = "lblInvoiceNo"
        Me.lblInvoiceNo.TabIndex = 5
        Me.lblInvoiceNo.Text = "Parent Invoice No."
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.MaxLength = 50
        Me.txtInvoiceNo.Location = New System.Drawing.Point(130, 108)
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(210, 21)
        Me.txtInvoiceNo.TabIndex = 6
        '
        'lblInvoiceDate
        '
        Me.lblInvoiceDate.AutoSize = True
        Me.lblInvoiceDate.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceDate.Location = New System.Drawing.Point(12, 141)
        Me.lblInvoiceDate.Name = "lblInvoiceDate"
        Me.lblInvoiceDate.TabIndex = 7
        Me.lblInvoiceDate.Text = "Parent Invoice Date"
        '
        'dtpInvoiceDate
        '
        Me.dtpInvoiceDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpInvoiceDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInvoiceDate.Location = New System.Drawing.Point(130, 137)
        Me.dtpInvoiceDate.Name = "dtpInvoiceDate"
        Me.dtpInvoiceDate.Size = New System.Drawing.Size(210, 21)
        Me.dtpInvoiceDate.TabIndex = 8
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Location = New System.Drawing.Point(12, 170)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.TabIndex = 9
        Me.lblRemarks.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.MaxLength = 255
        Me.txtRemarks.Location = New System.Drawing.Point(130, 166)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(210, 60)
        Me.txtRemarks.TabIndex = 10
        '
        'epSMReceivedOrderDetail
        '
        Me.epSMReceivedOrderDetail.ContainerControl = Me
        '
        'frmSMReceivedOrderDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(360, 244)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtSerialNo)
        Me.Controls.Add(Me.lblSerialNo)
        Me.Controls.Add(Me.dtpDeliveryDate)
        Me.Controls.Add(Me.lblDeliveryDate)
        Me.Controls.Add(Me.txtInvoiceNo)
        Me.Controls.Add(Me.lblInvoiceNo)
        Me.Controls.Add(Me.dtpInvoiceDate)
        Me.Controls.Add(Me.lblInvoiceDate)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.tsReceivedOrder)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSMReceivedOrderDetail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Receive Order"
        Me.tsReceivedOrder.ResumeLayout(False)
        Me.tsReceivedOrder.PerformLayout()
        CType(Me.epSMReceivedOrderDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsReceivedOrder As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialNo As System.Windows.Forms.Label
    Friend WithEvents dtpDeliveryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblDeliveryDate As System.Windows.Forms.Label
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents lblInvoiceNo As System.Windows.Forms.Label
    Friend WithEvents dtpInvoiceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblInvoiceDate As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents epSMReceivedOrderDetail As System.Windows.Forms.ErrorProvider
End Class
End Namespace
