Namespace Organizer
Partial Class frmRetailBilling_PO
    Inherits System.Windows.Forms.Form

    Friend WithEvents ttRBPO As System.Windows.Forms.ToolTip
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents txtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblPOrderDetails As System.Windows.Forms.Label
    Friend WithEvents grdRBPODetails As System.Windows.Forms.DataGridView
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnCusSearch As System.Windows.Forms.Button
    Friend WithEvents lblSBillingName As System.Windows.Forms.Label
    Friend WithEvents uegbLBPOSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpLBPO As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents txtSAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblSAmount As System.Windows.Forms.Label
    Friend WithEvents lblSCustomer As System.Windows.Forms.Label
    Friend WithEvents cboCusSearch As System.Windows.Forms.ComboBox
    Friend WithEvents txtSChequeNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSCONo As System.Windows.Forms.TextBox
    Friend WithEvents txtSDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents lblSChequeNo As System.Windows.Forms.Label
    Friend WithEvents lblSCustomerOdrNo As System.Windows.Forms.Label
    Friend WithEvents lblSDeliveryName As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSBillingName As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnRefCus As System.Windows.Forms.Button
    Friend WithEvents btnAddCus As System.Windows.Forms.Button
    Friend WithEvents epRBPO As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblPOSeries As System.Windows.Forms.Label
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents lblCancelTitle As System.Windows.Forms.Label
    Friend WithEvents btnCancelRBPOrder As System.Windows.Forms.Button
    Friend WithEvents txtPOSeries As System.Windows.Forms.TextBox
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents lblDeliveryAddress As System.Windows.Forms.Label
    Friend WithEvents lblDeliveryName As System.Windows.Forms.Label
    Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
    Friend WithEvents lblBillingName As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblRBPODate As System.Windows.Forms.Label
    Friend WithEvents lblCustOrderNo As System.Windows.Forms.Label
    Friend WithEvents lblPONo As System.Windows.Forms.Label
    Friend WithEvents dtpRBPODate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDeliveryAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtDeliveryName As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingName As System.Windows.Forms.TextBox
    Friend WithEvents cboCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustomerOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents txtRBPONo As System.Windows.Forms.TextBox
    Friend WithEvents grdRBPOHeader As System.Windows.Forms.DataGridView
    Friend WithEvents tsRBPO As System.Windows.Forms.ToolStrip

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
    Friend WithEvents grpPaymentDetails As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefPayMode As System.Windows.Forms.Button
End Class
End Namespace
