Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWizard
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.epWizard = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.btnFinish = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpEmployee = New System.Windows.Forms.GroupBox
        Me.lblEmpName = New System.Windows.Forms.Label
        Me.txtEmpName = New System.Windows.Forms.TextBox
        Me.lblLogin = New System.Windows.Forms.Label
        Me.txtLogin = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.grpCustomer = New System.Windows.Forms.GroupBox
        Me.lblCusName = New System.Windows.Forms.Label
        Me.txtCusName = New System.Windows.Forms.TextBox
        Me.lblCusAddress = New System.Windows.Forms.Label
        Me.txtCusAddress = New System.Windows.Forms.TextBox
        Me.lblCusTelephone = New System.Windows.Forms.Label
        Me.txtCusTelephone = New System.Windows.Forms.TextBox
        CType(Me.epWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'epWizard
        '
        Me.epWizard.ContainerControl = Me
        '
        'lblWelcome
        '
        Me.lblWelcome.Location = New System.Drawing.Point(12, 12)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(366, 40)
        Me.lblWelcome.TabIndex = 0
        Me.lblWelcome.Text = "Welcome to ORGANiZER. Enter the first employee, who logs in as administrator, and the first customer."
        '
        'lblEmpName
        '
        Me.lblEmpName.AutoSize = True
        Me.lblEmpName.Location = New System.Drawing.Point(12, 25)
        Me.lblEmpName.Name = "lblEmpName"
        Me.lblEmpName.TabIndex = 0
        Me.lblEmpName.Text = "Name *"
        '
        'txtEmpName
        '
        Me.txtEmpName.Location = New System.Drawing.Point(110, 22)
        Me.txtEmpName.MaxLength = 255
        Me.txtEmpName.Name = "txtEmpName"
        Me.txtEmpName.Size = New System.Drawing.Size(240, 21)
        Me.txtEmpName.TabIndex = 1
        '
        'lblLogin
        '
        Me.lblLogin.AutoSize = True
        Me.lblLogin.Location = New System.Drawing.Point(12, 54)
        Me.lblLogin.Name = "lblLogin"
        Me.lblLogin.TabIndex = 2
        Me.lblLogin.Text = "Login ID *"
        '
        'txtLogin
        '
        Me.txtLogin.Location = New System.Drawing.Point(110, 51)
        Me.txtLogin.MaxLength = 15
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(240, 21)
        Me.txtLogin.TabIndex = 3
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(12, 83)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.TabIndex = 4
        Me.lblPassword.Text = "Password *"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(110, 80)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(240, 21)
        Me.txtPassword.TabIndex = 5
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'grpEmployee
        '
        Me.grpEmployee.Controls.Add(Me.lblEmpName)
        Me.grpEmployee.Controls.Add(Me.txtEmpName)
        Me.grpEmployee.Controls.Add(Me.lblLogin)
        Me.grpEmployee.Controls.Add(Me.txtLogin)
        Me.grpEmployee.Controls.Add(Me.lblPassword)
        Me.grpEmployee.Controls.Add(Me.txtPassword)
        Me.grpEmployee.Location = New System.Drawing.Point(12, 60)
        Me.grpEmployee.Name = "grpEmployee"
        Me.grpEmployee.Size = New System.Drawing.Size(366, 115)
        Me.grpEmployee.TabStop = False
        Me.grpEmployee.Text = "Employee"
        '
        'lblCusName
        '
        Me.lblCusName.AutoSize = True
        Me.lblCusName.Location = New System.Drawing.Point(12, 25)
        Me.lblCusName.Name = "lblCusName"
        Me.lblCusName.TabIndex = 0
        Me.lblCusName.Text = "Name *"
        '
        'txtCusName
        '
        Me.txtCusName.Location = New System.Drawing.Point(110, 22)
        Me.txtCusName.MaxLength = 255
        Me.txtCusName.Name = "txtCusName"
        Me.txtCusName.Size = New System.Drawing.Size(240, 21)
        Me.txtCusName.TabIndex = 1
        '
        'lblCusAddress
        '
        Me.lblCusAddress.AutoSize = True
        Me.lblCusAddress.Location = New System.Drawing.Point(12, 54)
        Me.lblCusAddress.Name = "lblCusAddress"
        Me.lblCusAddress.TabIndex = 2
        Me.lblCusAddress.Text = "Address"
        '
        'txtCusAddress
        '
        Me.txtCusAddress.Location = New System.Drawing.Point(110, 51)
        Me.txtCusAddress.MaxLength = 255
        Me.txtCusAddress.Name = "txtCusAddress"
        Me.txtCusAddress.Size = New System.Drawing.Size(240, 21)
        Me.txtCusAddress.TabIndex = 3
        '
        'lblCusTelephone
        '
        Me.lblCusTelephone.AutoSize = True
        Me.lblCusTelephone.Location = New System.Drawing.Point(12, 83)
        Me.lblCusTelephone.Name = "lblCusTelephone"
        Me.lblCusTelephone.TabIndex = 4
        Me.lblCusTelephone.Text = "Telephone"
        '
        'txtCusTelephone
        '
        Me.txtCusTelephone.Location = New System.Drawing.Point(110, 80)
        Me.txtCusTelephone.MaxLength = 255
        Me.txtCusTelephone.Name = "txtCusTelephone"
        Me.txtCusTelephone.Size = New System.Drawing.Size(240, 21)
        Me.txtCusTelephone.TabIndex = 5
        '
        'grpCustomer
        '
        Me.grpCustomer.Controls.Add(Me.lblCusName)
        Me.grpCustomer.Controls.Add(Me.txtCusName)
        Me.grpCustomer.Controls.Add(Me.lblCusAddress)
        Me.grpCustomer.Controls.Add(Me.txtCusAddress)
        Me.grpCustomer.Controls.Add(Me.lblCusTelephone)
        Me.grpCustomer.Controls.Add(Me.txtCusTelephone)
        Me.grpCustomer.Location = New System.Drawing.Point(12, 185)
        Me.grpCustomer.Name = "grpCustomer"
        Me.grpCustomer.Size = New System.Drawing.Size(366, 115)
        Me.grpCustomer.TabStop = False
        Me.grpCustomer.Text = "Customer"
        '
        'btnFinish
        '
        Me.btnFinish.Location = New System.Drawing.Point(222, 310)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(75, 23)
        Me.btnFinish.TabIndex = 10
        Me.btnFinish.Text = "Finish"
        Me.btnFinish.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(303, 310)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmWizard
        '
        Me.AcceptButton = Me.btnFinish
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(390, 345)
        Me.Controls.Add(Me.lblWelcome)
        Me.Controls.Add(Me.grpEmployee)
        Me.Controls.Add(Me.grpCustomer)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ORGANiZER - Getting Started"
        CType(Me.epWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents epWizard As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpEmployee As System.Windows.Forms.GroupBox
    Friend WithEvents lblEmpName As System.Windows.Forms.Label
    Friend WithEvents txtEmpName As System.Windows.Forms.TextBox
    Friend WithEvents lblLogin As System.Windows.Forms.Label
    Friend WithEvents txtLogin As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents grpCustomer As System.Windows.Forms.GroupBox
    Friend WithEvents lblCusName As System.Windows.Forms.Label
    Friend WithEvents txtCusName As System.Windows.Forms.TextBox
    Friend WithEvents lblCusAddress As System.Windows.Forms.Label
    Friend WithEvents txtCusAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCusTelephone As System.Windows.Forms.Label
    Friend WithEvents txtCusTelephone As System.Windows.Forms.TextBox
End Class
End Namespace
