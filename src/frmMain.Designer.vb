Namespace Organizer
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.msMainMenu = New System.Windows.Forms.MenuStrip
        Me.tsmiMasters = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiEmployee = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiParentCompany = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiParameter = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRegions = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiProductSNS = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiProduct = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiNonStockProduct = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTax = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDirectBilling = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDBOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDBReceiving = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDBInstallation = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiStockMaintenance = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSMOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSMReceiving = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiCheckStock = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiLocalBilling = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPurchaseOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDeliveryChallan = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiBill = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiInstallation = New System.Windows.Forms.ToolStripMenuItem
        Me.RetailBillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRBPurchaseOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRBDeliveryChallan = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRBBill = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiRBInstallation = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiNonStock = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiNSPPO = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiNSPDC = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiNSPBill = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPayment = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCustomerPayment = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiUnclearedCheques = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiParentPayment = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiService = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiComplaint = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAssign = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSolved = New System.Windows.Forms.ToolStripMenuItem
        Me.tssnewamc = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiNewAMC = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRenewAMC = New System.Windows.Forms.ToolStripMenuItem
        Me.tsscardno = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiCardNO = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiServiceBill = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiReport = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiReports = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDashBoard = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAdministrator = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiProfile = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiUser = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiChangePassword = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiBillSeries = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCompanyType = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMigrate = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCurrentDV = New System.Windows.Forms.ToolStripMenuItem
        Me.tssDV = New System.Windows.Forms.ToolStripSeparator
        Me.tsmitwoToThreee = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiThreeToFour = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi4to5 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi5to6 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmicreatedatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiforcelogout = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmicreatecompany = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiTools = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMaintenance = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiBackup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRestore = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSwitchcompYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSwitchCompany = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSwitchYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiDepartment = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAddfinancialYear = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSync = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiNewINISettings = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmicontrolpanel = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAboutUs = New System.Windows.Forms.ToolStripMenuItem
        Me.tssAS = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiWebSite = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiGalbetia = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOrganizer = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiGettingStarted = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmOTV = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAdminTask = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiZap = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrlogout = New System.Windows.Forms.Timer(Me.components)
        Me.SpecialDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.msMainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMainMenu
        '
        Me.msMainMenu.BackColor = System.Drawing.Color.White
        Me.msMainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMasters, Me.tsmiDirectBilling, Me.tsmiStockMaintenance, Me.tsmiLocalBilling, Me.RetailBillingToolStripMenuItem, Me.tsmiNonStock, Me.tsmiPayment, Me.tsmiService, Me.tsmiReport, Me.tsmiAdministrator, Me.tsmiTools, Me.tsmiHelp, Me.tsmiAdminTask, Me.tsmiExit})
        Me.msMainMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMainMenu.Name = "msMainMenu"
        Me.msMainMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.msMainMenu.Size = New System.Drawing.Size(1028, 24)
        Me.msMainMenu.TabIndex = 1
        Me.msMainMenu.Text = "MainMenu"
        '
        'tsmiMasters
        '
        Me.tsmiMasters.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiEmployee, Me.tsmiParentCompany, Me.tsmiParameters, Me.tsmiProductSNS, Me.tsmiCustomer, Me.tsmiTax})
        Me.tsmiMasters.Name = "tsmiMasters"
        Me.tsmiMasters.Size = New System.Drawing.Size(57, 20)
        Me.tsmiMasters.Text = "Masters"
        '
        'tsmiEmployee
        '
        Me.tsmiEmployee.BackColor = System.Drawing.Color.White
        Me.tsmiEmployee.Name = "tsmiEmployee"
        Me.tsmiEmployee.Size = New System.Drawing.Size(165, 22)
        Me.tsmiEmployee.Text = "Employee"
        '
        'tsmiParentCompany
        '
        Me.tsmiParentCompany.BackColor = System.Drawing.Color.White
        Me.tsmiParentCompany.Name = "tsmiParentCompany"
        Me.tsmiParentCompany.Size = New System.Drawing.Size(165, 22)
        Me.tsmiParentCompany.Text = "Parent Company"
        '
        'tsmiParameters
        '
        Me.tsmiParameters.BackColor = System.Drawing.Color.White
        Me.tsmiParameters.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiParameter, Me.tsmiRegions})
        Me.tsmiParameters.Name = "tsmiParameters"
        Me.tsmiParameters.Size = New System.Drawing.Size(165, 22)
        Me.tsmiParameters.Text = "Parameters"
        '
        'tsmiParameter
        '
        Me.tsmiParameter.Name = "tsmiParameter"
        Me.tsmiParameter.Size = New System.Drawing.Size(135, 22)
        Me.tsmiParameter.Text = "Parameter"
        '
        'tsmiRegions
        '
        Me.tsmiRegions.Name = "tsmiRegions"
        Me.tsmiRegions.Size = New System.Drawing.Size(135, 22)
        Me.tsmiRegions.Text = "Regions"
        '
        'tsmiProductSNS
        '
        Me.tsmiProductSNS.BackColor = System.Drawing.Color.White
        Me.tsmiProductSNS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiProduct, Me.tsmiNonStockProduct})
        Me.tsmiProductSNS.Name = "tsmiProductSNS"
        Me.tsmiProductSNS.Size = New System.Drawing.Size(165, 22)
        Me.tsmiProductSNS.Text = "Product"
        '
        'tsmiProduct
        '
        Me.tsmiProduct.BackColor = System.Drawing.Color.White
        Me.tsmiProduct.Name = "tsmiProduct"
        Me.tsmiProduct.Size = New System.Drawing.Size(140, 22)
        Me.tsmiProduct.Text = "Stock"
        '
        'tsmiNonStockProduct
        '
        Me.tsmiNonStockProduct.BackColor = System.Drawing.Color.White
        Me.tsmiNonStockProduct.Name = "tsmiNonStockProduct"
        Me.tsmiNonStockProduct.Size = New System.Drawing.Size(140, 22)
        Me.tsmiNonStockProduct.Text = "Non - Stock"
        '
        'tsmiCustomer
        '
        Me.tsmiCustomer.BackColor = System.Drawing.Color.White
        Me.tsmiCustomer.Name = "tsmiCustomer"
        Me.tsmiCustomer.Size = New System.Drawing.Size(165, 22)
        Me.tsmiCustomer.Text = "Customer"
        '
        'tsmiTax
        '
        Me.tsmiTax.BackColor = System.Drawing.Color.White
        Me.tsmiTax.Name = "tsmiTax"
        Me.tsmiTax.Size = New System.Drawing.Size(165, 22)
        Me.tsmiTax.Text = "Tax"
        '
        'tsmiDirectBilling
        '
        Me.tsmiDirectBilling.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDBOrder, Me.tsmiDBReceiving, Me.tsmiDBInstallation})
        Me.tsmiDirectBilling.Name = "tsmiDirectBilling"
        Me.tsmiDirectBilling.Size = New System.Drawing.Size(76, 20)
        Me.tsmiDirectBilling.Text = "Direct Billing"
        '
        'tsmiDBOrder
        '
        Me.tsmiDBOrder.BackColor = System.Drawing.Color.White
        Me.tsmiDBOrder.Name = "tsmiDBOrder"
        Me.tsmiDBOrder.Size = New System.Drawing.Size(138, 22)
        Me.tsmiDBOrder.Text = "Order"
        '
        'tsmiDBReceiving
        '
        Me.tsmiDBReceiving.BackColor = System.Drawing.Color.White
        Me.tsmiDBReceiving.Name = "tsmiDBReceiving"
        Me.tsmiDBReceiving.Size = New System.Drawing.Size(138, 22)
        Me.tsmiDBReceiving.Text = "Receiving"
        '
        'tsmiDBInstallation
        '
        Me.tsmiDBInstallation.BackColor = System.Drawing.Color.White
        Me.tsmiDBInstallation.Name = "tsmiDBInstallation"
        Me.tsmiDBInstallation.Size = New System.Drawing.Size(138, 22)
        Me.tsmiDBInstallation.Text = "Installation"
        '
        'tsmiStockMaintenance
        '
        Me.tsmiStockMaintenance.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSMOrder, Me.tsmiSMReceiving, Me.ToolStripSeparator1, Me.tsmiCheckStock})
        Me.tsmiStockMaintenance.Name = "tsmiStockMaintenance"
        Me.tsmiStockMaintenance.Size = New System.Drawing.Size(109, 20)
        Me.tsmiStockMaintenance.Text = "Stock Maintenance"
        '
        'tsmiSMOrder
        '
        Me.tsmiSMOrder.BackColor = System.Drawing.Color.White
        Me.tsmiSMOrder.Name = "tsmiSMOrder"
        Me.tsmiSMOrder.Size = New System.Drawing.Size(143, 22)
        Me.tsmiSMOrder.Text = "Order"
        '
        'tsmiSMReceiving
        '
        Me.tsmiSMReceiving.BackColor = System.Drawing.Color.White
        Me.tsmiSMReceiving.Name = "tsmiSMReceiving"
        Me.tsmiSMReceiving.Size = New System.Drawing.Size(143, 22)
        Me.tsmiSMReceiving.Text = "Receiving"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.White
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(140, 6)
        '
        'tsmiCheckStock
        '
        Me.tsmiCheckStock.BackColor = System.Drawing.Color.White
        Me.tsmiCheckStock.Name = "tsmiCheckStock"
        Me.tsmiCheckStock.Size = New System.Drawing.Size(143, 22)
        Me.tsmiCheckStock.Text = "Check Stock"
        '
        'tsmiLocalBilling
        '
        Me.tsmiLocalBilling.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPurchaseOrder, Me.tsmiDeliveryChallan, Me.tsmiBill, Me.ToolStripSeparator2, Me.tsmiInstallation})
        Me.tsmiLocalBilling.Name = "tsmiLocalBilling"
        Me.tsmiLocalBilling.Size = New System.Drawing.Size(72, 20)
        Me.tsmiLocalBilling.Text = "Local Billing"
        '
        'tsmiPurchaseOrder
        '
        Me.tsmiPurchaseOrder.BackColor = System.Drawing.Color.White
        Me.tsmiPurchaseOrder.Name = "tsmiPurchaseOrder"
        Me.tsmiPurchaseOrder.Size = New System.Drawing.Size(162, 22)
        Me.tsmiPurchaseOrder.Text = "Purchase Order"
        '
        'tsmiDeliveryChallan
        '
        Me.tsmiDeliveryChallan.BackColor = System.Drawing.Color.White
        Me.tsmiDeliveryChallan.Name = "tsmiDeliveryChallan"
        Me.tsmiDeliveryChallan.Size = New System.Drawing.Size(162, 22)
        Me.tsmiDeliveryChallan.Text = "Delivery Challan"
        '
        'tsmiBill
        '
        Me.tsmiBill.BackColor = System.Drawing.Color.White
        Me.tsmiBill.Name = "tsmiBill"
        Me.tsmiBill.Size = New System.Drawing.Size(162, 22)
        Me.tsmiBill.Text = "Bill"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.BackColor = System.Drawing.Color.White
        Me.ToolStripSeparator2.ForeColor = System.Drawing.Color.White
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        '
        'tsmiInstallation
        '
        Me.tsmiInstallation.BackColor = System.Drawing.Color.White
        Me.tsmiInstallation.Name = "tsmiInstallation"
        Me.tsmiInstallation.Size = New System.Drawing.Size(162, 22)
        Me.tsmiInstallation.Text = "Installation"
        '
        'RetailBillingToolStripMenuItem
        '
        Me.RetailBillingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRBPurchaseOrder, Me.tsmiRBDeliveryChallan, Me.tsmiRBBill, Me.ToolStripSeparator3, Me.tsmiRBInstallation})
        Me.RetailBillingToolStripMenuItem.Name = "RetailBillingToolStripMenuItem"
        Me.RetailBillingToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.RetailBillingToolStripMenuItem.Text = "Retail Billing"
        '
        'tsmiRBPurchaseOrder
        '
        Me.tsmiRBPurchaseOrder.Name = "tsmiRBPurchaseOrder"
        Me.tsmiRBPurchaseOrder.Size = New System.Drawing.Size(162, 22)
        Me.tsmiRBPurchaseOrder.Text = "Purchase Order"
        '
        'tsmiRBDeliveryChallan
        '
        Me.tsmiRBDeliveryChallan.Name = "tsmiRBDeliveryChallan"
        Me.tsmiRBDeliveryChallan.Size = New System.Drawing.Size(162, 22)
        Me.tsmiRBDeliveryChallan.Text = "Delivery Challan"
        '
        'tsmiRBBill
        '
        Me.tsmiRBBill.Name = "tsmiRBBill"
        Me.tsmiRBBill.Size = New System.Drawing.Size(162, 22)
        Me.tsmiRBBill.Text = "Bill"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(159, 6)
        '
        'tsmiRBInstallation
        '
        Me.tsmiRBInstallation.Name = "tsmiRBInstallation"
        Me.tsmiRBInstallation.Size = New System.Drawing.Size(162, 22)
        Me.tsmiRBInstallation.Text = "Installation"
        '
        'tsmiNonStock
        '
        Me.tsmiNonStock.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiNSPPO, Me.tsmiNSPDC, Me.tsmiNSPBill})
        Me.tsmiNonStock.Name = "tsmiNonStock"
        Me.tsmiNonStock.Size = New System.Drawing.Size(74, 20)
        Me.tsmiNonStock.Text = "Non - Stock"
        '
        'tsmiNSPPO
        '
        Me.tsmiNSPPO.Name = "tsmiNSPPO"
        Me.tsmiNSPPO.Size = New System.Drawing.Size(162, 22)
        Me.tsmiNSPPO.Text = "Purchase Order"
        '
        'tsmiNSPDC
        '
        Me.tsmiNSPDC.Name = "tsmiNSPDC"
        Me.tsmiNSPDC.Size = New System.Drawing.Size(162, 22)
        Me.tsmiNSPDC.Text = "Delivery Challan"
        '
        'tsmiNSPBill
        '
        Me.tsmiNSPBill.Name = "tsmiNSPBill"
        Me.tsmiNSPBill.Size = New System.Drawing.Size(162, 22)
        Me.tsmiNSPBill.Text = "Bill"
        '
        'tsmiPayment
        '
        Me.tsmiPayment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCustomerPayment, Me.tsmiUnclearedCheques, Me.ToolStripSeparator5, Me.tsmiParentPayment})
        Me.tsmiPayment.Name = "tsmiPayment"
        Me.tsmiPayment.Size = New System.Drawing.Size(61, 20)
        Me.tsmiPayment.Text = "Payment"
        '
        'tsmiCustomerPayment
        '
        Me.tsmiCustomerPayment.Name = "tsmiCustomerPayment"
        Me.tsmiCustomerPayment.Size = New System.Drawing.Size(178, 22)
        Me.tsmiCustomerPayment.Text = "Customer Payment"
        '
        'tsmiUnclearedCheques
        '
        Me.tsmiUnclearedCheques.Name = "tsmiUnclearedCheques"
        Me.tsmiUnclearedCheques.Size = New System.Drawing.Size(178, 22)
        Me.tsmiUnclearedCheques.Text = "Uncleared Payment"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(175, 6)
        '
        'tsmiParentPayment
        '
        Me.tsmiParentPayment.Name = "tsmiParentPayment"
        Me.tsmiParentPayment.Size = New System.Drawing.Size(178, 22)
        Me.tsmiParentPayment.Text = "Parent Payment"
        '
        'tsmiService
        '
        Me.tsmiService.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiComplaint, Me.tsmiAssign, Me.tsmiSolved, Me.tssnewamc, Me.tsmiNewAMC, Me.tsmiRenewAMC, Me.tsscardno, Me.tsmiCardNO, Me.ToolStripSeparator8, Me.tsmiServiceBill})
        Me.tsmiService.Name = "tsmiService"
        Me.tsmiService.Size = New System.Drawing.Size(54, 20)
        Me.tsmiService.Text = "Service"
        '
        'tsmiComplaint
        '
        Me.tsmiComplaint.Name = "tsmiComplaint"
        Me.tsmiComplaint.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.tsmiComplaint.Size = New System.Drawing.Size(157, 22)
        Me.tsmiComplaint.Text = "Complaint"
        '
        'tsmiAssign
        '
        Me.tsmiAssign.Name = "tsmiAssign"
        Me.tsmiAssign.Size = New System.Drawing.Size(157, 22)
        Me.tsmiAssign.Text = "Assign"
        '
        'tsmiSolved
        '
        Me.tsmiSolved.Name = "tsmiSolved"
        Me.tsmiSolved.Size = New System.Drawing.Size(157, 22)
        Me.tsmiSolved.Text = "Solved"
        '
        'tssnewamc
        '
        Me.tssnewamc.Name = "tssnewamc"
        Me.tssnewamc.Size = New System.Drawing.Size(154, 6)
        '
        'tsmiNewAMC
        '
        Me.tsmiNewAMC.Name = "tsmiNewAMC"
        Me.tsmiNewAMC.Size = New System.Drawing.Size(157, 22)
        Me.tsmiNewAMC.Text = "New AMC"
        '
        'tsmiRenewAMC
        '
        Me.tsmiRenewAMC.Name = "tsmiRenewAMC"
        Me.tsmiRenewAMC.Size = New System.Drawing.Size(157, 22)
        Me.tsmiRenewAMC.Text = "Renew AMC"
        '
        'tsscardno
        '
        Me.tsscardno.Name = "tsscardno"
        Me.tsscardno.Size = New System.Drawing.Size(154, 6)
        '
        'tsmiCardNO
        '
        Me.tsmiCardNO.Name = "tsmiCardNO"
        Me.tsmiCardNO.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.tsmiCardNO.Size = New System.Drawing.Size(157, 22)
        Me.tsmiCardNO.Text = "Card No"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(154, 6)
        '
        'tsmiServiceBill
        '
        Me.tsmiServiceBill.Name = "tsmiServiceBill"
        Me.tsmiServiceBill.Size = New System.Drawing.Size(157, 22)
        Me.tsmiServiceBill.Text = "Service Bill"
        '
        'tsmiReport
        '
        Me.tsmiReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiReports, Me.tsmiDashBoard})
        Me.tsmiReport.Name = "tsmiReport"
        Me.tsmiReport.Size = New System.Drawing.Size(52, 20)
        Me.tsmiReport.Text = "Report"
        '
        'tsmiReports
        '
        Me.tsmiReports.Name = "tsmiReports"
        Me.tsmiReports.Size = New System.Drawing.Size(137, 22)
        Me.tsmiReports.Text = "Reports"
        '
        'tsmiDashBoard
        '
        Me.tsmiDashBoard.Name = "tsmiDashBoard"
        Me.tsmiDashBoard.Size = New System.Drawing.Size(137, 22)
        Me.tsmiDashBoard.Text = "Dashboard"
        Me.tsmiDashBoard.Visible = False
        '
        'tsmiAdministrator
        '
        Me.tsmiAdministrator.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiProfile, Me.tsmiUser, Me.tsmiChangePassword, Me.tsmiBillSeries, Me.tsmiCompanyType, Me.tsmiMigrate, Me.tsmicreatedatabase, Me.tsmiforcelogout, Me.tsmicreatecompany})
        Me.tsmiAdministrator.Name = "tsmiAdministrator"
        Me.tsmiAdministrator.Size = New System.Drawing.Size(48, 20)
        Me.tsmiAdministrator.Text = "Admin"
        '
        'tsmiProfile
        '
        Me.tsmiProfile.Name = "tsmiProfile"
        Me.tsmiProfile.Size = New System.Drawing.Size(171, 22)
        Me.tsmiProfile.Text = "Profile"
        '
        'tsmiUser
        '
        Me.tsmiUser.Name = "tsmiUser"
        Me.tsmiUser.Size = New System.Drawing.Size(171, 22)
        Me.tsmiUser.Text = "User"
        Me.tsmiUser.Visible = False
        '
        'tsmiChangePassword
        '
        Me.tsmiChangePassword.Name = "tsmiChangePassword"
        Me.tsmiChangePassword.Size = New System.Drawing.Size(171, 22)
        Me.tsmiChangePassword.Text = "Change Password"
        '
        'tsmiBillSeries
        '
        Me.tsmiBillSeries.Name = "tsmiBillSeries"
        Me.tsmiBillSeries.Size = New System.Drawing.Size(171, 22)
        Me.tsmiBillSeries.Text = "Bill Series"
        Me.tsmiBillSeries.Visible = False
        '
        'tsmiCompanyType
        '
        Me.tsmiCompanyType.Name = "tsmiCompanyType"
        Me.tsmiCompanyType.Size = New System.Drawing.Size(171, 22)
        Me.tsmiCompanyType.Text = "Company Type"
        Me.tsmiCompanyType.Visible = False
        '
        'tsmiMigrate
        '
        Me.tsmiMigrate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCurrentDV, Me.tssDV, Me.tsmitwoToThreee, Me.tsmiThreeToFour, Me.tsmi4to5, Me.tsmi5to6, Me.ToolStripSeparator4, Me.SpecialDatabaseToolStripMenuItem})
        Me.tsmiMigrate.Name = "tsmiMigrate"
        Me.tsmiMigrate.Size = New System.Drawing.Size(171, 22)
        Me.tsmiMigrate.Text = "Upgrade DB"
        Me.tsmiMigrate.Visible = False
        '
        'tsmiCurrentDV
        '
        Me.tsmiCurrentDV.Name = "tsmiCurrentDV"
        Me.tsmiCurrentDV.Size = New System.Drawing.Size(214, 22)
        Me.tsmiCurrentDV.Text = "Current Data Version"
        '
        'tssDV
        '
        Me.tssDV.Name = "tssDV"
        Me.tssDV.Size = New System.Drawing.Size(211, 6)
        '
        'tsmitwoToThreee
        '
        Me.tsmitwoToThreee.Name = "tsmitwoToThreee"
        Me.tsmitwoToThreee.Size = New System.Drawing.Size(214, 22)
        Me.tsmitwoToThreee.Text = "Data Version 2 To 3"
        '
        'tsmiThreeToFour
        '
        Me.tsmiThreeToFour.Name = "tsmiThreeToFour"
        Me.tsmiThreeToFour.Size = New System.Drawing.Size(214, 22)
        Me.tsmiThreeToFour.Text = "Data Version 3 To 4"
        '
        'tsmi4to5
        '
        Me.tsmi4to5.Name = "tsmi4to5"
        Me.tsmi4to5.Size = New System.Drawing.Size(214, 22)
        Me.tsmi4to5.Text = "Data Version 4 To 5"
        '
        'tsmi5to6
        '
        Me.tsmi5to6.Name = "tsmi5to6"
        Me.tsmi5to6.Size = New System.Drawing.Size(214, 22)
        Me.tsmi5to6.Text = "Data Version 5 To 6 (2012)"
        '
        'tsmicreatedatabase
        '
        Me.tsmicreatedatabase.Name = "tsmicreatedatabase"
        Me.tsmicreatedatabase.Size = New System.Drawing.Size(171, 22)
        Me.tsmicreatedatabase.Text = "Create Database"
        Me.tsmicreatedatabase.Visible = False
        '
        'tsmiforcelogout
        '
        Me.tsmiforcelogout.Name = "tsmiforcelogout"
        Me.tsmiforcelogout.Size = New System.Drawing.Size(171, 22)
        Me.tsmiforcelogout.Text = "Force Logout"
        '
        'tsmicreatecompany
        '
        Me.tsmicreatecompany.Name = "tsmicreatecompany"
        Me.tsmicreatecompany.Size = New System.Drawing.Size(171, 22)
        Me.tsmicreatecompany.Text = "Create Company"
        Me.tsmicreatecompany.Visible = False
        '
        'tsmiTools
        '
        Me.tsmiTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMaintenance, Me.tsmiSwitchcompYear, Me.tsmiSettings})
        Me.tsmiTools.Name = "tsmiTools"
        Me.tsmiTools.Size = New System.Drawing.Size(44, 20)
        Me.tsmiTools.Text = "Tools"
        '
        'tsmiMaintenance
        '
        Me.tsmiMaintenance.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiBackup, Me.tsmiRestore})
        Me.tsmiMaintenance.Name = "tsmiMaintenance"
        Me.tsmiMaintenance.Size = New System.Drawing.Size(152, 22)
        Me.tsmiMaintenance.Text = "Maintenance"
        '
        'tsmiBackup
        '
        Me.tsmiBackup.Name = "tsmiBackup"
        Me.tsmiBackup.Size = New System.Drawing.Size(123, 22)
        Me.tsmiBackup.Text = "Backup"
        '
        'tsmiRestore
        '
        Me.tsmiRestore.Name = "tsmiRestore"
        Me.tsmiRestore.Size = New System.Drawing.Size(123, 22)
        Me.tsmiRestore.Text = "Restore"
        '
        'tsmiSwitchcompYear
        '
        Me.tsmiSwitchcompYear.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSwitchCompany, Me.tsmiSwitchYear})
        Me.tsmiSwitchcompYear.Name = "tsmiSwitchcompYear"
        Me.tsmiSwitchcompYear.Size = New System.Drawing.Size(152, 22)
        Me.tsmiSwitchcompYear.Text = "Switch"
        Me.tsmiSwitchcompYear.Visible = False
        '
        'tsmiSwitchCompany
        '
        Me.tsmiSwitchCompany.Name = "tsmiSwitchCompany"
        Me.tsmiSwitchCompany.Size = New System.Drawing.Size(164, 22)
        Me.tsmiSwitchCompany.Text = "Switch Company"
        '
        'tsmiSwitchYear
        '
        Me.tsmiSwitchYear.Name = "tsmiSwitchYear"
        Me.tsmiSwitchYear.Size = New System.Drawing.Size(164, 22)
        Me.tsmiSwitchYear.Text = "Switch Year"
        '
        'tsmiSettings
        '
        Me.tsmiSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDepartment, Me.tsmiAddfinancialYear, Me.tsmiSync, Me.tsmiNewINISettings, Me.tsmicontrolpanel})
        Me.tsmiSettings.Name = "tsmiSettings"
        Me.tsmiSettings.Size = New System.Drawing.Size(152, 22)
        Me.tsmiSettings.Text = "Settings"
        '
        'tsmiDepartment
        '
        Me.tsmiDepartment.Name = "tsmiDepartment"
        Me.tsmiDepartment.Size = New System.Drawing.Size(173, 22)
        Me.tsmiDepartment.Text = "Registered To"
        '
        'tsmiAddfinancialYear
        '
        Me.tsmiAddfinancialYear.Name = "tsmiAddfinancialYear"
        Me.tsmiAddfinancialYear.Size = New System.Drawing.Size(173, 22)
        Me.tsmiAddfinancialYear.Text = "Add Financial Year"
        '
        'tsmiSync
        '
        Me.tsmiSync.Name = "tsmiSync"
        Me.tsmiSync.Size = New System.Drawing.Size(173, 22)
        Me.tsmiSync.Text = "Sync"
        Me.tsmiSync.Visible = False
        '
        'tsmiNewINISettings
        '
        Me.tsmiNewINISettings.Name = "tsmiNewINISettings"
        Me.tsmiNewINISettings.Size = New System.Drawing.Size(173, 22)
        Me.tsmiNewINISettings.Text = "INI Settings"
        '
        'tsmicontrolpanel
        '
        Me.tsmicontrolpanel.Name = "tsmicontrolpanel"
        Me.tsmicontrolpanel.Size = New System.Drawing.Size(173, 22)
        Me.tsmicontrolpanel.Text = "Control Panel"
        '
        'tsmiHelp
        '
        Me.tsmiHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAboutUs, Me.tssAS, Me.tsmiWebSite, Me.tsmiGettingStarted, Me.tsmOTV})
        Me.tsmiHelp.Name = "tsmiHelp"
        Me.tsmiHelp.Size = New System.Drawing.Size(40, 20)
        Me.tsmiHelp.Text = "Help"
        '
        'tsmiAboutUs
        '
        Me.tsmiAboutUs.Name = "tsmiAboutUs"
        Me.tsmiAboutUs.Size = New System.Drawing.Size(191, 22)
        Me.tsmiAboutUs.Text = "About Us"
        Me.tsmiAboutUs.Visible = False
        '
        'tssAS
        '
        Me.tssAS.Name = "tssAS"
        Me.tssAS.Size = New System.Drawing.Size(188, 6)
        Me.tssAS.Visible = False
        '
        'tsmiWebSite
        '
        Me.tsmiWebSite.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiGalbetia, Me.tsmiOrganizer})
        Me.tsmiWebSite.Name = "tsmiWebSite"
        Me.tsmiWebSite.Size = New System.Drawing.Size(191, 22)
        Me.tsmiWebSite.Text = "Website"
        '
        'tsmiGalbetia
        '
        Me.tsmiGalbetia.Name = "tsmiGalbetia"
        Me.tsmiGalbetia.Size = New System.Drawing.Size(215, 22)
        Me.tsmiGalbetia.Text = "www.vendor.example"
        '
        'tsmiOrganizer
        '
        Me.tsmiOrganizer.Name = "tsmiOrganizer"
        Me.tsmiOrganizer.Size = New System.Drawing.Size(215, 22)
        Me.tsmiOrganizer.Text = "www.vendor.example/organizer"
        '
        'tsmiGettingStarted
        '
        Me.tsmiGettingStarted.Name = "tsmiGettingStarted"
        Me.tsmiGettingStarted.Size = New System.Drawing.Size(191, 22)
        Me.tsmiGettingStarted.Text = "Getting Started"
        '
        'tsmOTV
        '
        Me.tsmOTV.Name = "tsmOTV"
        Me.tsmOTV.Size = New System.Drawing.Size(191, 22)
        Me.tsmOTV.Text = "Online Tutorial (Video)"
        '
        'tsmiAdminTask
        '
        Me.tsmiAdminTask.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiZap})
        Me.tsmiAdminTask.Name = "tsmiAdminTask"
        Me.tsmiAdminTask.Size = New System.Drawing.Size(73, 20)
        Me.tsmiAdminTask.Text = "Admin Task"
        Me.tsmiAdminTask.Visible = False
        '
        'tsmiZap
        '
        Me.tsmiZap.Name = "tsmiZap"
        Me.tsmiZap.Size = New System.Drawing.Size(152, 22)
        Me.tsmiZap.Text = "Zap"
        '
        'tsmiExit
        '
        Me.tsmiExit.Name = "tsmiExit"
        Me.tsmiExit.Size = New System.Drawing.Size(37, 20)
        Me.tsmiExit.Text = "Exit"
        '
        'tmrlogout
        '
        Me.tmrlogout.Interval = 300000
        '
        'SpecialDatabaseToolStripMenuItem
        '
        Me.SpecialDatabaseToolStripMenuItem.Name = "SpecialDatabaseToolStripMenuItem"
        Me.SpecialDatabaseToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.SpecialDatabaseToolStripMenuItem.Text = "Special Database"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(211, 6)
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.main
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.msMainMenu)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.msMainMenu
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ORGANiZER"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.msMainMenu.ResumeLayout(False)
        Me.msMainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
