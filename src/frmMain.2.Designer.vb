Namespace Organizer
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents msMainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiMasters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEmployee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiParentCompany As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiParameters As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiParameter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRegions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProductSNS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDirectBilling As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDBOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDBReceiving As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDBInstallation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiStockMaintenance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSMOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSMReceiving As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiCheckStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLocalBilling As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPurchaseOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDeliveryChallan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiInstallation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RetailBillingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRBPurchaseOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRBDeliveryChallan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRBBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiRBInstallation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNonStock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSPPO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSPDC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNSPBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPayment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCustomerPayment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiUnclearedCheques As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiParentPayment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiService As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiComplaint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAssign As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSolved As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssnewamc As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiNewAMC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRenewAMC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsscardno As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiCardNO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiServiceBill As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiReport As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
