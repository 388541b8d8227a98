Namespace Organizer
    Partial Class frmService_Bill
        Inherits System.Windows.Forms.Form

        Friend WithEvents epServiceBill As System.Windows.Forms.ErrorProvider
        Friend WithEvents tsServiceBill As System.Windows.Forms.ToolStrip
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
        Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
        Friend WithEvents lblCancelTitle As System.Windows.Forms.Label
        Friend WithEvents btnCancelSBBill As System.Windows.Forms.Button
        Friend WithEvents lblBillSeries As System.Windows.Forms.Label
        Friend WithEvents txtBillSeries As System.Windows.Forms.TextBox
        Friend WithEvents lblBillDate As System.Windows.Forms.Label
        Friend WithEvents dtpSBBillDate As System.Windows.Forms.DateTimePicker
        Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
        Friend WithEvents lblBillingName As System.Windows.Forms.Label
        Friend WithEvents lblCustomer As System.Windows.Forms.Label
        Friend WithEvents lblSBBillNo As System.Windows.Forms.Label
        Friend WithEvents txtBillingAddress As System.Windows.Forms.TextBox
        Friend WithEvents txtBillingName As System.Windows.Forms.TextBox
        Friend WithEvents cboCustomer As System.Windows.Forms.ComboBox
        Friend WithEvents txtSBBillNo As System.Windows.Forms.TextBox
        Friend WithEvents grdServiceBillHeader As System.Windows.Forms.DataGridView
        Friend WithEvents lblSBOrderDetails As System.Windows.Forms.Label
        Friend WithEvents grdServiceBillDetails As System.Windows.Forms.DataGridView
        Friend WithEvents btnAdd As System.Windows.Forms.Button
        Friend WithEvents btnEdit As System.Windows.Forms.Button
        Friend WithEvents btnDelete As System.Windows.Forms.Button
        Friend WithEvents btnCusSearch As System.Windows.Forms.Button
        Friend WithEvents btnRefCus As System.Windows.Forms.Button
        Friend WithEvents btnAddCus As System.Windows.Forms.Button
        Friend WithEvents btnTermsAndCondition As System.Windows.Forms.Button
        Friend WithEvents btnTax As System.Windows.Forms.Button
        Friend WithEvents lblFinalAmount As System.Windows.Forms.Label
        Friend WithEvents lblTaxAmount As System.Windows.Forms.Label
        Friend WithEvents lblTotal As System.Windows.Forms.Label
        Friend WithEvents txtBilledAmount As System.Windows.Forms.TextBox
        Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
        Friend WithEvents txtGrossTotal As System.Windows.Forms.TextBox
        Friend WithEvents ttServiceBill As System.Windows.Forms.ToolTip
        Friend WithEvents uegbSBillSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
        Friend WithEvents uegbpSBillSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Friend WithEvents dtpBillDate_Search As System.Windows.Forms.DateTimePicker
        Friend WithEvents lblSBillDate As System.Windows.Forms.Label
        Friend WithEvents btnShowAll As System.Windows.Forms.Button
        Friend WithEvents btnSearch As System.Windows.Forms.Button
        Friend WithEvents lblSBillngName As System.Windows.Forms.Label
        Friend WithEvents txtBillingName_Search As System.Windows.Forms.TextBox
        Friend WithEvents lblEnqTotal As System.Windows.Forms.Label
        Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
        Friend WithEvents lblDisplay As System.Windows.Forms.Label
        Friend WithEvents lblProDet As System.Windows.Forms.Label
        Friend WithEvents lblSBList As System.Windows.Forms.Label
        Friend WithEvents tsbsbcancelbill As System.Windows.Forms.ToolStripButton
    End Class
End Namespace
