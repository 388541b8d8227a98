Namespace Organizer
Partial Class frmRetailBilling_Bill
    Inherits System.Windows.Forms.Form

    Friend WithEvents uegbRBBillSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpRBBillSearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents dtpSBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSBillDate As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblSBillngName As System.Windows.Forms.Label
    Friend WithEvents txtSBillingName As System.Windows.Forms.TextBox
    Friend WithEvents lblCancelRemarks As System.Windows.Forms.Label
    Friend WithEvents lblCancelTitle As System.Windows.Forms.Label
    Friend WithEvents btnCancelRBBill As System.Windows.Forms.Button
    Friend WithEvents btnTermsAndCondition As System.Windows.Forms.Button
    Friend WithEvents btnTax As System.Windows.Forms.Button
    Friend WithEvents lblBillSeries As System.Windows.Forms.Label
    Friend WithEvents txtBillSeries As System.Windows.Forms.TextBox
    Friend WithEvents lblFinalAmount As System.Windows.Forms.Label
    Friend WithEvents lblTaxAmount As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtBilledAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblBillDate As System.Windows.Forms.Label
    Friend WithEvents dtpRBBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblBillingAddress As System.Windows.Forms.Label
    Friend WithEvents lblBillingName As System.Windows.Forms.Label
    Friend WithEvents lblDCNumber As System.Windows.Forms.Label
    Friend WithEvents lblLBBillNo As System.Windows.Forms.Label
    Friend WithEvents txtBillingAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingName As System.Windows.Forms.TextBox
    Friend WithEvents cboDCNumber As System.Windows.Forms.ComboBox
    Friend WithEvents txtRBBillNo As System.Windows.Forms.TextBox
    Friend WithEvents grdRBBillHeader As System.Windows.Forms.DataGridView
    Friend WithEvents epRBBill As System.Windows.Forms.ErrorProvider
    Friend WithEvents tsRBBill As System.Windows.Forms.ToolStrip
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
    Friend WithEvents grdRBDetails As System.Windows.Forms.DataGridView
    Friend WithEvents lblItemBill As System.Windows.Forms.Label
    Friend WithEvents grdBillOthers As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddNonStock As System.Windows.Forms.Button
    Friend WithEvents lblOthers As System.Windows.Forms.Label
    Friend WithEvents lblTrialCount As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents utcRB As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents tsbrbcancelbill As System.Windows.Forms.ToolStripButton
    Friend WithEvents ttrbbill As System.Windows.Forms.ToolTip

End Class
End Namespace
