Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControlPanel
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.tsControlPanel = New System.Windows.Forms.ToolStrip()
        Me.btnClose = New System.Windows.Forms.ToolStripButton()
        Me.cmsBackup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiBkEnable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBkProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblOrgange = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.ttControlPanel = New System.Windows.Forms.ToolTip(Me.components)
        Me.pbBackup = New System.Windows.Forms.PictureBox()
        Me.pbReport = New System.Windows.Forms.PictureBox()
        Me.cmsReport = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmireportsettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssseprator = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmidirectbilling = New System.Windows.Forms.ToolStripMenuItem()
        Me.DBOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDBOImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDBOExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.DBInstallationReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDBIImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDBIExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssseprator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSMaintainance = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSMOImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSMOExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssseprator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiLocalbilling = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLBPO = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmilbpoImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmilbpoExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLBDC = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmilbdcImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmilbdcExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLBBill = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmilbbillImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmilbbillExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLBInstallationReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmillbirImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmillbirExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssseprator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRetailBilling = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRBPO = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmirbpoImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmirbpoExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRBDC = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmirbdcImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmirbdcExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRBBill = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmirbbillImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmirbbillExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRBInstallationReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmirbIRImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmirbIRExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssseprator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiNonstockbilling = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNSPO = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNSPOImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNSPOExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNSDC = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNSDCImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNSDCExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNSBill = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNSBIllImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNSBIllExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssseprator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiService = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiServiceCallSlip = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSCSImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSCSExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAMCLetter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSALImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSALExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSerBill = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSBImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSBExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbAttachment = New System.Windows.Forms.PictureBox()
        Me.pbFTP = New System.Windows.Forms.PictureBox()
        Me.pbSMS = New System.Windows.Forms.PictureBox()
        Me.pbSettings = New System.Windows.Forms.PictureBox()
        Me.tsControlPanel.SuspendLayout()
        Me.cmsBackup.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.pbBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsReport.SuspendLayout()
        CType(Me.pbAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFTP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsControlPanel
        '
        Me.tsControlPanel.BackColor = System.Drawing.Color.White
        Me.tsControlPanel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsControlPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.tsControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.tsControlPanel.Name = "tsControlPanel"
        Me.tsControlPanel.Size = New System.Drawing.Size(1028, 36)
        Me.tsControlPanel.TabIndex = 17
        Me.tsControlPanel.Text = "ToolStrip"
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = My.Resources.Resources.Close
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'cmsBackup
        '
        Me.cmsBackup.BackColor = System.Drawing.Color.White
        Me.cmsBackup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiBkEnable, Me.tsmiBkProperties})
        Me.cmsBackup.Name = "cmsBackup"
        Me.cmsBackup.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.cmsBackup.ShowImageMargin = False
        Me.cmsBackup.Size = New System.Drawing.Size(110, 48)
        '
        'tsmiBkEnable
        '
        Me.tsmiBkEnable.Name = "tsmiBkEnable"
        Me.tsmiBkEnable.Size = New System.Drawing.Size(109, 22)
        Me.tsmiBkEnable.Text = "Enable"
        '
        'tsmiBkProperties
        '
        Me.tsmiBkProperties.Enabled = False
        Me.tsmiBkProperties.Name = "tsmiBkProperties"
        Me.tsmiBkProperties.Size = New System.Drawing.Size(109, 22)
        Me.tsmiBkProperties.Text = "Properties"
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.Label1)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 667
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.BackColor = System.Drawing.Color.Transparent
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(160, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(87, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Panel"
        '
        'lblOrgange
        '
        Me.lblOrgange.AutoSize = True
        Me.lblOrgange.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrgange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrgange.Location = New System.Drawing.Point(281, 11)
        Me.lblOrgange.Name = "lblOrgange"
        Me.lblOrgange.Size = New System.Drawing.Size(0, 32)
        Me.lblOrgange.TabIndex = 669
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Location = New System.Drawing.Point(811, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 18)
        Me.Label1.TabIndex = 663
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(950, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Visible = False
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(55, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(113, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Control"
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.BorderSize = 0
        Me.btnPrev.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Location = New System.Drawing.Point(776, 20)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Visible = False
        '
        'pbBackup
        '
        Me.pbBackup.BackColor = System.Drawing.Color.Transparent
        Me.pbBackup.ContextMenuStrip = Me.cmsBackup
        Me.pbBackup.Image = My.Resources.Resources.backup_CP
        Me.pbBackup.Location = New System.Drawing.Point(45, 121)
        Me.pbBackup.Name = "pbBackup"
        Me.pbBackup.Size = New System.Drawing.Size(88, 88)
        Me.pbBackup.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbBackup.TabIndex = 24
        Me.pbBackup.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbBackup, "Backup")
        '
        'pbReport
        '
        Me.pbReport.ContextMenuStrip = Me.cmsReport
        Me.pbReport.Image = My.Resources.Resources.Report
        Me.pbReport.Location = New System.Drawing.Point(159, 121)
        Me.pbReport.Name = "pbReport"
        Me.pbReport.Size = New System.Drawing.Size(88, 88)
        Me.pbReport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbReport.TabIndex = 669
        Me.pbReport.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbReport, "Report")
        '
        'cmsReport
        '
        Me.cmsReport.BackColor = System.Drawing.Color.White
        Me.cmsReport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmireportsettings, Me.tssseprator, Me.tsmidirectbilling, Me.tssseprator1, Me.tsmiSMaintainance, Me.tssseprator2, Me.tsmiLocalbilling, Me.tssseprator3, Me.tsmiRetailBilling, Me.tssseprator4, Me.tsmiNonstockbilling, Me.tssseprator5, Me.tsmiService})
        Me.cmsReport.Name = "cmsReport"
        Me.cmsReport.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.cmsReport.ShowImageMargin = False
        Me.cmsReport.Size = New System.Drawing.Size(151, 194)
        '
        'tsmireportsettings
        '
        Me.tsmireportsettings.Name = "tsmireportsettings"
        Me.tsmireportsettings.Size = New System.Drawing.Size(150, 22)
        Me.tsmireportsettings.Text = "Setting"
        '
        'tssseprator
        '
        Me.tssseprator.Name = "tssseprator"
        Me.tssseprator.Size = New System.Drawing.Size(147, 6)
        '
        'tsmidirectbilling
        '
        Me.tsmidirectbilling.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DBOrderToolStripMenuItem, Me.DBInstallationReportToolStripMenuItem})
        Me.tsmidirectbilling.Name = "tsmidirectbilling"
        Me.tsmidirectbilling.Size = New System.Drawing.Size(150, 22)
        Me.tsmidirectbilling.Text = "Direct Billing"
        '
        'DBOrderToolStripMenuItem
        '
        Me.DBOrderToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDBOImport, Me.tsmiDBOExport})
        Me.DBOrderToolStripMenuItem.Name = "DBOrderToolStripMenuItem"
        Me.DBOrderToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.DBOrderToolStripMenuItem.Text = "DB-Order"
        '
        'tsmiDBOImport
        '
        Me.tsmiDBOImport.Image = My.Resources.Resources.Fileimport
        Me.tsmiDBOImport.Name = "tsmiDBOImport"
        Me.tsmiDBOImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiDBOImport.Text = "Import"
        '
        'tsmiDBOExport
        '
        Me.tsmiDBOExport.Image = My.Resources.Resources.Fileexport
        Me.tsmiDBOExport.Name = "tsmiDBOExport"
        Me.tsmiDBOExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiDBOExport.Text = "Export"
        '
        'DBInstallationReportToolStripMenuItem
        '
        Me.DBInstallationReportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDBIImport, Me.tsmiDBIExport})
        Me.DBInstallationReportToolStripMenuItem.Name = "DBInstallationReportToolStripMenuItem"
        Me.DBInstallationReportToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.DBInstallationReportToolStripMenuItem.Text = "DB-InstallationReport"
        '
        'tsmiDBIImport
        '
        Me.tsmiDBIImport.Image = My.Resources.Resources.Fileimport
        Me.tsmiDBIImport.Name = "tsmiDBIImport"
        Me.tsmiDBIImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiDBIImport.Text = "Import"
        '
        'tsmiDBIExport
        '
        Me.tsmiDBIExport.Image = My.Resources.Resources.Fileexport
        Me.tsmiDBIExport.Name = "tsmiDBIExport"
        Me.tsmiDBIExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiDBIExport.Text = "Export"
        '
        'tssseprator1
        '
        Me.tssseprator1.Name = "tssseprator1"
        Me.tssseprator1.Size = New System.Drawing.Size(147, 6)
        '
        'tsmiSMaintainance
        '
        Me.tsmiSMaintainance.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SMOrderToolStripMenuItem})
        Me.tsmiSMaintainance.Name = "tsmiSMaintainance"
        Me.tsmiSMaintainance.Size = New System.Drawing.Size(150, 22)
        Me.tsmiSMaintainance.Text = "Stock Maintenance"
        '
        'SMOrderToolStripMenuItem
        '
        Me.SMOrderToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSMOImport, Me.tsmiSMOExport})
        Me.SMOrderToolStripMenuItem.Name = "SMOrderToolStripMenuItem"
        Me.SMOrderToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.SMOrderToolStripMenuItem.Text = "SM-Order"
        '
        'tsmiSMOImport
        '
        Me.tsmiSMOImport.Image = My.Resources.Resources.Fileimport
        Me.tsmiSMOImport.Name = "tsmiSMOImport"
        Me.tsmiSMOImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiSMOImport.Text = "Import"
        '
        'tsmiSMOExport
        '
        Me.tsmiSMOExport.Image = My.Resources.Resources.Fileexport
        Me.tsmiSMOExport.Name = "tsmiSMOExport"
        Me.tsmiSMOExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiSMOExport.Text = "Export"
        '
        'tssseprator2
        '
        Me.tssseprator2.Name = "tssseprator2"
        Me.tssseprator2.Size = New System.Drawing.Size(147, 6)
        '
        'tsmiLocalbilling
        '
        Me.tsmiLocalbilling.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLBPO, Me.tsmiLBDC, Me.tsmiLBBill, Me.tsmiLBInstallationReport})
        Me.tsmiLocalbilling.Name = "tsmiLocalbilling"
        Me.tsmiLocalbilling.Size = New System.Drawing.Size(150, 22)
        Me.tsmiLocalbilling.Text = "Local Billing"
        '
        'tsmiLBPO
        '
        Me.tsmiLBPO.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmilbpoImport, Me.tsmilbpoExport})
        Me.tsmiLBPO.Name = "tsmiLBPO"
        Me.tsmiLBPO.Size = New System.Drawing.Size(186, 22)
        Me.tsmiLBPO.Text = "LB-PO"
        '
        'tsmilbpoImport
        '
        Me.tsmilbpoImport.Image = My.Resources.Resources.Fileimport
        Me.tsmilbpoImport.Name = "tsmilbpoImport"
        Me.tsmilbpoImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmilbpoImport.Text = "Import"
        '
        'tsmilbpoExport
        '
        Me.tsmilbpoExport.Image = My.Resources.Resources.Fileexport
        Me.tsmilbpoExport.Name = "tsmilbpoExport"
        Me.tsmilbpoExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmilbpoExport.Text = "Export"
        '
        'tsmiLBDC
        '
        Me.tsmiLBDC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmilbdcImport, Me.tsmilbdcExport})
        Me.tsmiLBDC.Name = "tsmiLBDC"
        Me.tsmiLBDC.Size = New System.Drawing.Size(186, 22)
        Me.tsmiLBDC.Text = "LB-DC"
        '
        'tsmilbdcImport
        '
        Me.tsmilbdcImport.Image = My.Resources.Resources.Fileimport
        Me.tsmilbdcImport.Name = "tsmilbdcImport"
        Me.tsmilbdcImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmilbdcImport.Text = "Import"
        '
        'tsmilbdcExport
        '
        Me.tsmilbdcExport.Image = My.Resources.Resources.Fileexport
        Me.tsmilbdcExport.Name = "tsmilbdcExport"
        Me.tsmilbdcExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmilbdcExport.Text = "Export"
        '
        'tsmiLBBill
        '
        Me.tsmiLBBill.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmilbbillImport, Me.tsmilbbillExport})
        Me.tsmiLBBill.Name = "tsmiLBBill"
        Me.tsmiLBBill.Size = New System.Drawing.Size(186, 22)
        Me.tsmiLBBill.Text = "LB-Bill"
        '
        'tsmilbbillImport
        '
        Me.tsmilbbillImport.Image = My.Resources.Resources.Fileimport
        Me.tsmilbbillImport.Name = "tsmilbbillImport"
        Me.tsmilbbillImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmilbbillImport.Text = "Import"
        '
        'tsmilbbillExport
        '
        Me.tsmilbbillExport.Image = My.Resources.Resources.Fileexport
        Me.tsmilbbillExport.Name = "tsmilbbillExport"
        Me.tsmilbbillExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmilbbillExport.Text = "Export"
        '
        'tsmiLBInstallationReport
        '
        Me.tsmiLBInstallationReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmillbirImport, Me.tsmillbirExport})
        Me.tsmiLBInstallationReport.Name = "tsmiLBInstallationReport"
        Me.tsmiLBInstallationReport.Size = New System.Drawing.Size(186, 22)
        Me.tsmiLBInstallationReport.Text = "LB-InstallationReport"
        '
        'tsmillbirImport
        '
        Me.tsmillbirImport.Image = My.Resources.Resources.Fileimport
        Me.tsmillbirImport.Name = "tsmillbirImport"
        Me.tsmillbirImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmillbirImport.Text = "Import"
        '
        'tsmillbirExport
        '
        Me.tsmillbirExport.Image = My.Resources.Resources.Fileexport
        Me.tsmillbirExport.Name = "tsmillbirExport"
        Me.tsmillbirExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmillbirExport.Text = "Export"
        '
        'tssseprator3
        '
        Me.tssseprator3.Name = "tssseprator3"
        Me.tssseprator3.Size = New System.Drawing.Size(147, 6)
        '
        'tsmiRetailBilling
        '
        Me.tsmiRetailBilling.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRBPO, Me.tsmiRBDC, Me.tsmiRBBill, Me.tsmiRBInstallationReport})
        Me.tsmiRetailBilling.Name = "tsmiRetailBilling"
        Me.tsmiRetailBilling.Size = New System.Drawing.Size(150, 22)
        Me.tsmiRetailBilling.Text = "Retail Billing"
        '
        'tsmiRBPO
        '
        Me.tsmiRBPO.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmirbpoImport, Me.tsmirbpoExport})
        Me.tsmiRBPO.Name = "tsmiRBPO"
        Me.tsmiRBPO.Size = New System.Drawing.Size(188, 22)
        Me.tsmiRBPO.Text = "RB-PO"
        '
        'tsmirbpoImport
        '
        Me.tsmirbpoImport.Image = My.Resources.Resources.Fileimport
        Me.tsmirbpoImport.Name = "tsmirbpoImport"
        Me.tsmirbpoImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmirbpoImport.Text = "Import"
        '
        'tsmirbpoExport
        '
        Me.tsmirbpoExport.Image = My.Resources.Resources.Fileexport
        Me.tsmirbpoExport.Name = "tsmirbpoExport"
        Me.tsmirbpoExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmirbpoExport.Text = "Export"
        '
        'tsmiRBDC
        '
        Me.tsmiRBDC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmirbdcImport, Me.tsmirbdcExport})
        Me.tsmiRBDC.Name = "tsmiRBDC"
        Me.tsmiRBDC.Size = New System.Drawing.Size(188, 22)
        Me.tsmiRBDC.Text = "RB-DC"
        '
        'tsmirbdcImport
        '
        Me.tsmirbdcImport.Image = My.Resources.Resources.Fileimport
        Me.tsmirbdcImport.Name = "tsmirbdcImport"
        Me.tsmirbdcImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmirbdcImport.Text = "Import"
        '
        'tsmirbdcExport
        '
        Me.tsmirbdcExport.Image = My.Resources.Resources.Fileexport
        Me.tsmirbdcExport.Name = "tsmirbdcExport"
        Me.tsmirbdcExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmirbdcExport.Text = "Export"
        '
        'tsmiRBBill
        '
        Me.tsmiRBBill.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmirbbillImport, Me.tsmirbbillExport})
        Me.tsmiRBBill.Name = "tsmiRBBill"
        Me.tsmiRBBill.Size = New System.Drawing.Size(188, 22)
        Me.tsmiRBBill.Text = "RB-Bill"
        '
        'tsmirbbillImport
        '
        Me.tsmirbbillImport.Image = My.Resources.Resources.Fileimport
        Me.tsmirbbillImport.Name = "tsmirbbillImport"
        Me.tsmirbbillImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmirbbillImport.Text = "Import"
        '
        'tsmirbbillExport
        '
        Me.tsmirbbillExport.Image = My.Resources.Resources.Fileexport
        Me.tsmirbbillExport.Name = "tsmirbbillExport"
        Me.tsmirbbillExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmirbbillExport.Text = "Export"
        '
        'tsmiRBInstallationReport
        '
        Me.tsmiRBInstallationReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmirbIRImport, Me.tsmirbIRExport})
        Me.tsmiRBInstallationReport.Name = "tsmiRBInstallationReport"
        Me.tsmiRBInstallationReport.Size = New System.Drawing.Size(188, 22)
        Me.tsmiRBInstallationReport.Text = "RB-InstallationReport"
        '
        'tsmirbIRImport
        '
        Me.tsmirbIRImport.Image = My.Resources.Resources.Fileimport
        Me.tsmirbIRImport.Name = "tsmirbIRImport"
        Me.tsmirbIRImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmirbIRImport.Text = "Import"
        '
        'tsmirbIRExport
        '
        Me.tsmirbIRExport.Image = My.Resources.Resources.Fileexport
        Me.tsmirbIRExport.Name = "tsmirbIRExport"
        Me.tsmirbIRExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmirbIRExport.Text = "Export"
        '
        'tssseprator4
        '
        Me.tssseprator4.Name = "tssseprator4"
        Me.tssseprator4.Size = New System.Drawing.Size(147, 6)
        '
        'tsmiNonstockbilling
        '
        Me.tsmiNonstockbilling.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNSPO, Me.tsmiNSDC, Me.tsmiNSBill})
        Me.tsmiNonstockbilling.Name = "tsmiNonstockbilling"
        Me.tsmiNonstockbilling.Size = New System.Drawing.Size(150, 22)
        Me.tsmiNonstockbilling.Text = "Non - Stock"
        '
        'tsmiNSPO
        '
        Me.tsmiNSPO.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNSPOImport, Me.tsmiNSPOExport})
        Me.tsmiNSPO.Name = "tsmiNSPO"
        Me.tsmiNSPO.Size = New System.Drawing.Size(116, 22)
        Me.tsmiNSPO.Text = "NS-PO"
        '
        'tsmiNSPOImport
        '
        Me.tsmiNSPOImport.Image = My.Resources.Resources.Fileimport
        Me.tsmiNSPOImport.Name = "tsmiNSPOImport"
        Me.tsmiNSPOImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiNSPOImport.Text = "Import"
        '
        'tsmiNSPOExport
        '
        Me.tsmiNSPOExport.Image = My.Resources.Resources.Fileexport
        Me.tsmiNSPOExport.Name = "tsmiNSPOExport"
        Me.tsmiNSPOExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiNSPOExport.Text = "Export"
        '
        'tsmiNSDC
        '
        Me.tsmiNSDC.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNSDCImport, Me.tsmiNSDCExport})
        Me.tsmiNSDC.Name = "tsmiNSDC"
        Me.tsmiNSDC.Size = New System.Drawing.Size(116, 22)
        Me.tsmiNSDC.Text = "NS-DC"
        '
        'tsmiNSDCImport
        '
        Me.tsmiNSDCImport.Image = My.Resources.Resources.Fileimport
        Me.tsmiNSDCImport.Name = "tsmiNSDCImport"
        Me.tsmiNSDCImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiNSDCImport.Text = "Import"
        '
        'tsmiNSDCExport
        '
        Me.tsmiNSDCExport.Image = My.Resources.Resources.Fileexport
        Me.tsmiNSDCExport.Name = "tsmiNSDCExport"
        Me.tsmiNSDCExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiNSDCExport.Text = "Export"
        '
        'tsmiNSBill
        '
        Me.tsmiNSBill.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNSBIllImport, Me.tsmiNSBIllExport})
        Me.tsmiNSBill.Name = "tsmiNSBill"
        Me.tsmiNSBill.Size = New System.Drawing.Size(116, 22)
        Me.tsmiNSBill.Text = "NS-Bill"
        '
        'tsmiNSBIllImport
        '
        Me.tsmiNSBIllImport.Image = My.Resources.Resources.Fileimport
        Me.tsmiNSBIllImport.Name = "tsmiNSBIllImport"
        Me.tsmiNSBIllImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiNSBIllImport.Text = "Import"
        '
        'tsmiNSBIllExport
        '
        Me.tsmiNSBIllExport.Image = My.Resources.Resources.Fileexport
        Me.tsmiNSBIllExport.Name = "tsmiNSBIllExport"
        Me.tsmiNSBIllExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiNSBIllExport.Text = "Export"
        '
        'tssseprator5
        '
        Me.tssseprator5.Name = "tssseprator5"
        Me.tssseprator5.Size = New System.Drawing.Size(147, 6)
        '
        'tsmiService
        '
        Me.tsmiService.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiServiceCallSlip, Me.tsmiAMCLetter, Me.tsmiSerBill})
        Me.tsmiService.Name = "tsmiService"
        Me.tsmiService.Size = New System.Drawing.Size(150, 22)
        Me.tsmiService.Text = "Service"
        '
        'tsmiServiceCallSlip
        '
        Me.tsmiServiceCallSlip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSCSImport, Me.tsmiSCSExport})
        Me.tsmiServiceCallSlip.Name = "tsmiServiceCallSlip"
        Me.tsmiServiceCallSlip.Size = New System.Drawing.Size(160, 22)
        Me.tsmiServiceCallSlip.Text = "Service-Call Slip"
        '
        'tsmiSCSImport
        '
        Me.tsmiSCSImport.Image = My.Resources.Resources.Fileimport
        Me.tsmiSCSImport.Name = "tsmiSCSImport"
        Me.tsmiSCSImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiSCSImport.Text = "Import"
        '
        'tsmiSCSExport
        '
        Me.tsmiSCSExport.Image = My.Resources.Resources.Fileexport
        Me.tsmiSCSExport.Name = "tsmiSCSExport"
        Me.tsmiSCSExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiSCSExport.Text = "Export"
        '
        'tsmiAMCLetter
        '
        Me.tsmiAMCLetter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSALImport, Me.tsmiSALExport})
        Me.tsmiAMCLetter.Name = "tsmiAMCLetter"
        Me.tsmiAMCLetter.Size = New System.Drawing.Size(160, 22)
        Me.tsmiAMCLetter.Text = "AMC-Letter"
        '
        'tsmiSALImport
        '
        Me.tsmiSALImport.Image = My.Resources.Resources.Fileimport
        Me.tsmiSALImport.Name = "tsmiSALImport"
        Me.tsmiSALImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiSALImport.Text = "Import"
        '
        'tsmiSALExport
        '
        Me.tsmiSALExport.Image = My.Resources.Resources.Fileexport
        Me.tsmiSALExport.Name = "tsmiSALExport"
        Me.tsmiSALExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiSALExport.Text = "Export"
        '
        'tsmiSerBill
        '
        Me.tsmiSerBill.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSBImport, Me.tsmiSBExport})
        Me.tsmiSerBill.Name = "tsmiSerBill"
        Me.tsmiSerBill.Size = New System.Drawing.Size(160, 22)
        Me.tsmiSerBill.Text = "Ser-Bill"
        '
        'tsmiSBImport
        '
        Me.tsmiSBImport.Image = My.Resources.Resources.Fileimport
        Me.tsmiSBImport.Name = "tsmiSBImport"
        Me.tsmiSBImport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiSBImport.Text = "Import"
        '
        'tsmiSBExport
        '
        Me.tsmiSBExport.Image = My.Resources.Resources.Fileexport
        Me.tsmiSBExport.Name = "tsmiSBExport"
        Me.tsmiSBExport.Size = New System.Drawing.Size(117, 22)
        Me.tsmiSBExport.Text = "Export"
        '
        'pbAttachment
        '
        Me.pbAttachment.BackColor = System.Drawing.Color.Transparent
        Me.pbAttachment.Location = New System.Drawing.Point(318, 121)
        Me.pbAttachment.Name = "pbAttachment"
        Me.pbAttachment.Size = New System.Drawing.Size(88, 88)
        Me.pbAttachment.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbAttachment.TabIndex = 18
        Me.pbAttachment.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbAttachment, "Attachment")
        Me.pbAttachment.Visible = False
        '
        'pbFTP
        '
        Me.pbFTP.BackColor = System.Drawing.Color.Transparent
        Me.pbFTP.Location = New System.Drawing.Point(451, 121)
        Me.pbFTP.Name = "pbFTP"
        Me.pbFTP.Size = New System.Drawing.Size(88, 88)
        Me.pbFTP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbFTP.TabIndex = 21
        Me.pbFTP.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbFTP, "Attachment (Secured)")
        Me.pbFTP.Visible = False
        '
        'pbSMS
        '
        Me.pbSMS.BackColor = System.Drawing.Color.White
        Me.pbSMS.Location = New System.Drawing.Point(591, 121)
        Me.pbSMS.Name = "pbSMS"
        Me.pbSMS.Size = New System.Drawing.Size(88, 88)
        Me.pbSMS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbSMS.TabIndex = 27
        Me.pbSMS.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbSMS, "SMS")
        Me.pbSMS.Visible = False
        '
        'pbSettings
        '
        Me.pbSettings.Location = New System.Drawing.Point(723, 121)
        Me.pbSettings.Name = "pbSettings"
        Me.pbSettings.Size = New System.Drawing.Size(88, 88)
        Me.pbSettings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbSettings.TabIndex = 668
        Me.pbSettings.TabStop = False
        Me.ttControlPanel.SetToolTip(Me.pbSettings, "DMS Settings")
        Me.pbSettings.Visible = False
        '
        'frmControlPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.tsControlPanel)
        Me.Controls.Add(Me.pbBackup)
        Me.Controls.Add(Me.pbReport)
        Me.Controls.Add(Me.pbAttachment)
        Me.Controls.Add(Me.pbFTP)
        Me.Controls.Add(Me.pbSMS)
        Me.Controls.Add(Me.pbSettings)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmControlPanel"
        Me.ShowInTaskbar = False
        Me.Text = "Control Panel"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsControlPanel.ResumeLayout(False)
        Me.tsControlPanel.PerformLayout()
        Me.cmsBackup.ResumeLayout(False)
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.pbBackup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsReport.ResumeLayout(False)
        CType(Me.pbAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFTP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsControlPanel As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents pbAttachment As System.Windows.Forms.PictureBox
    Friend WithEvents pbFTP As System.Windows.Forms.PictureBox
    Friend WithEvents pbBackup As System.Windows.Forms.PictureBox
    Friend WithEvents cmsBackup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiBkEnable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiBkProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbSMS As System.Windows.Forms.PictureBox
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents ttControlPanel As System.Windows.Forms.ToolTip
    Friend WithEvents pbSettings As System.Windows.Forms.PictureBox
    Friend WithEvents pbReport As System.Windows.Forms.PictureBox
    Friend WithEvents cmsReport As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmireportsettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmidirectbilling As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSMaintainance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLocalbilling As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRetailBilling As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNonstockbilling As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiService As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssseprator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssseprator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssseprator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssseprator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssseprator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssseprator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DBOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DBInstallationReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLBPO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLBDC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLBBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLBInstallationReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRBPO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRBDC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRBBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRBInstallationReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSPO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSDC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiServiceCallSlip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAMCLetter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSerBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDBOImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDBOExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDBIImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDBIExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSMOImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSMOExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmilbpoImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmilbpoExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmilbdcImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmilbdcExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmilbbillImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmilbbillExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmillbirImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmillbirExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmirbpoImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmirbpoExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmirbdcImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmirbdcExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmirbbillImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmirbbillExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmirbIRImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmirbIRExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSPOImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSPOExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSDCImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSDCExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSBIllImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSBIllExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSCSImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSCSExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSALImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSALExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSBImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSBExport As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
