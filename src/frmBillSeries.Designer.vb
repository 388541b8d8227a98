Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBillSeries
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
        Me.tsBillSeries = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.epBillSeries = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grpLocalPO = New System.Windows.Forms.GroupBox
        Me.rbLBPOC = New System.Windows.Forms.RadioButton
        Me.rbLBPOS = New System.Windows.Forms.RadioButton
        Me.grpLocalDC = New System.Windows.Forms.GroupBox
        Me.rbLBDCC = New System.Windows.Forms.RadioButton
        Me.rbLBDCS = New System.Windows.Forms.RadioButton
        Me.grpLBBill = New System.Windows.Forms.GroupBox
        Me.rbLocalBillC = New System.Windows.Forms.RadioButton
        Me.rbLocalBillS = New System.Windows.Forms.RadioButton
        Me.grpRetailPO = New System.Windows.Forms.GroupBox
        Me.rbRetailPOC = New System.Windows.Forms.RadioButton
        Me.rbRetailPOS = New System.Windows.Forms.RadioButton
        Me.grpRetailDC = New System.Windows.Forms.GroupBox
        Me.rbRetailDCC = New System.Windows.Forms.RadioButton
        Me.rbRetailDCS = New System.Windows.Forms.RadioButton
        Me.grpRetailBill = New System.Windows.Forms.GroupBox
        Me.rbRetailBillC = New System.Windows.Forms.RadioButton
        Me.rbRetailBillS = New System.Windows.Forms.RadioButton
        Me.grpNS = New System.Windows.Forms.GroupBox
        Me.rbNSPOC = New System.Windows.Forms.RadioButton
        Me.rbNSPOS = New System.Windows.Forms.RadioButton
        Me.grpNSDC = New System.Windows.Forms.GroupBox
        Me.rbNSDCC = New System.Windows.Forms.RadioButton
        Me.rbNSDCS = New System.Windows.Forms.RadioButton
        Me.grpNSBill = New System.Windows.Forms.GroupBox
        Me.rbNSBillC = New System.Windows.Forms.RadioButton
        Me.rbNSBillS = New System.Windows.Forms.RadioButton
        Me.grpSB = New System.Windows.Forms.GroupBox
        Me.rbSBC = New System.Windows.Forms.RadioButton
        Me.rbSBS = New System.Windows.Forms.RadioButton
        Me.tsBillSeries.SuspendLayout()
        CType(Me.epBillSeries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLocalPO.SuspendLayout()
        Me.grpLocalDC.SuspendLayout()
        Me.grpLBBill.SuspendLayout()
        Me.grpRetailPO.SuspendLayout()
        Me.grpRetailDC.SuspendLayout()
        Me.grpRetailBill.SuspendLayout()
        Me.grpNS.SuspendLayout()
        Me.grpNSDC.SuspendLayout()
        Me.grpNSBill.SuspendLayout()
        Me.grpSB.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsBillSeries
        '
        Me.tsBillSeries.BackColor = System.Drawing.Color.White
        Me.tsBillSeries.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsBillSeries.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tssSave, Me.tsbClose})
        Me.tsBillSeries.Location = New System.Drawing.Point(0, 0)
        Me.tsBillSeries.Name = "tsBillSeries"
        Me.tsBillSeries.Size = New System.Drawing.Size(918, 36)
        Me.tsBillSeries.TabIndex = 11
        Me.tsBillSeries.Text = "Parameter"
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
        'epBillSeries
        '
        Me.epBillSeries.ContainerControl = Me
        '
        'grpLocalPO
        '
        Me.grpLocalPO.BackColor = System.Drawing.Color.White
        Me.grpLocalPO.Controls.Add(Me.rbLBPOC)
        Me.grpLocalPO.Controls.Add(Me.rbLBPOS)
        Me.grpLocalPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLocalPO.Location = New System.Drawing.Point(15, 57)
        Me.grpLocalPO.Name = "grpLocalPO"
        Me.grpLocalPO.Size = New System.Drawing.Size(291, 52)
        Me.grpLocalPO.TabIndex = 12
        Me.grpLocalPO.TabStop = False
        Me.grpLocalPO.Text = "Local Billing - PO"
        '
        'rbLBPOC
        '
        Me.rbLBPOC.AutoSize = True
        Me.rbLBPOC.BackColor = System.Drawing.Color.Transparent
        Me.rbLBPOC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLBPOC.Location = New System.Drawing.Point(149, 20)
        Me.rbLBPOC.Name = "rbLBPOC"
        Me.rbLBPOC.Size = New System.Drawing.Size(117, 17)
        Me.rbLBPOC.TabIndex = 14
        Me.rbLBPOC.Text = "PO - Custom Series"
        Me.rbLBPOC.UseVisualStyleBackColor = False
        '
        'rbLBPOS
        '
        Me.rbLBPOS.AutoSize = True
        Me.rbLBPOS.BackColor = System.Drawing.Color.Transparent
        Me.rbLBPOS.Checked = True
        Me.rbLBPOS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLBPOS.Location = New System.Drawing.Point(6, 20)
        Me.rbLBPOS.Name = "rbLBPOS"
        Me.rbLBPOS.Size = New System.Drawing.Size(125, 17)
        Me.rbLBPOS.TabIndex = 13
        Me.rbLBPOS.TabStop = True
        Me.rbLBPOS.Text = "PO - Software Series"
        Me.rbLBPOS.UseVisualStyleBackColor = False
        '
        'grpLocalDC
        '
        Me.grpLocalDC.BackColor = System.Drawing.Color.White
        Me.grpLocalDC.Controls.Add(Me.rbLBDCC)
        Me.grpLocalDC.Controls.Add(Me.rbLBDCS)
        Me.grpLocalDC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLocalDC.Location = New System.Drawing.Point(15, 112)
        Me.grpLocalDC.Name = "grpLocalDC"
        Me.grpLocalDC.Size = New System.Drawing.Size(291, 52)
        Me.grpLocalDC.TabIndex = 13
        Me.grpLocalDC.TabStop = False
        Me.grpLocalDC.Text = "Local Billing - DC"
        '
        'rbLBDCC
        '
        Me.rbLBDCC.AutoSize = True
        Me.rbLBDCC.BackColor = System.Drawing.Color.Transparent
        Me.rbLBDCC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLBDCC.Location = New System.Drawing.Point(149, 20)
        Me.rbLBDCC.Name = "rbLBDCC"
        Me.rbLBDCC.Size = New System.Drawing.Size(117, 17)
        Me.rbLBDCC.TabIndex = 14
        Me.rbLBDCC.Text = "DC - Custom Series"
        Me.rbLBDCC.UseVisualStyleBackColor = False
        '
        'rbLBDCS
        '
        Me.rbLBDCS.AutoSize = True
        Me.rbLBDCS.BackColor = System.Drawing.Color.Transparent
        Me.rbLBDCS.Checked = True
        Me.rbLBDCS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLBDCS.Location = New System.Drawing.Point(6, 20)
        Me.rbLBDCS.Name = "rbLBDCS"
        Me.rbLBDCS.Size = New System.Drawing.Size(125, 17)
        Me.rbLBDCS.TabIndex = 13
        Me.rbLBDCS.TabStop = True
        Me.rbLBDCS.Text = "DC - Software Series"
        Me.rbLBDCS.UseVisualStyleBackColor = False
        '
        'grpLBBill
        '
        Me.grpLBBill.BackColor = System.Drawing.Color.White
        Me.grpLBBill.Controls.Add(Me.rbLocalBillC)
        Me.grpLBBill.Controls.Add(Me.rbLocalBillS)
        Me.grpLBBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLBBill.Location = New System.Drawing.Point(15, 170)
        Me.grpLBBill.Name = "grpLBBill"
        Me.grpLBBill.Size = New System.Drawing.Size(291, 52)
        Me.grpLBBill.TabIndex = 14
        Me.grpLBBill.TabStop = False
        Me.grpLBBill.Text = "Local Billing - BILL"
        '
        'rbLocalBillC
        '
        Me.rbLocalBillC.AutoSize = True
        Me.rbLocalBillC.BackColor = System.Drawing.Color.Transparent
        Me.rbLocalBillC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLocalBillC.Location = New System.Drawing.Point(149, 20)
        Me.rbLocalBillC.Name = "rbLocalBillC"
        Me.rbLocalBillC.Size = New System.Drawing.Size(115, 17)
        Me.rbLocalBillC.TabIndex = 14
        Me.rbLocalBillC.Text = "Bill - Custom Series"
        Me.rbLocalBillC.UseVisualStyleBackColor = False
        '
        'rbLocalBillS
        '
        Me.rbLocalBillS.AutoSize = True
        Me.rbLocalBillS.BackColor = System.Drawing.Color.Transparent
        Me.rbLocalBillS.Checked = True
        Me.rbLocalBillS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbLocalBillS.Location = New System.Drawing.Point(6, 20)
        Me.rbLocalBillS.Name = "rbLocalBillS"
        Me.rbLocalBillS.Size = New System.Drawing.Size(123, 17)
        Me.rbLocalBillS.TabIndex = 13
        Me.rbLocalBillS.TabStop = True
        Me.rbLocalBillS.Text = "Bill - Software Series"
        Me.rbLocalBillS.UseVisualStyleBackColor = False
        '
        'grpRetailPO
        '
        Me.grpRetailPO.BackColor = System.Drawing.Color.White
        Me.grpRetailPO.Controls.Add(Me.rbRetailPOC)
        Me.grpRetailPO.Controls.Add(Me.rbRetailPOS)
        Me.grpRetailPO.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRetailPO.Location = New System.Drawing.Point(314, 57)
        Me.grpRetailPO.Name = "grpRetailPO"
        Me.grpRetailPO.Size = New System.Drawing.Size(291, 52)
        Me.grpRetailPO.TabIndex = 15
        Me.grpRetailPO.TabStop = False
        Me.grpRetailPO.Text = "Retail Billing - PO"
        '
        'rbRetailPOC
        '
        Me.rbRetailPOC.AutoSize = True
        Me.rbRetailPOC.BackColor = System.Drawing.Color.Transparent
        Me.rbRetailPOC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRetailPOC.Location = New System.Drawing.Point(149, 20)
        Me.rbRetailPOC.Name = "rbRetailPOC"
        Me.rbRetailPOC.Size = New System.Drawing.Size(117, 17)
        Me.rbRetailPOC.TabIndex = 14
        Me.rbRetailPOC.Text = "PO - Custom Series"
        Me.rbRetailPOC.UseVisualStyleBackColor = False
        '
        'rbRetailPOS
        '
        Me.rbRetailPOS.AutoSize = True
        Me.rbRetailPOS.BackColor = System.Drawing.Color.Transparent
        Me.rbRetailPOS.Checked = True
        Me.rbRetailPOS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRetailPOS.Location = New System.Drawing.Point(6, 20)
        Me.rbRetailPOS.Name = "rbRetailPOS"
        Me.rbRetailPOS.Size = New System.Drawing.Size(125, 17)
        Me.rbRetailPOS.TabIndex = 13
        Me.rbRetailPOS.TabStop = True
        Me.rbRetailPOS.Text = "PO - Software Series"
        Me.rbRetailPOS.UseVisualStyleBackColor = False
        '
        'grpRetailDC
        '
        Me.grpRetailDC.BackColor = System.Drawing.Color.White
        Me.grpRetailDC.Controls.Add(Me.rbRetailDCC)
        Me.grpRetailDC.Controls.Add(Me.rbRetailDCS)
        Me.grpRetailDC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRetailDC.Location = New System.Drawing.Point(314, 112)
        Me.grpRetailDC.Name = "grpRetailDC"
        Me.grpRetailDC.Size = New System.Drawing.Size(291, 52)
        Me.grpRetailDC.TabIndex = 16
        Me.grpRetailDC.TabStop = False
        Me.grpRetailDC.Text = "Retail Billing - DC"
        '
        'rbRetailDCC
        '
        Me.rbRetailDCC.AutoSize = True
        Me.rbRetailDCC.BackColor = System.Drawing.Color.Transparent
        Me.rbRetailDCC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRetailDCC.Location = New System.Drawing.Point(149, 20)
        Me.rbRetailDCC.Name = "rbRetailDCC"
        Me.rbRetailDCC.Size = New System.Drawing.Size(117, 17)
        Me.rbRetailDCC.TabIndex = 14
        Me.rbRetailDCC.Text = "DC - Custom Series"
        Me.rbRetailDCC.UseVisualStyleBackColor = False
        '
        'rbRetailDCS
        '
        Me.rbRetailDCS.AutoSize = True
        Me.rbRetailDCS.BackColor = System.Drawing.Color.Transparent
        Me.rbRetailDCS.Checked = True
        Me.rbRetailDCS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRetailDCS.Location = New System.Drawing.Point(6, 20)
        Me.rbRetailDCS.Name = "rbRetailDCS"
        Me.rbRetailDCS.Size = New System.Drawing.Size(125, 17)
        Me.rbRetailDCS.TabIndex = 13
        Me.rbRetailDCS.TabStop = True
        Me.rbRetailDCS.Text = "DC - Software Series"
        Me.rbRetailDCS.UseVisualStyleBackColor = False
        '
        'grpRetailBill
        '
        Me.grpRetailBill.BackColor = System.Drawing.Color.White
        Me.grpRetailBill.Controls.Add(Me.rbRetailBillC)
        Me.grpRetailBill.Controls.Add(Me.rbRetailBillS)
        Me.grpRetailBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRetailBill.Location = New System.Drawing.Point(314, 170)
        Me.grpRetailBill.Name = "grpRetailBill"
        Me.grpRetailBill.Size = New System.Drawing.Size(291, 52)
        Me.grpRetailBill.TabIndex = 17
        Me.grpRetailBill.TabStop = False
        Me.grpRetailBill.Text = "Retail Billing - BILL"
        '
        'rbRetailBillC
        '
        Me.rbRetailBillC.AutoSize = True
        Me.rbRetailBillC.BackColor = System.Drawing.Color.Transparent
        Me.rbRetailBillC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRetailBillC.Location = New System.Drawing.Point(149, 20)
        Me.rbRetailBillC.Name = "rbRetailBillC"
        Me.rbRetailBillC.Size = New System.Drawing.Size(115, 17)
        Me.rbRetailBillC.TabIndex = 14
        Me.rbRetailBillC.Text = "Bill - Custom Series"
        Me.rbRetailBillC.UseVisualStyleBackColor = False
        '
        'rbRetailBillS
        '
        Me.rbRetailBillS.AutoSize = True
        Me.rbRetailBillS.BackColor = System.Drawing.Color.Transparent
        Me.rbRetailBillS.Checked = True
        Me.rbRetailBillS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbRetailBillS.Location = New System.Drawing.Point(6, 20)
        Me.rbRetailBillS.Name = "rbRetailBillS"
        Me.rbRetailBillS.Size = New System.Drawing.Size(123, 17)
        Me.rbRetailBillS.TabIndex = 13
        Me.rbRetailBillS.TabStop = True
        Me.rbRetailBillS.Text = "Bill - Software Series"
        Me.rbRetailBillS.UseVisualStyleBackColor = False
        '
        'grpNS
        '
        Me.grpNS.BackColor = System.Drawing.Color.White
        Me.grpNS.Controls.Add(Me.rbNSPOC)
        Me.grpNS.Controls.Add(Me.rbNSPOS)
        Me.grpNS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNS.Location = New System.Drawing.Point(614, 57)
        Me.grpNS.Name = "grpNS"
        Me.grpNS.Size = New System.Drawing.Size(291, 52)
        Me.grpNS.TabIndex = 18
        Me.grpNS.TabStop = False
        Me.grpNS.Text = "Non - Stock - PO"
        '
        'rbNSPOC
        '
        Me.rbNSPOC.AutoSize = True
        Me.rbNSPOC.BackColor = System.Drawing.Color.Transparent
        Me.rbNSPOC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNSPOC.Location = New System.Drawing.Point(149, 20)
        Me.rbNSPOC.Name = "rbNSPOC"
        Me.rbNSPOC.Size = New System.Drawing.Size(117, 17)
        Me.rbNSPOC.TabIndex = 14
        Me.rbNSPOC.Text = "PO - Custom Series"
        Me.rbNSPOC.UseVisualStyleBackColor = False
        '
        'rbNSPOS
        '
        Me.rbNSPOS.AutoSize = True
        Me.rbNSPOS.BackColor = System.Drawing.Color.Transparent
        Me.rbNSPOS.Checked = True
        Me.rbNSPOS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNSPOS.Location = New System.Drawing.Point(6, 20)
        Me.rbNSPOS.Name = "rbNSPOS"
        Me.rbNSPOS.Size = New System.Drawing.Size(125, 17)
        Me.rbNSPOS.TabIndex = 13
        Me.rbNSPOS.TabStop = True
        Me.rbNSPOS.Text = "PO - Software Series"
        Me.rbNSPOS.UseVisualStyleBackColor = False
        '
        'grpNSDC
        '
        Me.grpNSDC.BackColor = System.Drawing.Color.White
        Me.grpNSDC.Controls.Add(Me.rbNSDCC)
        Me.grpNSDC.Controls.Add(Me.rbNSDCS)
        Me.grpNSDC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNSDC.Location = New System.Drawing.Point(614, 112)
        Me.grpNSDC.Name = "grpNSDC"
        Me.grpNSDC.Size = New System.Drawing.Size(291, 52)
        Me.grpNSDC.TabIndex = 19
        Me.grpNSDC.TabStop = False
        Me.grpNSDC.Text = "Non - Stock - DC"
        '
        'rbNSDCC
        '
        Me.rbNSDCC.AutoSize = True
        Me.rbNSDCC.BackColor = System.Drawing.Color.Transparent
        Me.rbNSDCC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNSDCC.Location = New System.Drawing.Point(149, 20)
        Me.rbNSDCC.Name = "rbNSDCC"
        Me.rbNSDCC.Size = New System.Drawing.Size(117, 17)
        Me.rbNSDCC.TabIndex = 14
        Me.rbNSDCC.Text = "DC - Custom Series"
        Me.rbNSDCC.UseVisualStyleBackColor = False
        '
        'rbNSDCS
        '
        Me.rbNSDCS.AutoSize = True
        Me.rbNSDCS.BackColor = System.Drawing.Color.Transparent
        Me.rbNSDCS.Checked = True
        Me.rbNSDCS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNSDCS.Location = New System.Drawing.Point(6, 20)
        Me.rbNSDCS.Name = "rbNSDCS"
        Me.rbNSDCS.Size = New System.Drawing.Size(125, 17)
        Me.rbNSDCS.TabIndex = 13
        Me.rbNSDCS.TabStop = True
        Me.rbNSDCS.Text = "DC - Software Series"
        Me.rbNSDCS.UseVisualStyleBackColor = False
        '
        'grpNSBill
        '
        Me.grpNSBill.BackColor = System.Drawing.Color.White
        Me.grpNSBill.Controls.Add(Me.rbNSBillC)
        Me.grpNSBill.Controls.Add(Me.rbNSBillS)
        Me.grpNSBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNSBill.Location = New System.Drawing.Point(615, 170)
        Me.grpNSBill.Name = "grpNSBill"
        Me.grpNSBill.Size = New System.Drawing.Size(291, 52)
        Me.grpNSBill.TabIndex = 20
        Me.grpNSBill.TabStop = False
        Me.grpNSBill.Text = "Non - Stock - Bill"
        '
        'rbNSBillC
        '
        Me.rbNSBillC.AutoSize = True
        Me.rbNSBillC.BackColor = System.Drawing.Color.Transparent
        Me.rbNSBillC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNSBillC.Location = New System.Drawing.Point(149, 20)
        Me.rbNSBillC.Name = "rbNSBillC"
        Me.rbNSBillC.Size = New System.Drawing.Size(115, 17)
        Me.rbNSBillC.TabIndex = 14
        Me.rbNSBillC.Text = "Bill - Custom Series"
        Me.rbNSBillC.UseVisualStyleBackColor = False
        '
        'rbNSBillS
        '
        Me.rbNSBillS.AutoSize = True
        Me.rbNSBillS.BackColor = System.Drawing.Color.Transparent
        Me.rbNSBillS.Checked = True
        Me.rbNSBillS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNSBillS.Location = New System.Drawing.Point(6, 20)
        Me.rbNSBillS.Name = "rbNSBillS"
        Me.rbNSBillS.Size = New System.Drawing.Size(123, 17)
        Me.rbNSBillS.TabIndex = 13
        Me.rbNSBillS.TabStop = True
        Me.rbNSBillS.Text = "Bill - Software Series"
        Me.rbNSBillS.UseVisualStyleBackColor = False
        '
        'grpSB
        '
        Me.grpSB.BackColor = System.Drawing.Color.White
        Me.grpSB.Controls.Add(Me.rbSBC)
        Me.grpSB.Controls.Add(Me.rbSBS)
        Me.grpSB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSB.Location = New System.Drawing.Point(314, 228)
        Me.grpSB.Name = "grpSB"
        Me.grpSB.Size = New System.Drawing.Size(291, 52)
        Me.grpSB.TabIndex = 21
        Me.grpSB.TabStop = False
        Me.grpSB.Text = "Service Bill - Bill"
        '
        'rbSBC
        '
        Me.rbSBC.AutoSize = True
        Me.rbSBC.BackColor = System.Drawing.Color.Transparent
        Me.rbSBC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSBC.Location = New System.Drawing.Point(149, 20)
        Me.rbSBC.Name = "rbSBC"
        Me.rbSBC.Size = New System.Drawing.Size(115, 17)
        Me.rbSBC.TabIndex = 14
        Me.rbSBC.Text = "Bill - Custom Series"
        Me.rbSBC.UseVisualStyleBackColor = False
        '
        'rbSBS
        '
        Me.rbSBS.AutoSize = True
        Me.rbSBS.BackColor = System.Drawing.Color.Transparent
        Me.rbSBS.Checked = True
        Me.rbSBS.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSBS.Location = New System.Drawing.Point(6, 20)
        Me.rbSBS.Name = "rbSBS"
        Me.rbSBS.Size = New System.Drawing.Size(123, 17)
        Me.rbSBS.TabIndex = 13
        Me.rbSBS.TabStop = True
        Me.rbSBS.Text = "Bill - Software Series"
        Me.rbSBS.UseVisualStyleBackColor = False
        '
        'frmBillSeries
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(918, 295)
        Me.Controls.Add(Me.grpSB)
        Me.Controls.Add(Me.grpNSBill)
        Me.Controls.Add(Me.grpNSDC)
        Me.Controls.Add(Me.grpNS)
        Me.Controls.Add(Me.grpRetailBill)
        Me.Controls.Add(Me.grpRetailDC)
        Me.Controls.Add(Me.grpRetailPO)
        Me.Controls.Add(Me.grpLBBill)
        Me.Controls.Add(Me.grpLocalDC)
        Me.Controls.Add(Me.grpLocalPO)
        Me.Controls.Add(Me.tsBillSeries)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBillSeries"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bill Series"
        Me.tsBillSeries.ResumeLayout(False)
        Me.tsBillSeries.PerformLayout()
        CType(Me.epBillSeries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLocalPO.ResumeLayout(False)
        Me.grpLocalPO.PerformLayout()
        Me.grpLocalDC.ResumeLayout(False)
        Me.grpLocalDC.PerformLayout()
        Me.grpLBBill.ResumeLayout(False)
        Me.grpLBBill.PerformLayout()
        Me.grpRetailPO.ResumeLayout(False)
        Me.grpRetailPO.PerformLayout()
        Me.grpRetailDC.ResumeLayout(False)
        Me.grpRetailDC.PerformLayout()
        Me.grpRetailBill.ResumeLayout(False)
        Me.grpRetailBill.PerformLayout()
        Me.grpNS.ResumeLayout(False)
        Me.grpNS.PerformLayout()
        Me.grpNSDC.ResumeLayout(False)
        Me.grpNSDC.PerformLayout()
        Me.grpNSBill.ResumeLayout(False)
        Me.grpNSBill.PerformLayout()
        Me.grpSB.ResumeLayout(False)
        Me.grpSB.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsBillSeries As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epBillSeries As System.Windows.Forms.ErrorProvider
    Friend WithEvents grpLocalPO As System.Windows.Forms.GroupBox
    Friend WithEvents rbLBPOC As System.Windows.Forms.RadioButton
    Friend WithEvents rbLBPOS As System.Windows.Forms.RadioButton
    Friend WithEvents grpLocalDC As System.Windows.Forms.GroupBox
    Friend WithEvents rbLBDCC As System.Windows.Forms.RadioButton
    Friend WithEvents rbLBDCS As System.Windows.Forms.RadioButton
    Friend WithEvents grpLBBill As System.Windows.Forms.GroupBox
    Friend WithEvents rbLocalBillC As System.Windows.Forms.RadioButton
    Friend WithEvents rbLocalBillS As System.Windows.Forms.RadioButton
    Friend WithEvents grpRetailPO As System.Windows.Forms.GroupBox
    Friend WithEvents rbRetailPOC As System.Windows.Forms.RadioButton
    Friend WithEvents rbRetailPOS As System.Windows.Forms.RadioButton
    Friend WithEvents grpRetailDC As System.Windows.Forms.GroupBox
    Friend WithEvents rbRetailDCC As System.Windows.Forms.RadioButton
    Friend WithEvents rbRetailDCS As System.Windows.Forms.RadioButton
    Friend WithEvents grpRetailBill As System.Windows.Forms.GroupBox
    Friend WithEvents rbRetailBillC As System.Windows.Forms.RadioButton
    Friend WithEvents rbRetailBillS As System.Windows.Forms.RadioButton
    Friend WithEvents grpNSBill As System.Windows.Forms.GroupBox
    Friend WithEvents rbNSBillC As System.Windows.Forms.RadioButton
    Friend WithEvents rbNSBillS As System.Windows.Forms.RadioButton
    Friend WithEvents grpNSDC As System.Windows.Forms.GroupBox
    Friend WithEvents rbNSDCC As System.Windows.Forms.RadioButton
    Friend WithEvents rbNSDCS As System.Windows.Forms.RadioButton
    Friend WithEvents grpNS As System.Windows.Forms.GroupBox
    Friend WithEvents rbNSPOC As System.Windows.Forms.RadioButton
    Friend WithEvents rbNSPOS As System.Windows.Forms.RadioButton
    Friend WithEvents grpSB As System.Windows.Forms.GroupBox
    Friend WithEvents rbSBC As System.Windows.Forms.RadioButton
    Friend WithEvents rbSBS As System.Windows.Forms.RadioButton
End Class
End Namespace
