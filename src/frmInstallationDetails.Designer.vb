Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInstallationDetails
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
        Me.txtSerialNo = New System.Windows.Forms.TextBox
        Me.txtInvoiceNo = New System.Windows.Forms.TextBox
        Me.txtInstalledAt = New System.Windows.Forms.TextBox
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.dtpInstallDate = New System.Windows.Forms.DateTimePicker
        Me.dtpInvoiceDate = New System.Windows.Forms.DateTimePicker
        Me.cboRegion = New System.Windows.Forms.ComboBox
        Me.tsInstallationDetails = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.lblSerialNo = New System.Windows.Forms.Label
        Me.lblInstalledDate = New System.Windows.Forms.Label
        Me.lblInvoiceNo = New System.Windows.Forms.Label
        Me.lblInvoiceDate = New System.Windows.Forms.Label
        Me.lblInstalledAt = New System.Windows.Forms.Label
        Me.lblRegion = New System.Windows.Forms.Label
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.epInstallationDet = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnRefRegion = New System.Windows.Forms.Button
        Me.btnAddRegion = New System.Windows.Forms.Button
        Me.ttInstallationDetails = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsInstallationDetails.SuspendLayout()
        CType(Me.epInstallationDet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSerialNo
        '
        Me.txtSerialNo.ForeColor = System.Drawing.Color.Black
        Me.txtSerialNo.Location = New System.Drawing.Point(121, 51)
        Me.txtSerialNo.MaxLength = 50
        Me.txtSerialNo.Name = "txtSerialNo"
        Me.txtSerialNo.Size = New System.Drawing.Size(228, 21)
        Me.txtSerialNo.TabIndex = 1
        Me.ttInstallationDetails.SetToolTip(Me.txtSerialNo, "Enter Product serial no.")
        '
        'txtInvoiceNo
        '
        Me.txtInvoiceNo.ForeColor = System.Drawing.Color.Black
        Me.txtInvoiceNo.Location = New System.Drawing.Point(121, 123)
        Me.txtInvoiceNo.MaxLength = 50
        Me.txtInvoiceNo.Name = "txtInvoiceNo"
        Me.txtInvoiceNo.Size = New System.Drawing.Size(228, 21)
        Me.txtInvoiceNo.TabIndex = 3
        Me.ttInstallationDetails.SetToolTip(Me.txtInvoiceNo, "Enter company invoice no.")
        '
        'txtInstalledAt
        '
        Me.txtInstalledAt.ForeColor = System.Drawing.Color.Black
        Me.txtInstalledAt.Location = New System.Drawing.Point(121, 195)
        Me.txtInstalledAt.MaxLength = 50
        Me.txtInstalledAt.Name = "txtInstalledAt"
        Me.txtInstalledAt.Size = New System.Drawing.Size(228, 21)
        Me.txtInstalledAt.TabIndex = 5
        Me.ttInstallationDetails.SetToolTip(Me.txtInstalledAt, "Enter installed at")
        '
        'txtRemarks
        '
        Me.txtRemarks.ForeColor = System.Drawing.Color.Black
        Me.txtRemarks.Location = New System.Drawing.Point(121, 267)
        Me.txtRemarks.MaxLength = 255
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtRemarks.Size = New System.Drawing.Size(228, 70)
        Me.txtRemarks.TabIndex = 9
        Me.ttInstallationDetails.SetToolTip(Me.txtRemarks, "Enter remark")
        '
        'dtpInstallDate
        '
        Me.dtpInstallDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInstallDate.Location = New System.Drawing.Point(121, 87)
        Me.dtpInstallDate.Name = "dtpInstallDate"
        Me.dtpInstallDate.Size = New System.Drawing.Size(86, 21)
        Me.dtpInstallDate.TabIndex = 2
        Me.ttInstallationDetails.SetToolTip(Me.dtpInstallDate, "Enter installed date")
        '
        'dtpInvoiceDate
        '
        Me.dtpInvoiceDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInvoiceDate.Location = New System.Drawing.Point(121, 159)
        Me.dtpInvoiceDate.Name = "dtpInvoiceDate"
        Me.dtpInvoiceDate.Size = New System.Drawing.Size(86, 21)
        Me.dtpInvoiceDate.TabIndex = 4
        Me.ttInstallationDetails.SetToolTip(Me.dtpInvoiceDate, "Enter invoice date")
        '
        'cboRegion
        '
        Me.cboRegion.ForeColor = System.Drawing.Color.Black
        Me.cboRegion.FormattingEnabled = True
        Me.cboRegion.Location = New System.Drawing.Point(121, 231)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(163, 21)
        Me.cboRegion.TabIndex = 6
        Me.ttInstallationDetails.SetToolTip(Me.cboRegion, "Select Region")
        '
        'tsInstallationDetails
        '
        Me.tsInstallationDetails.BackColor = System.Drawing.Color.White
        Me.tsInstallationDetails.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsInstallationDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsInstallationDetails.Location = New System.Drawing.Point(0, 0)
        Me.tsInstallationDetails.Name = "tsInstallationDetails"
        Me.tsInstallationDetails.Size = New System.Drawing.Size(417, 36)
        Me.tsInstallationDetails.TabIndex = 7
        Me.tsInstallationDetails.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources._New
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
        Me.tssSave.Visible = False
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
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
        Me.tsbClose.Image = My.Resources.Resources.Close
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
        Me.lblSerialNo.Location = New System.Drawing.Point(11, 54)
        Me.lblSerialNo.Name = "lblSerialNo"
        Me.lblSerialNo.Size = New System.Drawing.Size(62, 13)
        Me.lblSerialNo.TabIndex = 8
        Me.lblSerialNo.Text = "Serial No. *"
        '
        'lblInstalledDate
        '
        Me.lblInstalledDate.AutoSize = True
        Me.lblInstalledDate.BackColor = System.Drawing.Color.Transparent
        Me.lblInstalledDate.Location = New System.Drawing.Point(11, 91)
        Me.lblInstalledDate.Name = "lblInstalledDate"
        Me.lblInstalledDate.Size = New System.Drawing.Size(74, 13)
        Me.lblInstalledDate.TabIndex = 9
        Me.lblInstalledDate.Text = "Installed Date"
        '
        'lblInvoiceNo
        '
        Me.lblInvoiceNo.AutoSize = True
        Me.lblInvoiceNo.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceNo.Location = New System.Drawing.Point(11, 126)
        Me.lblInvoiceNo.Name = "lblInvoiceNo"
        Me.lblInvoiceNo.Size = New System.Drawing.Size(110, 13)
        Me.lblInvoiceNo.TabIndex = 10
        Me.lblInvoiceNo.Text = "Company Invoice No."
        '
        'lblInvoiceDate
        '
        Me.lblInvoiceDate.AutoSize = True
        Me.lblInvoiceDate.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceDate.Location = New System.Drawing.Point(11, 163)
        Me.lblInvoiceDate.Name = "lblInvoiceDate"
        Me.lblInvoiceDate.Size = New System.Drawing.Size(68, 13)
        Me.lblInvoiceDate.TabIndex = 11
        Me.lblInvoiceDate.Text = "Invoice Date"
        '
        'lblInstalledAt
        '
        Me.lblInstalledAt.AutoSize = True
        Me.lblInstalledAt.BackColor = System.Drawing.Color.Transparent
        Me.lblInstalledAt.Location = New System.Drawing.Point(11, 198)
        Me.lblInstalledAt.Name = "lblInstalledAt"
        Me.lblInstalledAt.Size = New System.Drawing.Size(62, 13)
        Me.lblInstalledAt.TabIndex = 12
        Me.lblInstalledAt.Text = "Installed At"
        '
        'lblRegion
        '
        Me.lblRegion.AutoSize = True
        Me.lblRegion.BackColor = System.Drawing.Color.Transparent
        Me.lblRegion.Location = New System.Drawing.Point(11, 234)
        Me.lblRegion.Name = "lblRegion"
        Me.lblRegion.Size = New System.Drawing.Size(40, 13)
        Me.lblRegion.TabIndex = 13
        Me.lblRegion.Text = "Region"
        '
        'lblRemarks
        '
        Me.lblRemarks.AutoSize = True
        Me.lblRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblRemarks.Location = New System.Drawing.Point(11, 270)
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.Size = New System.Drawing.Size(48, 13)
        Me.lblRemarks.TabIndex = 14
        Me.lblRemarks.Text = "Remarks"
        '
        'epInstallationDet
        '
        Me.epInstallationDet.ContainerControl = Me
        '
        'btnRefRegion
        '
        Me.btnRefRegion.BackColor = System.Drawing.Color.Transparent
        Me.btnRefRegion.Location = New System.Drawing.Point(327, 229)
        Me.btnRefRegion.Name = "btnRefRegion"
        Me.btnRefRegion.Size = New System.Drawing.Size(22, 23)
        Me.btnRefRegion.TabIndex = 8
        Me.btnRefRegion.TabStop = False
        Me.btnRefRegion.Text = "R"
        Me.ttInstallationDetails.SetToolTip(Me.btnRefRegion, "Refresh Region List")
        Me.btnRefRegion.UseVisualStyleBackColor = False
        '
        'btnAddRegion
        '
        Me.btnAddRegion.BackColor = System.Drawing.Color.Transparent
        Me.btnAddRegion.Location = New System.Drawing.Point(299, 229)
        Me.btnAddRegion.Name = "btnAddRegion"
        Me.btnAddRegion.Size = New System.Drawing.Size(22, 23)
        Me.btnAddRegion.TabIndex = 7
        Me.btnAddRegion.TabStop = False
        Me.btnAddRegion.Text = "+"
        Me.ttInstallationDetails.SetToolTip(Me.btnAddRegion, "Go to Region Master")
        Me.btnAddRegion.UseVisualStyleBackColor = False
        '
        'frmInstallationDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(417, 357)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnRefRegion)
        Me.Controls.Add(Me.btnAddRegion)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.lblRegion)
        Me.Controls.Add(Me.lblInstalledAt)
        Me.Controls.Add(Me.lblInvoiceDate)
        Me.Controls.Add(Me.lblInvoiceNo)
        Me.Controls.Add(Me.lblInstalledDate)
        Me.Controls.Add(Me.lblSerialNo)
        Me.Controls.Add(Me.tsInstallationDetails)
        Me.Controls.Add(Me.cboRegion)
        Me.Controls.Add(Me.dtpInvoiceDate)
        Me.Controls.Add(Me.dtpInstallDate)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtInstalledAt)
        Me.Controls.Add(Me.txtInvoiceNo)
        Me.Controls.Add(Me.txtSerialNo)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInstallationDetails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Installation Details"
        Me.tsInstallationDetails.ResumeLayout(False)
        Me.tsInstallationDetails.PerformLayout()
        CType(Me.epInstallationDet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents txtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents txtInstalledAt As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents dtpInstallDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpInvoiceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboRegion As System.Windows.Forms.ComboBox
    Friend WithEvents tsInstallationDetails As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSerialNo As System.Windows.Forms.Label
    Friend WithEvents lblInstalledDate As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceNo As System.Windows.Forms.Label
    Friend WithEvents lblInvoiceDate As System.Windows.Forms.Label
    Friend WithEvents lblInstalledAt As System.Windows.Forms.Label
    Friend WithEvents lblRegion As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents epInstallationDet As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnRefRegion As System.Windows.Forms.Button
    Friend WithEvents btnAddRegion As System.Windows.Forms.Button
    Friend WithEvents ttInstallationDetails As System.Windows.Forms.ToolTip
End Class
End Namespace
