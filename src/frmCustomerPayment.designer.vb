Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerPayment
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
        Dim uegbPaySearch_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraExpandableGroupBoxPanel1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim HeaderAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim HeaderCollapsedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim HeaderExpandedAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim HeaderHotTrackingAppearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomerPayment))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim UltraGroupBox1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim HeaderAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.tsCustomerPayment = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSavePrint = New System.Windows.Forms.ToolStripButton()
        Me.tssSavePrint = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tssClose = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.grdCustomerList = New System.Windows.Forms.DataGridView()
        Me.lblPPL = New System.Windows.Forms.Label()
        Me.grdPendingPayment = New System.Windows.Forms.DataGridView()
        Me.grdPaymentDetails = New System.Windows.Forms.DataGridView()
        Me.lblPendingBills = New System.Windows.Forms.Label()
        Me.lblPaymentDetails = New System.Windows.Forms.Label()
        Me.chkbxCusShowAll = New System.Windows.Forms.CheckBox()
        Me.chkbxAllPendigPayment = New System.Windows.Forms.CheckBox()
        Me.btnAddPayment = New System.Windows.Forms.Button()
        Me.btnCleared = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnRecalculate = New System.Windows.Forms.Button()
        Me.uegbPaySearch = New Infragistics.Win.Misc.UltraExpandableGroupBox()
        Me.uegbpPaySearch = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.lblCustomerName = New System.Windows.Forms.Label()
        Me.txtSCusName = New System.Windows.Forms.TextBox()
        Me.epCustomerPayment = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblDisplay = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.ttcustomerpayment = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsCustomerPayment.SuspendLayout()
        CType(Me.grdCustomerList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPendingPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdPaymentDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uegbPaySearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbPaySearch.SuspendLayout()
        Me.uegbpPaySearch.SuspendLayout()
        CType(Me.epCustomerPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsCustomerPayment
        '
        Me.tsCustomerPayment.BackColor = System.Drawing.Color.White
        Me.tsCustomerPayment.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCustomerPayment.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbPrint, Me.tssDelete, Me.tsbSavePrint, Me.tssSavePrint, Me.tsbDelete, Me.tssClose, Me.tsbClose})
        Me.tsCustomerPayment.Location = New System.Drawing.Point(0, 0)
        Me.tsCustomerPayment.Name = "tsCustomerPayment"
        Me.tsCustomerPayment.Size = New System.Drawing.Size(1028, 36)
        Me.tsCustomerPayment.TabIndex = 185
        Me.tsCustomerPayment.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources.Resources._New
        Me.tsbNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Size = New System.Drawing.Size(32, 33)
        Me.tsbNew.Text = "New"
        Me.tsbNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbNew.Visible = False
        '
        'tssNew
        '
        Me.tssNew.Name = "tssNew"
        Me.tssNew.Size = New System.Drawing.Size(6, 36)
        Me.tssNew.Visible = False
        '
        'tsbSave
        '
        Me.tsbSave.Image = My.Resources.Resources.Save
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(35, 33)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSave.Visible = False
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        Me.tssSave.Visible = False
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = CType(resources.GetObject("tsbPrint.Image"), System.Drawing.Image)
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(33, 33)
        Me.tsbPrint.Text = "Print"
        Me.tsbPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbPrint.Visible = False
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
        '
        'tsbSavePrint
        '
        Me.tsbSavePrint.Image = CType(resources.GetObject("tsbSavePrint.Image"), System.Drawing.Image)
        Me.tsbSavePrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSavePrint.Name = "tsbSavePrint"
        Me.tsbSavePrint.Size = New System.Drawing.Size(65, 33)
        Me.tsbSavePrint.Text = "Save+Print"
        Me.tsbSavePrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.tsbSavePrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbSavePrint.Visible = False
        '
        'tssSavePrint
        '
        Me.tssSavePrint.Name = "tssSavePrint"
        Me.tssSavePrint.Size = New System.Drawing.Size(6, 36)
        Me.tssSavePrint.Visible = False
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbDelete.Visible = False
        '
        'tssClose
        '
        Me.tssClose.Name = "tssClose"
        Me.tssClose.Size = New System.Drawing.Size(6, 36)
        Me.tssClose.Visible = False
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
        'grdCustomerList
        '
        Me.grdCustomerList.AllowUserToAddRows = False
        Me.grdCustomerList.AllowUserToDeleteRows = False
        Me.grdCustomerList.AllowUserToOrderColumns = True
        Me.grdCustomerList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdCustomerList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdCustomerList.BackgroundColor = System.Drawing.Color.White
        Me.grdCustomerList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdCustomerList.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdCustomerList.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCustomerList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdCustomerList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCustomerList.EnableHeadersVisualStyles = False
        Me.grdCustomerList.GridColor = System.Drawing.Color.Gray
        Me.grdCustomerList.Location = New System.Drawing.Point(12, 118)
        Me.grdCustomerList.MultiSelect = False
        Me.grdCustomerList.Name = "grdCustomerList"
        Me.grdCustomerList.ReadOnly = True
        Me.grdCustomerList.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.grdCustomerList.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdCustomerList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdCustomerList.Size = New System.Drawing.Size(659, 178)
        Me.grdCustomerList.TabIndex = 2
        Me.grdCustomerList.TabStop = False
        '
        'lblPPL
        '
        Me.lblPPL.BackColor = System.Drawing.Color.Transparent
        Me.lblPPL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPPL.Location = New System.Drawing.Point(12, 97)
        Me.lblPPL.Name = "lblPPL"
        Me.lblPPL.Size = New System.Drawing.Size(574, 18)
        Me.lblPPL.TabIndex = 187
        Me.lblPPL.Text = "Pending Payment List of Customer"
        '
        'grdPendingPayment
        '
        Me.grdPendingPayment.AllowUserToAddRows = False
        Me.grdPendingPayment.AllowUserToDeleteRows = False
        Me.grdPendingPayment.AllowUserToOrderColumns = True
        Me.grdPendingPayment.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPendingPayment.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdPendingPayment.BackgroundColor = System.Drawing.Color.White
        Me.grdPendingPayment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPendingPayment.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdPendingPayment.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPendingPayment.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdPendingPayment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPendingPayment.EnableHeadersVisualStyles = False
        Me.grdPendingPayment.GridColor = System.Drawing.Color.Gray
        Me.grdPendingPayment.Location = New System.Drawing.Point(12, 320)
        Me.grdPendingPayment.MultiSelect = False
        Me.grdPendingPayment.Name = "grdPendingPayment"
        Me.grdPendingPayment.ReadOnly = True
        Me.grdPendingPayment.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPendingPayment.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdPendingPayment.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPendingPayment.Size = New System.Drawing.Size(659, 171)
        Me.grdPendingPayment.TabIndex = 4
        Me.grdPendingPayment.TabStop = False
        '
        'grdPaymentDetails
        '
        Me.grdPaymentDetails.AllowUserToAddRows = False
        Me.grdPaymentDetails.AllowUserToDeleteRows = False
        Me.grdPaymentDetails.AllowUserToOrderColumns = True
        Me.grdPaymentDetails.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPaymentDetails.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdPaymentDetails.BackgroundColor = System.Drawing.Color.White
        Me.grdPaymentDetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPaymentDetails.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdPaymentDetails.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPaymentDetails.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdPaymentDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPaymentDetails.EnableHeadersVisualStyles = False
        Me.grdPaymentDetails.GridColor = System.Drawing.Color.Gray
        Me.grdPaymentDetails.Location = New System.Drawing.Point(12, 515)
        Me.grdPaymentDetails.MultiSelect = False
        Me.grdPaymentDetails.Name = "grdPaymentDetails"
        Me.grdPaymentDetails.ReadOnly = True
        Me.grdPaymentDetails.RowHeadersVisible = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPaymentDetails.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdPaymentDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPaymentDetails.Size = New System.Drawing.Size(659, 163)
        Me.grdPaymentDetails.TabIndex = 8
        Me.grdPaymentDetails.TabStop = False
        '
        'lblPendingBills
        '
        Me.lblPendingBills.BackColor = System.Drawing.Color.Transparent
        Me.lblPendingBills.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPendingBills.Location = New System.Drawing.Point(12, 299)
        Me.lblPendingBills.Name = "lblPendingBills"
        Me.lblPendingBills.Size = New System.Drawing.Size(574, 18)
        Me.lblPendingBills.TabIndex = 190
        Me.lblPendingBills.Text = "Pending Bills"
        '
        'lblPaymentDetails
        '
        Me.lblPaymentDetails.BackColor = System.Drawing.Color.Transparent
        Me.lblPaymentDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaymentDetails.Location = New System.Drawing.Point(12, 494)
        Me.lblPaymentDetails.Name = "lblPaymentDetails"
        Me.lblPaymentDetails.Size = New System.Drawing.Size(659, 18)
        Me.lblPaymentDetails.TabIndex = 191
        Me.lblPaymentDetails.Text = "Payment Details"
        '
        'chkbxCusShowAll
        '
        Me.chkbxCusShowAll.AutoSize = True
        Me.chkbxCusShowAll.BackColor = System.Drawing.Color.Transparent
        Me.chkbxCusShowAll.Location = New System.Drawing.Point(592, 98)
        Me.chkbxCusShowAll.Name = "chkbxCusShowAll"
        Me.chkbxCusShowAll.Size = New System.Drawing.Size(66, 17)
        Me.chkbxCusShowAll.TabIndex = 1
        Me.chkbxCusShowAll.Text = "Show All"
        Me.chkbxCusShowAll.UseVisualStyleBackColor = False
        '
        'chkbxAllPendigPayment
        '
        Me.chkbxAllPendigPayment.AutoSize = True
        Me.chkbxAllPendigPayment.BackColor = System.Drawing.Color.Transparent
        Me.chkbxAllPendigPayment.Location = New System.Drawing.Point(592, 302)
        Me.chkbxAllPendigPayment.Name = "chkbxAllPendigPayment"
        Me.chkbxAllPendigPayment.Size = New System.Drawing.Size(66, 17)
        Me.chkbxAllPendigPayment.TabIndex = 3
        Me.chkbxAllPendigPayment.Text = "Show All"
        Me.chkbxAllPendigPayment.UseVisualStyleBackColor = False
        '
        'btnAddPayment
        '
        Me.btnAddPayment.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPayment.Enabled = False
        Me.btnAddPayment.Location = New System.Drawing.Point(686, 515)
        Me.btnAddPayment.Name = "btnAddPayment"
        Me.btnAddPayment.Size = New System.Drawing.Size(75, 23)
        Me.btnAddPayment.TabIndex = 5
        Me.btnAddPayment.Text = "Add"
        Me.ttcustomerpayment.SetToolTip(Me.btnAddPayment, "Add Customer Payment")
        Me.btnAddPayment.UseVisualStyleBackColor = False
        '
        'btnCleared
        '
        Me.btnCleared.BackColor = System.Drawing.Color.Transparent
        Me.btnCleared.Enabled = False
        Me.btnCleared.Location = New System.Drawing.Point(686, 544)
        Me.btnCleared.Name = "btnCleared"
        Me.btnCleared.Size = New System.Drawing.Size(75, 23)
        Me.btnCleared.TabIndex = 6
        Me.btnCleared.Text = "Cleared"
        Me.ttcustomerpayment.SetToolTip(Me.btnCleared, "Cleared Payment")
        Me.btnCleared.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(686, 573)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "Delete"
        Me.ttcustomerpayment.SetToolTip(Me.btnDelete, "Payment Delete")
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnRecalculate
        '
        Me.btnRecalculate.BackColor = System.Drawing.Color.Transparent
        Me.btnRecalculate.Location = New System.Drawing.Point(703, 256)
        Me.btnRecalculate.Name = "btnRecalculate"
        Me.btnRecalculate.Size = New System.Drawing.Size(80, 28)
        Me.btnRecalculate.TabIndex = 197
        Me.btnRecalculate.Text = "Re Calculate"
        Me.btnRecalculate.UseVisualStyleBackColor = False
        '
        'uegbPaySearch
        '
        uegbPaySearch_Appearance.BackColor = System.Drawing.Color.White
        uegbPaySearch_Appearance.BackColor2 = System.Drawing.Color.White
        uegbPaySearch_Appearance.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        uegbPaySearch_Appearance.BorderColor = System.Drawing.Color.Silver
        Me.uegbPaySearch.Appearance = uegbPaySearch_Appearance
        UltraExpandableGroupBoxPanel1_Appearance.BackColor = System.Drawing.Color.White
        UltraExpandableGroupBoxPanel1_Appearance.BackColor2 = System.Drawing.Color.White
        UltraExpandableGroupBoxPanel1_Appearance.BorderColor = System.Drawing.Color.Silver
        Me.uegbPaySearch.ContentAreaAppearance = UltraExpandableGroupBoxPanel1_Appearance
        Me.uegbPaySearch.Controls.Add(Me.uegbpPaySearch)
        Me.uegbPaySearch.Expanded = False
        Me.uegbPaySearch.ExpandedSize = New System.Drawing.Size(277, 117)
        Me.uegbPaySearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbPaySearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        HeaderAppearance.BackGradientStyle = CType(8, Infragistics.Win.GradientStyle)
        HeaderAppearance.BorderColor = System.Drawing.Color.DarkGray
        HeaderAppearance.ForeColor = System.Drawing.Color.Black
        Me.uegbPaySearch.HeaderAppearance = HeaderAppearance
        Me.uegbPaySearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbPaySearch.HeaderClickAction = CType(2, Infragistics.Win.Misc.GroupBoxHeaderClickAction)
        HeaderCollapsedAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        HeaderCollapsedAppearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        HeaderCollapsedAppearance.BackGradientStyle = CType(2, Infragistics.Win.GradientStyle)
        HeaderCollapsedAppearance.BorderColor = System.Drawing.Color.DarkGray
        HeaderCollapsedAppearance.FontData.BoldAsString = "False"
        HeaderCollapsedAppearance.ForeColor = System.Drawing.Color.White
        Me.uegbPaySearch.HeaderCollapsedAppearance = HeaderCollapsedAppearance
        HeaderExpandedAppearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        HeaderExpandedAppearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        HeaderExpandedAppearance.BackGradientStyle = CType(13, Infragistics.Win.GradientStyle)
        HeaderExpandedAppearance.BorderColor = System.Drawing.Color.DarkGray
        HeaderExpandedAppearance.FontData.BoldAsString = "False"
        HeaderExpandedAppearance.ForeColor = System.Drawing.Color.White
        Me.uegbPaySearch.HeaderExpandedAppearance = HeaderExpandedAppearance
        HeaderHotTrackingAppearance.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbPaySearch.HeaderHotTrackingAppearance = HeaderHotTrackingAppearance
        Me.uegbPaySearch.Location = New System.Drawing.Point(680, 118)
        Me.uegbPaySearch.Name = "uegbPaySearch"
        Me.uegbPaySearch.Size = New System.Drawing.Size(277, 28)
        Me.uegbPaySearch.TabIndex = 198
        Me.uegbPaySearch.Text = "Search"
        Me.uegbPaySearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpPaySearch
        '
        Me.uegbpPaySearch.Controls.Add(Me.btnexit)
        Me.uegbpPaySearch.Controls.Add(Me.btnSearch)
        Me.uegbpPaySearch.Controls.Add(Me.lblCustomerName)
        Me.uegbpPaySearch.Controls.Add(Me.txtSCusName)
        Me.uegbpPaySearch.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpPaySearch.Name = "uegbpPaySearch"
        Me.uegbpPaySearch.Size = New System.Drawing.Size(271, 119)
        Me.uegbpPaySearch.TabIndex = 0
        Me.uegbpPaySearch.Visible = False
        '
        'btnexit
        '
        Me.btnexit.Location = New System.Drawing.Point(182, 52)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(75, 23)
        Me.btnexit.TabIndex = 15
        Me.btnexit.Text = "Exit"
        Me.btnexit.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(97, 52)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 14
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblCustomerName
        '
        Me.lblCustomerName.AutoSize = True
        Me.lblCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomerName.Location = New System.Drawing.Point(8, 14)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(83, 13)
        Me.lblCustomerName.TabIndex = 22
        Me.lblCustomerName.Text = "Customer Name"
        '
        'txtSCusName
        '
        Me.txtSCusName.ForeColor = System.Drawing.Color.Black
        Me.txtSCusName.Location = New System.Drawing.Point(97, 11)
        Me.txtSCusName.MaxLength = 50
        Me.txtSCusName.Name = "txtSCusName"
        Me.txtSCusName.Size = New System.Drawing.Size(160, 21)
        Me.txtSCusName.TabIndex = 13
        '
        'epCustomerPayment
        '
        Me.epCustomerPayment.ContainerControl = Me
        '
        'ugbDetails
        '
        HeaderAppearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        UltraGroupBox1_Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        UltraGroupBox1_Appearance.BackColor2 = System.Drawing.Color.White
        UltraGroupBox1_Appearance.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = UltraGroupBox1_Appearance
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.ugbDetails.HeaderAppearance = HeaderAppearance1
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1009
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
        Me.lblProDet.Location = New System.Drawing.Point(148, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(133, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Payment"
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(9, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(146, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Customer"
        '
        'frmCustomerPayment
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbPaySearch)
        Me.Controls.Add(Me.btnRecalculate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCleared)
        Me.Controls.Add(Me.btnAddPayment)
        Me.Controls.Add(Me.chkbxAllPendigPayment)
        Me.Controls.Add(Me.chkbxCusShowAll)
        Me.Controls.Add(Me.lblPaymentDetails)
        Me.Controls.Add(Me.lblPendingBills)
        Me.Controls.Add(Me.grdPaymentDetails)
        Me.Controls.Add(Me.grdPendingPayment)
        Me.Controls.Add(Me.lblPPL)
        Me.Controls.Add(Me.grdCustomerList)
        Me.Controls.Add(Me.tsCustomerPayment)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmCustomerPayment"
        Me.ShowInTaskbar = False
        Me.Text = "Customer Payment"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsCustomerPayment.ResumeLayout(False)
        Me.tsCustomerPayment.PerformLayout()
        CType(Me.grdCustomerList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPendingPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdPaymentDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uegbPaySearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbPaySearch.ResumeLayout(False)
        Me.uegbpPaySearch.ResumeLayout(False)
        Me.uegbpPaySearch.PerformLayout()
        CType(Me.epCustomerPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsCustomerPayment As System.Windows.Forms.ToolStrip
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
    Friend WithEvents grdCustomerList As System.Windows.Forms.DataGridView
    Friend WithEvents lblPPL As System.Windows.Forms.Label
    Friend WithEvents grdPendingPayment As System.Windows.Forms.DataGridView
    Friend WithEvents grdPaymentDetails As System.Windows.Forms.DataGridView
    Friend WithEvents lblPendingBills As System.Windows.Forms.Label
    Friend WithEvents lblPaymentDetails As System.Windows.Forms.Label
    Friend WithEvents chkbxCusShowAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxAllPendigPayment As System.Windows.Forms.CheckBox
    Friend WithEvents btnAddPayment As System.Windows.Forms.Button
    Friend WithEvents btnCleared As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnRecalculate As System.Windows.Forms.Button
    Friend WithEvents uegbPaySearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpPaySearch As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents txtSCusName As System.Windows.Forms.TextBox
    Friend WithEvents epCustomerPayment As System.Windows.Forms.ErrorProvider
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents ttcustomerpayment As System.Windows.Forms.ToolTip
End Class
End Namespace
