Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmployee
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
        Me.components = New System.ComponentModel.Container
        Dim appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim dataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkshwinservice = New System.Windows.Forms.CheckBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.chkIsActive = New System.Windows.Forms.CheckBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.dtpDOB = New System.Windows.Forms.DateTimePicker
        Me.dtpDOJ = New System.Windows.Forms.DateTimePicker
        Me.lblDesignation = New System.Windows.Forms.Label
        Me.dtpDOL = New System.Windows.Forms.DateTimePicker
        Me.cboEmpDesignation = New System.Windows.Forms.ComboBox
        Me.txtTelePhone = New System.Windows.Forms.TextBox
        Me.lblEmpEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblEmpTelNo = New System.Windows.Forms.Label
        Me.lblEmpName = New System.Windows.Forms.Label
        Me.lblEmpDOL = New System.Windows.Forms.Label
        Me.lblEmpAddress = New System.Windows.Forms.Label
        Me.lblEmpDOJ = New System.Windows.Forms.Label
        Me.lblEmpDOB = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblLoginid = New System.Windows.Forms.Label
        Me.cboProfile = New System.Windows.Forms.ComboBox
        Me.lblPwd = New System.Windows.Forms.Label
        Me.lblProfile = New System.Windows.Forms.Label
        Me.txtLogin = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.tsEmployee = New System.Windows.Forms.ToolStrip
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.grdEmployee = New System.Windows.Forms.DataGridView
        Me.epEmployee = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblDisplay = New System.Windows.Forms.Label
        Me.lblProDet = New System.Windows.Forms.Label
        Me.lblEmo = New System.Windows.Forms.Label
        Me.uegbEmpSearch = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.uegbpEmp = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.btnShowAll = New System.Windows.Forms.Button
        Me.btnSearch = New System.Windows.Forms.Button
        Me.lblSearchDsg = New System.Windows.Forms.Label
        Me.lblSearchTNo = New System.Windows.Forms.Label
        Me.lblNameSearch = New System.Windows.Forms.Label
        Me.cboSearchDsg = New System.Windows.Forms.ComboBox
        Me.txtSearchTNo = New System.Windows.Forms.TextBox
        Me.txtSearchName = New System.Windows.Forms.TextBox
        Me.ttemployee = New System.Windows.Forms.ToolTip(Me.components)
        Me.utccardno = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.uttcemployee = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.tsEmployee.SuspendLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        CType(Me.uegbEmpSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uegbEmpSearch.SuspendLayout()
        Me.uegbpEmp.SuspendLayout()
        CType(Me.utccardno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uttcemployee, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uttcemployee.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.chkshwinservice)
        Me.UltraTabPageControl1.Controls.Add(Me.txtName)
        Me.UltraTabPageControl1.Controls.Add(Me.chkIsActive)
        Me.UltraTabPageControl1.Controls.Add(Me.txtAddress)
        Me.UltraTabPageControl1.Controls.Add(Me.dtpDOB)
        Me.UltraTabPageControl1.Controls.Add(Me.dtpDOJ)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDesignation)
        Me.UltraTabPageControl1.Controls.Add(Me.dtpDOL)
        Me.UltraTabPageControl1.Controls.Add(Me.cboEmpDesignation)
        Me.UltraTabPageControl1.Controls.Add(Me.txtTelePhone)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmpEmail)
        Me.UltraTabPageControl1.Controls.Add(Me.txtEmail)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmpTelNo)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmpName)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmpDOL)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmpAddress)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmpDOJ)
        Me.UltraTabPageControl1.Controls.Add(Me.lblEmpDOB)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(801, 281)
        '
        'chkshwinservice
        '
        Me.chkshwinservice.BackColor = System.Drawing.Color.Transparent
        Me.chkshwinservice.Checked = True
        Me.chkshwinservice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkshwinservice.Location = New System.Drawing.Point(153, 257)
        Me.chkshwinservice.Name = "chkshwinservice"
        Me.chkshwinservice.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkshwinservice.Size = New System.Drawing.Size(106, 16)
        Me.chkshwinservice.TabIndex = 19
        Me.chkshwinservice.Text = "Show Inservice"
        Me.chkshwinservice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttemployee.SetToolTip(Me.chkshwinservice, "check employee is active or not")
        Me.chkshwinservice.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(111, 16)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(228, 21)
        Me.txtName.TabIndex = 1
        Me.ttemployee.SetToolTip(Me.txtName, "Enter Employee name")
        '
        'chkIsActive
        '
        Me.chkIsActive.BackColor = System.Drawing.Color.Transparent
        Me.chkIsActive.Checked = True
        Me.chkIsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsActive.Location = New System.Drawing.Point(19, 257)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkIsActive.Size = New System.Drawing.Size(106, 16)
        Me.chkIsActive.TabIndex = 9
        Me.chkIsActive.Text = "Is Active"
        Me.chkIsActive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ttemployee.SetToolTip(Me.chkIsActive, "check employee is active or not")
        Me.chkIsActive.UseVisualStyleBackColor = False
        '
        'txtAddress
        '
        Me.txtAddress.ForeColor = System.Drawing.Color.Black
        Me.txtAddress.Location = New System.Drawing.Point(111, 55)
        Me.txtAddress.MaxLength = 250
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(228, 75)
        Me.txtAddress.TabIndex = 2
        Me.ttemployee.SetToolTip(Me.txtAddress, "Enter address detail")
        '
        'dtpDOB
        '
        Me.dtpDOB.Checked = False
        Me.dtpDOB.CustomFormat = "dd/MM/yyyy"
        Me.dtpDOB.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDOB.Location = New System.Drawing.Point(111, 147)
        Me.dtpDOB.Name = "dtpDOB"
        Me.dtpDOB.ShowCheckBox = True
        Me.dtpDOB.Size = New System.Drawing.Size(152, 21)
        Me.dtpDOB.TabIndex = 6
        Me.ttemployee.SetToolTip(Me.dtpDOB, "Enter date of birth")
        '
        'dtpDOJ
        '
        Me.dtpDOJ.Checked = False
        Me.dtpDOJ.CustomFormat = "dd/MM/yyyy"
        Me.dtpDOJ.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDOJ.Location = New System.Drawing.Point(111, 183)
        Me.dtpDOJ.Name = "dtpDOJ"
        Me.dtpDOJ.ShowCheckBox = True
        Me.dtpDOJ.Size = New System.Drawing.Size(152, 21)
        Me.dtpDOJ.TabIndex = 7
        Me.ttemployee.SetToolTip(Me.dtpDOJ, "Enter date of joining")
        '
        'lblDesignation
        '
        Me.lblDesignation.AutoSize = True
        Me.lblDesignation.BackColor = System.Drawing.Color.Transparent
        Me.lblDesignation.ForeColor = System.Drawing.Color.Black
        Me.lblDesignation.Location = New System.Drawing.Point(362, 98)
        Me.lblDesignation.Name = "lblDesignation"
        Me.lblDesignation.Size = New System.Drawing.Size(63, 13)
        Me.lblDesignation.TabIndex = 18
        Me.lblDesignation.Text = "Designation"
        '
        'dtpDOL
        '
        Me.dtpDOL.Checked = False
        Me.dtpDOL.CustomFormat = "dd/MM/yyyy"
        Me.dtpDOL.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDOL.Location = New System.Drawing.Point(111, 219)
        Me.dtpDOL.Name = "dtpDOL"
        Me.dtpDOL.ShowCheckBox = True
        Me.dtpDOL.Size = New System.Drawing.Size(152, 21)
        Me.dtpDOL.TabIndex = 8
        Me.ttemployee.SetToolTip(Me.dtpDOL, "Enter Date of leaving")
        '
        'cboEmpDesignation
        '
        Me.cboEmpDesignation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmpDesignation.ForeColor = System.Drawing.Color.Black
        Me.cboEmpDesignation.FormattingEnabled = True
        Me.cboEmpDesignation.Items.AddRange(New Object() {"Marketing", "Marketing Manager", "Technician", "Telephone Operators"})
        Me.cboEmpDesignation.Location = New System.Drawing.Point(454, 95)
        Me.cboEmpDesignation.Name = "cboEmpDesignation"
        Me.cboEmpDesignation.Size = New System.Drawing.Size(228, 21)
        Me.cboEmpDesignation.TabIndex = 5
        Me.ttemployee.SetToolTip(Me.cboEmpDesignation, "Select Desination")
        '
        'txtTelePhone
        '
        Me.txtTelePhone.ForeColor = System.Drawing.Color.Black
        Me.txtTelePhone.Location = New System.Drawing.Point(454, 16)
        Me.txtTelePhone.MaxLength = 25
        Me.txtTelePhone.Name = "txtTelePhone"
        Me.txtTelePhone.Size = New System.Drawing.Size(228, 21)
        Me.txtTelePhone.TabIndex = 3
        Me.ttemployee.SetToolTip(Me.txtTelePhone, "Enter telephone no.")
        '
        'lblEmpEmail
        '
        Me.lblEmpEmail.AutoSize = True
        Me.lblEmpEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpEmail.ForeColor = System.Drawing.Color.Black
        Me.lblEmpEmail.Location = New System.Drawing.Point(362, 58)
        Me.lblEmpEmail.Name = "lblEmpEmail"
        Me.lblEmpEmail.Size = New System.Drawing.Size(45, 13)
        Me.lblEmpEmail.TabIndex = 16
        Me.lblEmpEmail.Text = "Email ID"
        '
        'txtEmail
        '
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Location = New System.Drawing.Point(454, 55)
        Me.txtEmail.MaxLength = 255
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(228, 21)
        Me.txtEmail.TabIndex = 4
        Me.ttemployee.SetToolTip(Me.txtEmail, "Enter Email id")
        '
        'lblEmpTelNo
        '
        Me.lblEmpTelNo.AutoSize = True
        Me.lblEmpTelNo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpTelNo.ForeColor = System.Drawing.Color.Black
        Me.lblEmpTelNo.Location = New System.Drawing.Point(362, 19)
        Me.lblEmpTelNo.Name = "lblEmpTelNo"
        Me.lblEmpTelNo.Size = New System.Drawing.Size(77, 13)
        Me.lblEmpTelNo.TabIndex = 15
        Me.lblEmpTelNo.Text = "Telephone No."
        '
        'lblEmpName
        '
        Me.lblEmpName.AutoSize = True
        Me.lblEmpName.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpName.ForeColor = System.Drawing.Color.Black
        Me.lblEmpName.Location = New System.Drawing.Point(18, 19)
        Me.lblEmpName.Name = "lblEmpName"
        Me.lblEmpName.Size = New System.Drawing.Size(43, 13)
        Me.lblEmpName.TabIndex = 10
        Me.lblEmpName.Text = "Name *"
        '
        'lblEmpDOL
        '
        Me.lblEmpDOL.AutoSize = True
        Me.lblEmpDOL.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpDOL.ForeColor = System.Drawing.Color.Black
        Me.lblEmpDOL.Location = New System.Drawing.Point(18, 223)
        Me.lblEmpDOL.Name = "lblEmpDOL"
        Me.lblEmpDOL.Size = New System.Drawing.Size(83, 13)
        Me.lblEmpDOL.TabIndex = 14
        Me.lblEmpDOL.Text = "Date of Leaving"
        '
        'lblEmpAddress
        '
        Me.lblEmpAddress.AutoSize = True
        Me.lblEmpAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpAddress.ForeColor = System.Drawing.Color.Black
        Me.lblEmpAddress.Location = New System.Drawing.Point(18, 58)
        Me.lblEmpAddress.Name = "lblEmpAddress"
        Me.lblEmpAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblEmpAddress.TabIndex = 11
        Me.lblEmpAddress.Text = "Address"
        '
        'lblEmpDOJ
        '
        Me.lblEmpDOJ.AutoSize = True
        Me.lblEmpDOJ.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpDOJ.ForeColor = System.Drawing.Color.Black
        Me.lblEmpDOJ.Location = New System.Drawing.Point(18, 187)
        Me.lblEmpDOJ.Name = "lblEmpDOJ"
        Me.lblEmpDOJ.Size = New System.Drawing.Size(79, 13)
        Me.lblEmpDOJ.TabIndex = 13
        Me.lblEmpDOJ.Text = "Date of Joining"
        '
        'lblEmpDOB
        '
        Me.lblEmpDOB.AutoSize = True
        Me.lblEmpDOB.BackColor = System.Drawing.Color.Transparent
        Me.lblEmpDOB.ForeColor = System.Drawing.Color.Black
        Me.lblEmpDOB.Location = New System.Drawing.Point(18, 151)
        Me.lblEmpDOB.Name = "lblEmpDOB"
        Me.lblEmpDOB.Size = New System.Drawing.Size(68, 13)
        Me.lblEmpDOB.TabIndex = 12
        Me.lblEmpDOB.Text = "Date of Birth"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.lblLoginid)
        Me.UltraTabPageControl4.Controls.Add(Me.cboProfile)
        Me.UltraTabPageControl4.Controls.Add(Me.lblPwd)
        Me.UltraTabPageControl4.Controls.Add(Me.lblProfile)
        Me.UltraTabPageControl4.Controls.Add(Me.txtLogin)
        Me.UltraTabPageControl4.Controls.Add(Me.txtPassword)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(801, 281)
        '
        'lblLoginid
        '
        Me.lblLoginid.AutoSize = True
        Me.lblLoginid.BackColor = System.Drawing.Color.Transparent
        Me.lblLoginid.Location = New System.Drawing.Point(18, 13)
        Me.lblLoginid.Name = "lblLoginid"
        Me.lblLoginid.Size = New System.Drawing.Size(46, 13)
        Me.lblLoginid.TabIndex = 90
        Me.lblLoginid.Text = "Login ID"
        '
        'cboProfile
        '
        Me.cboProfile.BackColor = System.Drawing.Color.White
        Me.cboProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProfile.ForeColor = System.Drawing.Color.Black
        Me.cboProfile.FormattingEnabled = True
        Me.cboProfile.Location = New System.Drawing.Point(118, 62)
        Me.cboProfile.Name = "cboProfile"
        Me.cboProfile.Size = New System.Drawing.Size(195, 21)
        Me.cboProfile.TabIndex = 89
        '
        'lblPwd
        '
        Me.lblPwd.AutoSize = True
        Me.lblPwd.BackColor = System.Drawing.Color.Transparent
        Me.lblPwd.Location = New System.Drawing.Point(18, 39)
        Me.lblPwd.Name = "lblPwd"
        Me.lblPwd.Size = New System.Drawing.Size(53, 13)
        Me.lblPwd.TabIndex = 91
        Me.lblPwd.Text = "Password"
        '
        'lblProfile
        '
        Me.lblProfile.AutoSize = True
        Me.lblProfile.BackColor = System.Drawing.Color.Transparent
        Me.lblProfile.Location = New System.Drawing.Point(18, 65)
        Me.lblProfile.Name = "lblProfile"
        Me.lblProfile.Size = New System.Drawing.Size(37, 13)
        Me.lblProfile.TabIndex = 92
        Me.lblProfile.Text = "Profile"
        '
        'txtLogin
        '
        Me.txtLogin.ForeColor = System.Drawing.Color.Black
        Me.txtLogin.Location = New System.Drawing.Point(118, 10)
        Me.txtLogin.MaxLength = 25
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(195, 21)
        Me.txtLogin.TabIndex = 87
        '
        'txtPassword
        '
        Me.txtPassword.ForeColor = System.Drawing.Color.Black
        Me.txtPassword.Location = New System.Drawing.Point(118, 36)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(195, 21)
        Me.txtPassword.TabIndex = 88
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'tsEmployee
        '
        Me.tsEmployee.BackColor = System.Drawing.Color.White
        Me.tsEmployee.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsEmployee.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsEmployee.Location = New System.Drawing.Point(0, 0)
        Me.tsEmployee.Name = "tsEmployee"
        Me.tsEmployee.Size = New System.Drawing.Size(1028, 36)
        Me.tsEmployee.TabIndex = 0
        Me.tsEmployee.Text = "ToolStripEmloyee"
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
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssDelete
        '
        Me.tssDelete.Name = "tssDelete"
        Me.tssDelete.Size = New System.Drawing.Size(6, 36)
        Me.tssDelete.Visible = False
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
        'grdEmployee
        '
        Me.grdEmployee.AllowUserToAddRows = False
        Me.grdEmployee.AllowUserToDeleteRows = False
        Me.grdEmployee.AllowUserToOrderColumns = True
        Me.grdEmployee.AllowUserToResizeRows = False
        dataGridViewCellStyle111.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle111.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmployee.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle111
        Me.grdEmployee.BackgroundColor = System.Drawing.Color.White
        Me.grdEmployee.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdEmployee.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        Me.grdEmployee.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        dataGridViewCellStyle112.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle112.BackColor = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        dataGridViewCellStyle112.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle112.ForeColor = System.Drawing.Color.White
        dataGridViewCellStyle112.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle112.SelectionForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle112.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEmployee.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle112
        Me.grdEmployee.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdEmployee.EnableHeadersVisualStyles = False
        Me.grdEmployee.GridColor = System.Drawing.Color.Gray
        Me.grdEmployee.Location = New System.Drawing.Point(15, 120)
        Me.grdEmployee.MultiSelect = False
        Me.grdEmployee.Name = "grdEmployee"
        Me.grdEmployee.ReadOnly = True
        Me.grdEmployee.RowHeadersVisible = False
        dataGridViewCellStyle109.BackColor = System.Drawing.Color.White
        dataGridViewCellStyle109.ForeColor = System.Drawing.Color.Black
        dataGridViewCellStyle109.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        dataGridViewCellStyle109.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEmployee.RowsDefaultCellStyle = dataGridViewCellStyle109
        Me.grdEmployee.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEmployee.Size = New System.Drawing.Size(661, 275)
        Me.grdEmployee.StandardTab = True
        Me.grdEmployee.TabIndex = 1
        Me.grdEmployee.TabStop = False
        '
        'epEmployee
        '
        Me.epEmployee.ContainerControl = Me
        '
        'ugbDetails
        '
        Appearance43.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance43.BackColor2 = System.Drawing.Color.White
        Appearance43.BackGradientStyle = CType(14, Infragistics.Win.GradientStyle)
        Me.ugbDetails.Appearance = Appearance43
        Me.ugbDetails.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.ugbDetails.Controls.Add(Me.lblDisplay)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance44.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance44
        Me.ugbDetails.HeaderBorderStyle = CType(10, Infragistics.Win.UIElementBorderStyle)
        Me.ugbDetails.HeaderPosition = CType(9, Infragistics.Win.Misc.GroupBoxHeaderPosition)
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(1028, 58)
        Me.ugbDetails.TabIndex = 1003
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
        Me.lblProDet.Location = New System.Drawing.Point(149, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(62, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "List"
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
        Me.lblEmo.Text = "Employee"
        '
        'uegbEmpSearch
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.BorderColor = System.Drawing.Color.Silver
        Me.uegbEmpSearch.Appearance = Appearance1
        Appearance36.BackColor = System.Drawing.Color.White
        Appearance36.BackColor2 = System.Drawing.Color.White
        Appearance36.BorderColor = System.Drawing.Color.Silver
        Me.uegbEmpSearch.ContentAreaAppearance = Appearance36
        Me.uegbEmpSearch.Controls.Add(Me.uegbpEmp)
        Me.uegbEmpSearch.Expanded = False
        Me.uegbEmpSearch.ExpandedSize = New System.Drawing.Size(285, 203)
        Me.uegbEmpSearch.ExpansionIndicatorCollapsed = My.Resources.Resources.search
        Me.uegbEmpSearch.ExpansionIndicatorExpanded = My.Resources.Resources.search
        Appearance37.BackGradientStyle = Infragistics.Win.GradientStyle.Circular
        Appearance37.BorderColor = System.Drawing.Color.DarkGray
        Appearance37.ForeColor = System.Drawing.Color.Black
        Me.uegbEmpSearch.HeaderAppearance = Appearance37
        Me.uegbEmpSearch.HeaderBorderStyle = CType(15, Infragistics.Win.UIElementBorderStyle)
        Me.uegbEmpSearch.HeaderClickAction = Infragistics.Win.Misc.GroupBoxHeaderClickAction.ToggleExpansion
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance11.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(103, Byte), Integer))
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.BorderColor = System.Drawing.Color.DarkGray
        Appearance11.FontData.BoldAsString = "False"
        Appearance11.ForeColor = System.Drawing.Color.White
        Me.uegbEmpSearch.HeaderCollapsedAppearance = Appearance11
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance12.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance12.BorderColor = System.Drawing.Color.DarkGray
        Appearance12.FontData.BoldAsString = "False"
        Appearance12.ForeColor = System.Drawing.Color.White
        Me.uegbEmpSearch.HeaderExpandedAppearance = Appearance12
        Appearance13.ForeColor = System.Drawing.Color.Gainsboro
        Me.uegbEmpSearch.HeaderHotTrackingAppearance = Appearance13
        Me.uegbEmpSearch.Location = New System.Drawing.Point(684, 120)
        Me.uegbEmpSearch.Name = "uegbEmpSearch"
        Me.uegbEmpSearch.Size = New System.Drawing.Size(285, 28)
        Me.uegbEmpSearch.TabIndex = 19
        Me.uegbEmpSearch.Text = "Search"
        Me.uegbEmpSearch.ViewStyle = CType(3, Infragistics.Win.Misc.GroupBoxViewStyle)
        '
        'uegbpEmp
        '
        Me.uegbpEmp.Controls.Add(Me.btnShowAll)
        Me.uegbpEmp.Controls.Add(Me.btnSearch)
        Me.uegbpEmp.Controls.Add(Me.lblSearchDsg)
        Me.uegbpEmp.Controls.Add(Me.lblSearchTNo)
        Me.uegbpEmp.Controls.Add(Me.lblNameSearch)
        Me.uegbpEmp.Controls.Add(Me.cboSearchDsg)
        Me.uegbpEmp.Controls.Add(Me.txtSearchTNo)
        Me.uegbpEmp.Controls.Add(Me.txtSearchName)
        Me.uegbpEmp.Location = New System.Drawing.Point(-10000, -10000)
        Me.uegbpEmp.Name = "uegbpEmp"
        Me.uegbpEmp.Size = New System.Drawing.Size(279, 178)
        Me.uegbpEmp.TabIndex = 0
        Me.uegbpEmp.Visible = False
        '
        'btnShowAll
        '
        Me.btnShowAll.Location = New System.Drawing.Point(183, 133)
        Me.btnShowAll.Name = "btnShowAll"
        Me.btnShowAll.Size = New System.Drawing.Size(75, 23)
        Me.btnShowAll.TabIndex = 26
        Me.btnShowAll.Text = "Show All"
        Me.btnShowAll.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(83, 133)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'lblSearchDsg
        '
        Me.lblSearchDsg.AutoSize = True
        Me.lblSearchDsg.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchDsg.Location = New System.Drawing.Point(5, 94)
        Me.lblSearchDsg.Name = "lblSearchDsg"
        Me.lblSearchDsg.Size = New System.Drawing.Size(63, 13)
        Me.lblSearchDsg.TabIndex = 24
        Me.lblSearchDsg.Text = "Designation"
        '
        'lblSearchTNo
        '
        Me.lblSearchTNo.AutoSize = True
        Me.lblSearchTNo.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchTNo.Location = New System.Drawing.Point(5, 57)
        Me.lblSearchTNo.Name = "lblSearchTNo"
        Me.lblSearchTNo.Size = New System.Drawing.Size(77, 13)
        Me.lblSearchTNo.TabIndex = 23
        Me.lblSearchTNo.Text = "Telephone No."
        '
        'lblNameSearch
        '
        Me.lblNameSearch.AutoSize = True
        Me.lblNameSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblNameSearch.Location = New System.Drawing.Point(5, 20)
        Me.lblNameSearch.Name = "lblNameSearch"
        Me.lblNameSearch.Size = New System.Drawing.Size(34, 13)
        Me.lblNameSearch.TabIndex = 22
        Me.lblNameSearch.Text = "Name"
        '
        'cboSearchDsg
        '
        Me.cboSearchDsg.ForeColor = System.Drawing.Color.Black
        Me.cboSearchDsg.FormattingEnabled = True
        Me.cboSearchDsg.Items.AddRange(New Object() {"Marketing", "Marketing Manager", "Technician", "Telephone Operators"})
        Me.cboSearchDsg.Location = New System.Drawing.Point(83, 91)
        Me.cboSearchDsg.Name = "cboSearchDsg"
        Me.cboSearchDsg.Size = New System.Drawing.Size(175, 21)
        Me.cboSearchDsg.TabIndex = 21
        '
        'txtSearchTNo
        '
        Me.txtSearchTNo.ForeColor = System.Drawing.Color.Black
        Me.txtSearchTNo.Location = New System.Drawing.Point(83, 54)
        Me.txtSearchTNo.MaxLength = 25
        Me.txtSearchTNo.Name = "txtSearchTNo"
        Me.txtSearchTNo.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchTNo.TabIndex = 20
        '
        'txtSearchName
        '
        Me.txtSearchName.ForeColor = System.Drawing.Color.Black
        Me.txtSearchName.Location = New System.Drawing.Point(83, 17)
        Me.txtSearchName.MaxLength = 50
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.Size = New System.Drawing.Size(175, 21)
        Me.txtSearchName.TabIndex = 4
        '
        'utccardno
        '
        Appearance3.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance3.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance3.BorderColor = System.Drawing.Color.White
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ForeColor = System.Drawing.Color.White
        Me.utccardno.ActiveTabAppearance = Appearance3
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance4.FontData.BoldAsString = "False"
        Appearance4.FontData.SizeInPoints = 8.0!
        Appearance4.ForeColor = System.Drawing.Color.White
        Me.utccardno.Appearance = Appearance4
        Appearance5.BackColor = System.Drawing.Color.White
        Me.utccardno.ClientAreaAppearance = Appearance5
        Me.utccardno.Location = New System.Drawing.Point(0, 0)
        Me.utccardno.Name = "utccardno"
        Me.utccardno.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.utccardno.Size = New System.Drawing.Size(200, 100)
        Me.utccardno.TabIndex = 0
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(196, 77)
        '
        'UltraTabControl1
        '
        Appearance8.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance8.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance8.BorderColor = System.Drawing.Color.White
        Appearance8.FontData.BoldAsString = "False"
        Appearance8.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl1.ActiveTabAppearance = Appearance8
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance9.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance9.FontData.BoldAsString = "False"
        Appearance9.FontData.SizeInPoints = 8.0!
        Appearance9.ForeColor = System.Drawing.Color.White
        Me.UltraTabControl1.Appearance = Appearance9
        Appearance7.BackColor = System.Drawing.Color.White
        Me.UltraTabControl1.ClientAreaAppearance = Appearance7
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.UltraTabControl1.Size = New System.Drawing.Size(200, 100)
        Me.UltraTabControl1.TabIndex = 0
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(1, 20)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(196, 77)
        '
        'uttcemployee
        '
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop50
        Appearance6.BorderColor = System.Drawing.Color.White
        Appearance6.FontData.BoldAsString = "False"
        Appearance6.ForeColor = System.Drawing.Color.White
        Me.uttcemployee.ActiveTabAppearance = Appearance6
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Appearance2.FontData.BoldAsString = "False"
        Appearance2.FontData.SizeInPoints = 8.0!
        Appearance2.ForeColor = System.Drawing.Color.White
        Me.uttcemployee.Appearance = Appearance2
        Appearance14.BackColor = System.Drawing.Color.White
        Me.uttcemployee.ClientAreaAppearance = Appearance14
        Me.uttcemployee.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.uttcemployee.Controls.Add(Me.UltraTabPageControl1)
        Me.uttcemployee.Controls.Add(Me.UltraTabPageControl4)
        Appearance15.ForeColor = System.Drawing.Color.Gainsboro
        Me.uttcemployee.HotTrackAppearance = Appearance15
        Me.uttcemployee.Location = New System.Drawing.Point(15, 405)
        Me.uttcemployee.Name = "uttcemployee"
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ForeColor = System.Drawing.Color.Black
        Me.uttcemployee.SelectedTabAppearance = Appearance10
        Me.uttcemployee.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.uttcemployee.Size = New System.Drawing.Size(803, 302)
        Me.uttcemployee.Style = CType(12, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Appearance17.BackColor = System.Drawing.Color.White
        Me.uttcemployee.TabHeaderAreaAppearance = Appearance17
        Me.uttcemployee.TabIndex = 1004
        UltraTab1.Key = "General"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "General"
        UltraTab2.Key = "Others"
        UltraTab2.TabPage = Me.UltraTabPageControl4
        UltraTab2.Text = "Login Details"
        Me.uttcemployee.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(801, 281)
        '
        'frmEmployee
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.uttcemployee)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.uegbEmpSearch)
        Me.Controls.Add(Me.grdEmployee)
        Me.Controls.Add(Me.tsEmployee)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmEmployee"
        Me.ShowInTaskbar = False
        Me.Text = "Employee"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        Me.tsEmployee.ResumeLayout(False)
        Me.tsEmployee.PerformLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        CType(Me.uegbEmpSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uegbEmpSearch.ResumeLayout(False)
        Me.uegbpEmp.ResumeLayout(False)
        Me.uegbpEmp.PerformLayout()
        CType(Me.utccardno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uttcemployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uttcemployee.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsEmployee As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdEmployee As System.Windows.Forms.DataGridView
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents dtpDOB As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDOJ As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDOL As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTelePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents lblEmpAddress As System.Windows.Forms.Label
    Friend WithEvents lblEmpDOB As System.Windows.Forms.Label
    Friend WithEvents lblEmpDOJ As System.Windows.Forms.Label
    Friend WithEvents lblEmpDOL As System.Windows.Forms.Label
    Friend WithEvents lblEmpTelNo As System.Windows.Forms.Label
    Friend WithEvents lblEmpEmail As System.Windows.Forms.Label
    Friend WithEvents cboEmpDesignation As System.Windows.Forms.ComboBox
    Friend WithEvents lblDesignation As System.Windows.Forms.Label
    Friend WithEvents epEmployee As System.Windows.Forms.ErrorProvider
    Friend WithEvents uegbEmpSearch As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents uegbpEmp As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchTNo As System.Windows.Forms.TextBox
    Friend WithEvents cboSearchDsg As System.Windows.Forms.ComboBox
    Friend WithEvents lblNameSearch As System.Windows.Forms.Label
    Friend WithEvents lblSearchTNo As System.Windows.Forms.Label
    Friend WithEvents lblSearchDsg As System.Windows.Forms.Label
    Friend WithEvents btnShowAll As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblDisplay As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents chkIsActive As System.Windows.Forms.CheckBox
    Friend WithEvents ttemployee As System.Windows.Forms.ToolTip
    Friend WithEvents utccardno As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage2 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents uttcemployee As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage3 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblLoginid As System.Windows.Forms.Label
    Friend WithEvents cboProfile As System.Windows.Forms.ComboBox
    Friend WithEvents lblPwd As System.Windows.Forms.Label
    Friend WithEvents lblProfile As System.Windows.Forms.Label
    Friend WithEvents txtLogin As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkshwinservice As System.Windows.Forms.CheckBox

End Class
End Namespace
