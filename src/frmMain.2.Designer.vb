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
    Friend WithEvents tsmiProduct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNonStockProduct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDashBoard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAdministrator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProfile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiChangePassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiBillSeries As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCompanyType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMigrate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurrentDV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssDV As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmitwoToThreee As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiThreeToFour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi4to5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi5to6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmicreatedatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiforcelogout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmicreatecompany As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMaintenance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRestore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSwitchcompYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSwitchCompany As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSwitchYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDepartment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddfinancialYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSync As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNewINISettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmicontrolpanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAboutUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssAS As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiWebSite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiGalbetia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOrganizer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiGettingStarted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOTV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAdminTask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiZap As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrlogout As System.Windows.Forms.Timer
    Friend WithEvents SpecialDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
