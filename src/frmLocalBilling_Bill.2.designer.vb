Namespace Organizer
Partial Class frmLocalBilling_Bill
    Inherits System.Windows.Forms.Form

    Friend WithEvents epLBBill As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsLBBill As System.Windows.Forms.ToolStrip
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
    Friend WithEvents grdLBBillHeader As System.Windows.Forms.DataGridView
    Friend WithEvents lblBillDate As System.Windows.Forms.Label
    Friend WithEvents dtpLBBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
    Friend WithEvents lblBillingName As System.Windows.Forms.Label
    Friend WithEvents lblDCNumber As System.Windows.Forms.Label
    Friend WithEvents lblLBBillNo As System.Windows.Forms.Label
    Friend WithEvents txtBillingAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingName As System.Windows.Forms.TextBox
    Friend WithEvents cboDCNumber As System.Windows.Forms.ComboBox
    Friend WithEvents txtLBBillNo As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtBilledAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxAmount As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblFinalAmount As System.Windows.Forms.Label
    Friend WithEvents lblItemBill As System.Windows.Forms.Label
    Friend WithEvents grdLBDetails As System.Windows.Forms.DataGridView
    Friend WithEvents lblOthers As System.Windows.Forms.Label
    Friend WithEvents grdBillOthers As System.Windows.Forms.DataGridView
    Friend WithEvents lblBillSeries As System.Windows.Forms.Label
    Friend WithEvents txtBillSeries As System.Windows.Forms.TextBox
    Friend WithEvents btnAddNonStock As System.Windows.Forms.Button
    Friend WithEvents btnTax As System.Windows.Forms.Button
    Friend WithEvents btnTermsAndCondition As System.Windows.Forms.Button
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents lblCancelTitle As System.Windows.Forms.Label
    Friend WithEvents btnCancelLBBill As System.Windows.Forms.Button
    Friend WithEvents uegbLBBillSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpLBBillSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents dtpSBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSBillDate As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSBillngName As System.Windows.Forms.Label
    Friend WithEvents txtSBillingName As System.Windows.Forms.TextBox
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents utcLB As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tsbcancelbill As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
End Namespace
