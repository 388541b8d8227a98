Namespace Organizer
Partial Class frmLocalBilling_Bill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grdLBDetails = New System.Windows.Forms.DataGridView
        Me.lblItemBill = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.btnAddNonStock = New System.Windows.Forms.Button
        Me.grdBillOthers = New System.Windows.Forms.DataGridView
        Me.lblOthers = New System.Windows.Forms.Label
        Me.epLBBill = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tsLBBill = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSavePrint = New System.Windows.Forms.ToolStripButton
        Me.tssSavePrint = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.tsbcancelbill = New System.Windows.Forms.ToolStripButton
        Me.grdLBBillHeader = New System.Windows.Forms.DataGridView
        Me.lblBillDate = New System.Windows.Forms.Label
        Me.dtpLBBillDate = New System.Windows.Forms.DateTimePicker
        Me.lblBillingAddress = New System.Windows.Forms.Label
        Me.lblBillingName = New System.Windows.Forms.Label
        Me.lblDCNumber = New System.Windows.Forms.Label
        Me.lblLBBillNo = New System.Windows.Forms.Label
        Me.txtBillingAddress = New System.Windows.Forms.TextBox
        Me.txtBillingName = New System.Windows.Forms.TextBox
        Me.cboDCNumber = New System.Windows.Forms.ComboBox
        Me.txtLBBillNo = New System.Windows.Forms.TextBox
        Me.txtGrossTotal = New System.Windows.Forms.TextBox
        Me.txtTaxAmount = New System.Windows.Forms.TextBox
        Me.txtBilledAmount = New System.Windows.Forms.TextBox
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblTaxAmount = New System.Windows.Forms.Label
        Me.lblFinalAmount = New System.Windows.Forms.Label
        Me.lblBillSeries = New System.Windows.Forms.Label
        Me.txtBillSeries = New System.Windows.Forms.TextBox
        Me.btnTax = New System.Windows.Forms.Button
        Me.btnTermsAndCondition = New System.Windows.Forms.Button
        Me.lblCancelRemarks = New System.Windows.Forms.Label
        Me.lblCancelTitle = New System.Windows.Forms.Label
        Me.btnCancelLBBill = New System.Windows.Forms.Button
        Me.uegbLBBillSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpLBBillSearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.dtpSBillDate = New System.Windows.Forms.DateTimePicker
        Me.lblSBillDate = New System.Windows.Forms.Label
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblSBillngName = New System.Windows.Forms.Label
        Me.txtSBillingName = New System.Windows.Forms.TextBox
        Me.lblTrialCount = New System.Windows.Forms.Label
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.utcLB = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.grdLBDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabPageControl2.SuspendLayout()
        CType(Me.grdBillOthers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epLBBill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsLBBill.SuspendLayout()
        CType(Me.grdLBBillHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbLBBillSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbLBBillSearch.SuspendLayout()
        Me.uegbpLBBillSearch.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.utcLB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcLB.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.grdLBDetails)
        Me.UltraTabPageControl1.Controls.Add(Me.lblItemBill)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(530, 152)
        '
        'grdLBDetails
        '
        Me.grdLBDetails.AllowUserToAddRows = False
        Me.grdLBDetails.AllowUserToDeleteRows = False
        Me.grdLBDetails.AllowUserToOrderColumns = True
        Me.grdLBDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdLBDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdLBDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLBDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLBDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLBDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdLBDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLBDetails.EnableHeadersVisualStyles = False
        Me.grdLBDetails.GridColor = System.Drawing.Color.Gray
        Me.grdLBDetails.Location = New System.Drawing.Point(6, 24)
        Me.grdLBDetails.MultiSelect = False
        Me.grdLBDetails.Name = "grdLBDetails"
        Me.grdLBDetails.ReadOnly = True
        Me.grdLBDetails.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBDetails.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdLBDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLBDetails.Size = New System.Drawing.Size(496, 118)
        Me.grdLBDetails.TabIndex = 148
        Me.grdLBDetails.TabStop = False
        '
        'lblItemBill
        '
        Me.lblItemBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemBill.Location = New System.Drawing.Point(6, 3)
        Me.lblItemBill.Name = "lblItemBill"
        Me.lblItemBill.Size = New System.Drawing.Size(496, 18)
        Me.lblItemBill.TabIndex = 148
        Me.lblItemBill.Text = "Select Items for Billing"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.btnAddNonStock)
        Me.UltraTabPageControl2.Controls.Add(Me.grdBillOthers)
        Me.UltraTabPageControl2.Controls.Add(Me.lblOthers)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(530, 152)
        '
        'btnAddNonStock
        '
        Me.btnAddNonStock.BackColor = System.Drawing.Color.Transparent
        Me.btnAddNonStock.Location = New System.Drawing.Point(14, 117)
        Me.btnAddNonStock.Name = "btnAddNonStock"
        Me.btnAddNonStock.Size = New System.Drawing.Size(51, 26)
        Me.btnAddNonStock.TabIndex = 151
        Me.btnAddNonStock.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.btnAddNonStock, "Add Nonstock-Product")
        Me.btnAddNonStock.UseVisualStyleBackColor = False
        '
        'grdBillOthers
        '
        Me.grdBillOthers.AllowUserToAddRows = False
        Me.grdBillOthers.AllowUserToDeleteRows = False
        Me.grdBillOthers.AllowUserToOrderColumns = True
        Me.grdBillOthers.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdBillOthers.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdBillOthers.BackgroundColor = System.Drawing.Color.White
        Me.grdBillOthers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdBillOthers.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdBillOthers.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBillOthers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdBillOthers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBillOthers.EnableHeadersVisualStyles = False
        Me.grdBillOthers.GridColor = System.Drawing.Color.Gray
        Me.grdBillOthers.Location = New System.Drawing.Point(6, 24)
        Me.grdBillOthers.MultiSelect = False
        Me.grdBillOthers.Name = "grdBillOthers"
        Me.grdBillOthers.ReadOnly = True
        Me.grdBillOthers.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdBillOthers.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdBillOthers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBillOthers.Size = New System.Drawing.Size(496, 88)
        Me.grdBillOthers.TabIndex = 150
        Me.grdBillOthers.TabStop = False
        '
        'lblOthers
        '
        Me.lblOthers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOthers.Location = New System.Drawing.Point(6, 3)
        Me.lblOthers.Name = "lblOthers"
        Me.lblOthers.Size = New System.Drawing.Size(496, 18)
        Me.lblOthers.TabIndex = 149
        Me.lblOthers.Text = "Others"
        '
        'epLBBill
        '
        Me.epLBBill.ContainerControl = Me
        '
        'tsLBBill
        '
        Me.tsLBBill.BackColor = System.Drawing.Color.White
        Me.tsLBBill.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsLBBill.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose, Me.tsbcancelbill})
        Me.tsLBBill.Location = New System.Drawing.Point(0, 0)
        Me.tsLBBill.Name = "tsLBBill"
        Me.tsLBBill.Size = New System.Drawing.Size(1028, 36)
        Me.tsLBBill.TabIndex = 10
        Me.tsLBBill.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources._New
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(32, 33)
        Me.tsbNew.Text = "New"
        Me.tsbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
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
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = My.Resources.Resources.printer
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(33, 33)
        Me.tsbPrint.Text = "Print"
        Me.tsbPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        '
        'tsbSavePrint
        '
        Me.tsbSavePrint.Image = My.Resources.Resources.save_print
        Me.tsbSavePrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSavePrint.Name = "tsbSavePrint"
        Me.tsbSavePrint.Size = New System.Drawing.Size(65, 33)
        Me.tsbSavePrint.Text = "Save+Print"
        Me.tsbSavePrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbSavePrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssSavePrint
        '
        Me.tssSavePrint.Name = "tssSavePrint"
        Me.tssSavePrint.Size = New System.Drawing.Size(6, 36)
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssClose
        '
        Me.tssClose.Name = "tssClose"
        Me.tssClose.Size = New System.Drawing.Size(6, 36)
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
        'tsbcancelbill
        '
        Me.tsbcancelbill.Image = My.Resources.Resources.cancel
        Me.tsbcancelbill.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbcancelbill.Name = "tsbcancelbill"
        Me.tsbcancelbill.Size = New System.Drawing.Size(58, 33)
        Me.tsbcancelbill.Text = "Cancel Bill"
        Me.tsbcancelbill.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'grdLBBillHeader
        '
        Me.grdLBBillHeader.AllowUserToAddRows = False
        Me.grdLBBillHeader.AllowUserToDeleteRows = False
        Me.grdLBBillHeader.AllowUserToOrderColumns = True
        Me.grdLBBillHeader.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBBillHeader.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdLBBillHeader.BackgroundColor = System.Drawing.Color.White
        Me.grdLBBillHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLBBillHeader.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdLBBillHeader.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLBBillHeader.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdLBBillHeader.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLBBillHeader.EnableHeadersVisualStyles = False
        Me.grdLBBillHeader.GridColor = System.Drawing.Color.Gray
        Me.grdLBBillHeader.Location = New System.Drawing.Point(12, 107)
        Me.grdLBBillHeader.MultiSelect = False
        Me.grdLBBillHeader.Name = "grdLBBillHeader"
        Me.grdLBBillHeader.ReadOnly = True
        Me.grdLBBillHeader.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLBBillHeader.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdLBBillHeader.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLBBillHeader.Size = New System.Drawing.Size(452, 132)
        Me.grdLBBillHeader.StandardTab = True
        Me.grdLBBillHeader.TabIndex = 89
        Me.grdLBBillHeader.TabStop = False
        '
        'lblBillDate
        '
        Me.lblBillDate.AutoSize = True
        Me.lblBillDate.BackColor = System.Drawing.Color.Transparent
        Me.lblBillDate.Location = New System.Drawing.Point(199, 265)
        Me.lblBillDate.Name = "lblBillDate"
        Me.lblBillDate.Size = New System.Drawing.Size(45, 13)
        Me.lblBillDate.TabIndex = 140
        Me.lblBillDate.Text = "Bill Date"
        '
        'dtpLBBillDate
        '
        Me.dtpLBBillDate.Checked = False
        Me.dtpLBBillDate.CustomFormat = ""
        Me.dtpLBBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLBBillDate.Location = New System.Drawing.Point(250, 261)
        Me.dtpLBBillDate.Name = "dtpLBBillDate"
        Me.dtpLBBillDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpLBBillDate.TabIndex = 2
        '
        'lblBillingAddress
        '
        Me.lblBillingAddress.AutoSize = True
        Me.lblBillingAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingAddress.Location = New System.Drawing.Point(12, 360)
        Me.lblBillingAddress.Name = "lblBillingAddress"
        Me.lblBillingAddress.Size = New System.Drawing.Size(84, 13)
        Me.lblBillingAddress.TabIndex = 139
        Me.lblBillingAddress.Text = "Billing Address *"
        '
        'lblBillingName
        '
        Me.lblBillingName.AutoSize = True
        Me.lblBillingName.BackColor = System.Drawing.Color.Transparent
        Me.lblBillingName.Location = New System.Drawing.Point(12, 328)
        Me.lblBillingName.Name = "lblBillingName"
        Me.lblBillingName.Size = New System.Drawing.Size(72, 13)
        Me.lblBillingName.TabIndex = 138
        Me.lblBillingName.Text = "Billing Name *"
        '
        'lblDCNumber
        '
        Me.lblDCNumber.AutoSize = True
        Me.lblDCNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblDCNumber.Location = New System.Drawing.Point(12, 295)
        Me.lblDCNumber.Name = "lblDCNumber"
        Me.lblDCNumber.Size = New System.Drawing.Size(113, 13)
        Me.lblDCNumber.TabIndex = 137
        Me.lblDCNumber.Text = "Delivery Challan No. *"
        '
        'lblLBBillNo
        '
        Me.lblLBBillNo.AutoSize = True
        Me.lblLBBillNo.BackColor = System.Drawing.Color.Transparent
        Me.lblLBBillNo.Location = New System.Drawing.Point(12, 265)
        Me.lblLBBillNo.Name = "lblLBBillNo"
        Me.lblLBBillNo.Size = New System.Drawing.Size(39, 13)
        Me.lblLBBillNo.TabIndex = 136
        Me.lblLBBillNo.Text = "Bill No."
        '
        'txtBillingAddress
        '
        Me.txtBillingAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingAddress.Location = New System.Drawing.Point(127, 357)
        Me.txtBillingAddress.MaxLength = 255
        Me.txtBillingAddress.Multiline = True
        Me.txtBillingAddress.Name = "txtBillingAddress"
        Me.txtBillingAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBillingAddress.Size = New System.Drawing.Size(224, 65)
        Me.txtBillingAddress.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtBillingAddress, "Billing Address")
        '
        'txtBillingName
        '
        Me.txtBillingName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillingName.Location = New System.Drawing.Point(127, 325)
        Me.txtBillingName.MaxLength = 50
        Me.txtBillingName.Name = "txtBillingName"
        Me.txtBillingName.Size = New System.Drawing.Size(224, 21)
        Me.txtBillingName.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtBillingName, "Billing Name")
        '
        'cboDCNumber
        '
        Me.cboDCNumber.FormattingEnabled = True
        Me.cboDCNumber.Location = New System.Drawing.Point(127, 292)
        Me.cboDCNumber.Name = "cboDCNumber"
        Me.cboDCNumber.Size = New System.Drawing.Size(224, 21)
        Me.cboDCNumber.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cboDCNumber, "Select Delivery challan")
        '
        'txtLBBillNo
        '
        Me.txtLBBillNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLBBillNo.Location = New System.Drawing.Point(127, 262)
        Me.txtLBBillNo.MaxLength = 15
        Me.txtLBBillNo.Name = "txtLBBillNo"
        Me.txtLBBillNo.Size = New System.Drawing.Size(72, 21)
        Me.txtLBBillNo.TabIndex = 1
        Me.txtLBBillNo.Text = "<<NEW>>"
        '
        'txtGrossTotal
        '
        Me.txtGrossTotal.BackColor = System.Drawing.Color.Gainsboro
        Me.txtGrossTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrossTotal.ForeColor = System.Drawing.Color.Black
        Me.txtGrossTotal.Location = New System.Drawing.Point(433, 603)
        Me.txtGrossTotal.MaxLength = 100
        Me.txtGrossTotal.Name = "txtGrossTotal"
        Me.txtGrossTotal.ReadOnly = True
        Me.txtGrossTotal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtGrossTotal.Size = New System.Drawing.Size(100, 21)
        Me.txtGrossTotal.TabIndex = 142
        Me.txtGrossTotal.TabStop = False
        '
        'txtTaxAmount
        '
        Me.txtTaxAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtTaxAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAmount.ForeColor = System.Drawing.Color.Black
        Me.txtTaxAmount.Location = New System.Drawing.Point(433, 630)
        Me.txtTaxAmount.MaxLength = 100
        Me.txtTaxAmount.Name = "txtTaxAmount"
        Me.txtTaxAmount.ReadOnly = True
        Me.txtTaxAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtTaxAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtTaxAmount.TabIndex = 143
        Me.txtTaxAmount.TabStop = False
        '
        'txtBilledAmount
        '
        Me.txtBilledAmount.BackColor = System.Drawing.Color.Gainsboro
        Me.txtBilledAmount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBilledAmount.ForeColor = System.Drawing.Color.Black
        Me.txtBilledAmount.Location = New System.Drawing.Point(433, 657)
        Me.txtBilledAmount.MaxLength = 100
        Me.txtBilledAmount.Name = "txtBilledAmount"
        Me.txtBilledAmount.ReadOnly = True
        Me.txtBilledAmount.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtBilledAmount.Size = New System.Drawing.Size(100, 21)
        Me.txtBilledAmount.TabIndex = 144
        Me.txtBilledAmount.TabStop = False
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Location = New System.Drawing.Point(353, 606)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(74, 13)
        Me.lblTotal.TabIndex = 145
        Me.lblTotal.Text = "Gross Amount"
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.AutoSize = True
        Me.lblTaxAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxAmount.Location = New System.Drawing.Point(353, 633)
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Size = New System.Drawing.Size(65, 13)
        Me.lblTaxAmount.TabIndex = 146
        Me.lblTaxAmount.Text = "Tax Amount"
        '
        'lblFinalAmount
        '
        Me.lblFinalAmount.AutoSize = True
        Me.lblFinalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblFinalAmount.Location = New System.Drawing.Point(353, 660)
        Me.lblFinalAmount.Name = "lblFinalAmount"
        Me.lblFinalAmount.Size = New System.Drawing.Size(64, 13)
        Me.lblFinalAmount.TabIndex = 147
        Me.lblFinalAmount.Text = "Net Amount"
        '
        'lblBillSeries
        '
        Me.lblBillSeries.AutoSize = True
        Me.lblBillSeries.BackColor = System.Drawing.Color.Transparent
        Me.lblBillSeries.Location = New System.Drawing.Point(396, 265)
        Me.lblBillSeries.Name = "lblBillSeries"
        Me.lblBillSeries.Size = New System.Drawing.Size(68, 13)
        Me.lblBillSeries.TabIndex = 149
        Me.lblBillSeries.Text = "# Bill Series*"
        '
        'txtBillSeries
        '
        Me.txtBillSeries.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillSeries.Location = New System.Drawing.Point(470, 262)
        Me.txtBillSeries.MaxLength = 50
        Me.txtBillSeries.Name = "txtBillSeries"
        Me.txtBillSeries.Size = New System.Drawing.Size(108, 21)
        Me.txtBillSeries.TabIndex = 148
        '
        'btnTax
        '
        Me.btnTax.BackColor = System.Drawing.Color.Transparent
        Me.btnTax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTax.Location = New System.Drawing.Point(553, 628)
        Me.btnTax.Name = "btnTax"
        Me.btnTax.Size = New System.Drawing.Size(30, 23)
        Me.btnTax.TabIndex = 7
        Me.btnTax.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnTax, "Add Tax Detail")
        Me.btnTax.UseVisualStyleBackColor = False
        '
        'btnTermsAndCondition
        '
        Me.btnTermsAndCondition.BackColor = System.Drawing.Color.Transparent
        Me.btnTermsAndCondition.Location = New System.Drawing.Point(29, 601)
        Me.btnTermsAndCondition.Name = "btnTermsAndCondition"
        Me.btnTermsAndCondition.Size = New System.Drawing.Size(176, 23)
        Me.btnTermsAndCondition.TabIndex = 6
        Me.btnTermsAndCondition.Text = "Terms and Conditions"
        Me.ToolTip1.SetToolTip(Me.btnTermsAndCondition, "Click terms & Conditions")
        Me.btnTermsAndCondition.UseVisualStyleBackColor = False
        '
        'lblCancelRemarks
        '
        Me.lblCancelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelRemarks.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelRemarks.Location = New System.Drawing.Point(470, 132)
        Me.lblCancelRemarks.Name = "lblCancelRemarks"
        Me.lblCancelRemarks.Size = New System.Drawing.Size(220, 71)
        Me.lblCancelRemarks.TabIndex = 154
        Me.lblCancelRemarks.Text = "Cancel Remarks"
        Me.lblCancelRemarks.Visible = False
        '
        'lblCancelTitle
        '
        Me.lblCancelTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblCancelTitle.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelTitle.ForeColor = System.Drawing.Color.Maroon
        Me.lblCancelTitle.Location = New System.Drawing.Point(470, 107)
        Me.lblCancelTitle.Name = "lblCancelTitle"
        Me.lblCancelTitle.Size = New System.Drawing.Size(210, 25)
        Me.lblCancelTitle.TabIndex = 153
        Me.lblCancelTitle.Text = "Bill is Cancelled"
        Me.lblCancelTitle.Visible = False
        '
        'btnCancelLBBill
        '
        Me.btnCancelLBBill.BackColor = System.Drawing.Color.Transparent
        Me.btnCancelLBBill.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelLBBill.Location = New System.Drawing.Point(487, 7)
        Me.btnCancelLBBill.Name = "btnCancelLBBill"
        Me.btnCancelLBBill.Size = New System.Drawing.Size(91, 23)
        Me.btnCancelLBBill.TabIndex = 152
        Me.btnCancelLBBill.Text = "Cancel Bill"
        Me.btnCancelLBBill.UseVisualStyleBackColor = False
        Me.btnCancelLBBill.Visible = False
        '
        'uegbLBBillSearch
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBBillSearch.Appearance = Appearance1
        Appearance2.BackColor = System.Drawing.Color.White
        Appearance2.BackColor2 = System.Drawing.Color.White
        Appearance2.BorderColor = System.Drawing.Color.Silver
        Me.uegbLBBillSearch.ContentAreaAppearance = Appearance2
        Me.uegbLBBillSearch.Controls.Add(Me.uegbpLBBillSearch)
        Me.uegbLBBillSearch.Expanded = False
        Me.uegbLBBillSearch.ExpandedSize = New System.Drawing.Size(277, 149)
        Me.uegbLBBillSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbLBBillSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance3.BorderColor = System.Drawing.Color.DarkGray
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.uegbLBBillSearch.HeaderAppearance = Appearance3
        Me.uegbLBBillSearch.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.WindowsVista
        Me.uegbLBBillSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance4.BorderColor = System.Drawing.Color.DarkGray
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.uegbLBBillSearch.HeaderCollapsedAppearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance5.BorderColor = System.Drawing.Color.DarkGray
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ForeColor = System.Drawing.Color.White
        Me.uegbLBBillSearch.HeaderExpandedAppearance = Appearance5
        Appearance6.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbLBBillSearch.HeaderHotTrackingAppearance = Appearance6
        Me.uegbLBBillSearch.Location = New System.Drawing.Point(739, 107)
        Me.uegbLBBillSearch.Name = "uegbLBBillSearch"
        Me.uegbLBBillSearch.Size = New System.Drawing.Size(277, 28)
        Me.uegbLBBillSearch.TabIndex = 155
        Me.uegbLBBillSearch.Text = "Search"
        Me.uegbLBBillSearch.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003
        '
        'uegbpLBBillSearch
        '
        Me.uegbpLBBillSearch.Controls.Add(Me.dtpSBillDate)
        Me.uegbpLBBillSearch.Controls.Add(Me.lblSBillDate)
        Me.uegbpLBBillSearch.Controls.Add(Me.btnShowAll)
        Me.uegbpLBBillSearch.Controls.Add(Me.btnSearch)
        Me.uegbpLBBillSearch.Controls.Add(Me.lblSBillngName)
        Me.uegbpLBBillSearch.Controls.Add(Me.txtSBillingName)
        Me.uegbpLBBillSearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpLBBillSearch.Name = "uegbpLBBillSearch"
        Me.uegbpLBBillSearch.Size = New System.Drawing.Size(248, 158)
        Me.uegbpLBBillSearch.TabIndex = 0
        Me.uegbpLBBillSearch.Visible = False
        '
        'dtpSBillDate
        '
        Me.dtpSBillDate.Checked = False
        Me.dtpSBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSBillDate.Location = New System.Drawing.Point(87, 17)
        Me.dtpSBillDate.Name = "dtpSBillDate"
        Me.dtpSBillDate.ShowCheckBox = True
        Me.dtpSBillDate.Size = New System.Drawing.Size(98, 21)
        Me.dtpSBillDate.TabIndex = 12
        '
        'lblSBillDate
        '
        Me.lblSBillDate.AutoSize = True
        Me.lblSBillDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillDate.Location = New System.Drawing.Point(14, 21)
        Me.lblSBillDate.Name = "lblSBillDate"
        Me.lblSBillDate.Size = New System.Drawing.Size(45, 13)
        Me.lblSBillDate.TabIndex = 27
        Me.lblSBillDate.Text = "Bill Date"
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(172, 82)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 15
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(87, 82)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 14
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSBillngName
        '
        Me.lblSBillngName.AutoSize = True
        Me.lblSBillngName.BackColor = System.Drawing.Color.Transparent
        Me.lblSBillngName.Location = New System.Drawing.Point(14, 47)
        Me.lblSBillngName.Name = "lblSBillngName"
        Me.lblSBillngName.Size = New System.Drawing.Size(63, 13)
        Me.lblSBillngName.TabIndex = 22
        Me.lblSBillngName.Text = "Billing Name"
        '
        'txtSBillingName
        '
        Me.txtSBillingName.ForeColor = System.Drawing.Color.Black
        Me.txtSBillingName.Location = New System.Drawing.Point(87, 44)
        Me.txtSBillingName.MaxLength = 50
        Me.txtSBillingName.Name = "txtSBillingName"
        Me.txtSBillingName.Size = New System.Drawing.Size(160, 21)
        Me.txtSBillingName.TabIndex = 13
        '
        'lblTrialCount
        '
        Me.lblTrialCount.AutoSize = True
        Me.lblTrialCount.BackColor = System.Drawing.Color.Transparent
        Me.lblTrialCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrialCount.ForeColor = System.Drawing.Color.Red
        Me.lblTrialCount.Location = New System.Drawing.Point(319, 241)
        Me.lblTrialCount.Name = "lblTrialCount"
        Me.lblTrialCount.Size = New System.Drawing.Size(145, 13)
        Me.lblTrialCount.TabIndex = 606
        Me.lblTrialCount.Text = "Trial Version Total : 0/10"
        Me.lblTrialCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTrialCount.Visible = False
        '
        'ugbDetails
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.White
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.GlassBottom20
        Me.ugbDetails.Appearance = Appearance7
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularSolid
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance8
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Rounded1Etched
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.LeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1012
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoEllipsis = True
        Me.lblDisplay.BackColor = System.Drawing.Color.Transparent
        Me.lblDisplay.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplay.ForeColor = System.Drawing.Color.Black
        Me.lblDisplay.Location = New System.Drawing.Point(667, 23)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(334, 18)
        Me.lblDisplay.TabIndex = 672
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.BackColor = System.Drawing.Color.Transparent
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(92, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(55, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Bill"
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(9, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(83, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Local"
        '
        'utcLB
        '
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance9.BorderColor = System.Drawing.Color.White
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.ForeColor = System.Drawing.Color.White
        Me.utcLB.ActiveTabAppearance = Appearance9
        Appearance10.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance10.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.FontData.SizeInPoints = 8.0!
        Appearance10.ForeColor = System.Drawing.Color.White
        Me.utcLB.Appearance = Appearance10
        Appearance11.BackColor = System.Drawing.Color.White
        Me.utcLB.ClientAreaAppearance = Appearance11
        Me.utcLB.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.utcLB.Controls.Add(Me.UltraTabPageControl1)
        Me.utcLB.Controls.Add(Me.UltraTabPageControl2)
        Appearance12.ForeColor = System.Drawing.Color.Gainsboro
        Me.utcLB.HotTrackAppearance = Appearance12
        Me.utcLB.Location = New System.Drawing.Point(12, 424)
        Me.utcLB.Name = "utcLB"
        Appearance13.FontData.BoldAsString = "False"
        Appearance13.ForeColor = System.Drawing.Color.Black
        Me.utcLB.SelectedTabAppearance = Appearance13
        Me.utcLB.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utcLB.Size = New System.Drawing.Size(532, 173)
        Me.utcLB.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.VisualStudio2005
        Appearance14.BackColor = System.Drawing.Color.White
        Me.utcLB.TabHeaderAreaAppearance = Appearance14
        Me.utcLB.TabIndex = 1013
        UltraTab1.Key = "Stock"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Stock"
        UltraTab2.Key = "Other"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Others"
        Me.utcLB.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(530, 152)
        '
        'frmLocalBilling_Bill
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.utcLB)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.lblTrialCount)
        Me.Controls.Add(Me.uegbLBBillSearch)
        Me.Controls.Add(Me.lblCancelRemarks)
        Me.Controls.Add(Me.lblCancelTitle)
        Me.Controls.Add(Me.btnCancelLBBill)
        Me.Controls.Add(Me.btnTermsAndCondition)
        Me.Controls.Add(Me.btnTax)
        Me.Controls.Add(Me.lblBillSeries)
        Me.Controls.Add(Me.txtBillSeries)
        Me.Controls.Add(Me.lblFinalAmount)
        Me.Controls.Add(Me.lblTaxAmount)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.txtBilledAmount)
        Me.Controls.Add(Me.txtTaxAmount)
        Me.Controls.Add(Me.txtGrossTotal)
        Me.Controls.Add(Me.lblBillDate)
        Me.Controls.Add(Me.dtpLBBillDate)
        Me.Controls.Add(Me.lblBillingAddress)
        Me.Controls.Add(Me.lblBillingName)
        Me.Controls.Add(Me.lblDCNumber)
        Me.Controls.Add(Me.lblLBBillNo)
        Me.Controls.Add(Me.txtBillingAddress)
        Me.Controls.Add(Me.txtBillingName)
        Me.Controls.Add(Me.cboDCNumber)
        Me.Controls.Add(Me.txtLBBillNo)
        Me.Controls.Add(Me.grdLBBillHeader)
        Me.Controls.Add(Me.tsLBBill)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmLocalBilling_Bill"
        Me.ShowInTaskbar = False
        Me.Text = "Local Billing - Bill"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        CType(Me.grdLBDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl2.ResumeLayout(False)
        CType(Me.grdBillOthers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epLBBill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsLBBill.ResumeLayout(False)
        Me.tsLBBill.PerformLayout()
        CType(Me.grdLBBillHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbLBBillSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbLBBillSearch.ResumeLayout(False)
        Me.uegbpLBBillSearch.ResumeLayout(False)
        Me.uegbpLBBillSearch.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.utcLB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcLB.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
