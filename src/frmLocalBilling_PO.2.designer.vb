Namespace Organizer
Partial Class frmLocalBilling_PO
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsLBPO As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSavePrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSavePrint As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssClose As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents epLBPO As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents lblCancelTitle As System.Windows.Forms.Label
    Friend WithEvents btnCancelLBPOrder As System.Windows.Forms.Button
    Friend WithEvents btnRefCus As System.Windows.Forms.Button
    Friend WithEvents btnAddCus As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents lblDeliveryAddress As System.Windows.Forms.Label
    Friend WithEvents lblDeliveryName As System.Windows.Forms.Label
    Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
    Friend WithEvents lblBillingName As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblLBPODate As System.Windows.Forms.Label
    Friend WithEvents lblCustOrderNo As System.Windows.Forms.Label
    Friend WithEvents lblPONo As System.Windows.Forms.Label
    Friend WithEvents dtpLBPODate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDeliveryAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingName As System.Windows.Forms.TextBox
    Friend WithEvents cboCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustomerOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents txtLBPONo As System.Windows.Forms.TextBox
    Friend WithEvents grdLBPOHeader As System.Windows.Forms.DataGridView
    Friend WithEvents lblPOSeries As System.Windows.Forms.Label
    Friend WithEvents txtPOSeries As System.Windows.Forms.TextBox
    Friend WithEvents grpPaymentDetails As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefPayMode As System.Windows.Forms.Button
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents btnAddPayMode As System.Windows.Forms.Button
    Friend WithEvents lblBankName As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblChequeNo As System.Windows.Forms.Label
    Friend WithEvents lblPaymentDate As System.Windows.Forms.Label
    Friend WithEvents lblModeOfPayment As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents cboPaymentType As System.Windows.Forms.ComboBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents dtpPaymentDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents lblPOrderDetails As System.Windows.Forms.Label
    Friend WithEvents grdLBPODetails As System.Windows.Forms.DataGridView
    Friend WithEvents btnCusSearch As System.Windows.Forms.Button
    Friend WithEvents ttLBPO As System.Windows.Forms.ToolTip
    Friend WithEvents uegbLBPOSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpLBPO As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents lblSCustomer As System.Windows.Forms.Label

End Class
End Namespace
