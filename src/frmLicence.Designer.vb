Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicence
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtProductKey = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLicenceKey = New System.Windows.Forms.TextBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnUpdateAmcKey = New System.Windows.Forms.Button()
        Me.txtAMCKey = New System.Windows.Forms.TextBox()
        Me.lblAmcKey = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.lblGalbetia = New System.Windows.Forms.LinkLabel()
        Me.picButton = New System.Windows.Forms.PictureBox()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cmCopy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsclipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.tstextfile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsOutlook = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.picButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmCopy.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(74, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Product Key"
        '
        'txtProductKey
        '
        Me.txtProductKey.BackColor = System.Drawing.Color.White
        Me.txtProductKey.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtProductKey.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProductKey.Location = New System.Drawing.Point(77, 120)
        Me.txtProductKey.Name = "txtProductKey"
        Me.txtProductKey.ReadOnly = True
        Me.txtProductKey.Size = New System.Drawing.Size(411, 14)
        Me.txtProductKey.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(74, 151)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "License Key"
        '
        'txtLicenceKey
        '
        Me.txtLicenceKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLicenceKey.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenceKey.ForeColor = System.Drawing.Color.Black
        Me.txtLicenceKey.Location = New System.Drawing.Point(77, 167)
        Me.txtLicenceKey.Name = "txtLicenceKey"
        Me.txtLicenceKey.Size = New System.Drawing.Size(411, 21)
        Me.txtLicenceKey.TabIndex = 3
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(332, 192)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(156, 23)
        Me.btnUpdate.TabIndex = 4
        Me.btnUpdate.Text = "Register License Key"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(241, 32)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(75, 23)
        Me.btnCopy.TabIndex = 6
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = True
        Me.btnCopy.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(332, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "temp"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'btnUpdateAmcKey
        '
        Me.btnUpdateAmcKey.Location = New System.Drawing.Point(332, 248)
        Me.btnUpdateAmcKey.Name = "btnUpdateAmcKey"
        Me.btnUpdateAmcKey.Size = New System.Drawing.Size(156, 23)
        Me.btnUpdateAmcKey.TabIndex = 10
        Me.btnUpdateAmcKey.Text = "Register AMC Key"
        Me.btnUpdateAmcKey.UseVisualStyleBackColor = True
        '
        'txtAMCKey
        '
        Me.txtAMCKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAMCKey.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAMCKey.ForeColor = System.Drawing.Color.Black
        Me.txtAMCKey.Location = New System.Drawing.Point(77, 221)
        Me.txtAMCKey.Name = "txtAMCKey"
        Me.txtAMCKey.Size = New System.Drawing.Size(411, 21)
        Me.txtAMCKey.TabIndex = 9
        '
        'lblAmcKey
        '
        Me.lblAmcKey.AutoSize = True
        Me.lblAmcKey.BackColor = System.Drawing.Color.Transparent
        Me.lblAmcKey.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmcKey.ForeColor = System.Drawing.Color.Black
        Me.lblAmcKey.Location = New System.Drawing.Point(74, 205)
        Me.lblAmcKey.Name = "lblAmcKey"
        Me.lblAmcKey.Size = New System.Drawing.Size(62, 13)
        Me.lblAmcKey.TabIndex = 8
        Me.lblAmcKey.Text = "AMC Key"
        '
        'lblText
        '
        Me.lblText.BackColor = System.Drawing.Color.Transparent
        Me.lblText.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.Gray
        Me.lblText.Location = New System.Drawing.Point(74, 267)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(252, 33)
        Me.lblText.TabIndex = 28
        Me.lblText.Text = "a software product company"
        '
        'lblGalbetia
        '
        Me.lblGalbetia.AutoSize = True
        Me.lblGalbetia.BackColor = System.Drawing.Color.Transparent
        Me.lblGalbetia.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGalbetia.ForeColor = System.Drawing.Color.Red
        Me.lblGalbetia.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblGalbetia.LinkColor = System.Drawing.Color.Maroon
        Me.lblGalbetia.Location = New System.Drawing.Point(78, 248)
        Me.lblGalbetia.Name = "lblGalbetia"
        Me.lblGalbetia.Size = New System.Drawing.Size(118, 15)
        Me.lblGalbetia.TabIndex = 27
        Me.lblGalbetia.TabStop = True
        Me.lblGalbetia.Text = "www.vendor.example"
        '
        'picButton
        '
        Me.picButton.BackColor = System.Drawing.Color.Transparent
        Me.picButton.Location = New System.Drawing.Point(409, 92)
        Me.picButton.Name = "picButton"
        Me.picButton.Size = New System.Drawing.Size(79, 22)
        Me.picButton.TabIndex = 30
        Me.picButton.TabStop = False
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Location = New System.Drawing.Point(465, 12)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(23, 22)
        Me.picExit.TabIndex = 29
        Me.picExit.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button2.ForeColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(213, 138)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 31
        Me.Button2.Text = "temp"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'cmCopy
        '
        Me.cmCopy.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmCopy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsclipboard, Me.tstextfile, Me.tsOutlook})
        Me.cmCopy.Name = "cmCopy"
        Me.cmCopy.ShowImageMargin = False
        Me.cmCopy.Size = New System.Drawing.Size(106, 70)
        '
        'tsclipboard
        '
        Me.tsclipboard.Name = "tsclipboard"
        Me.tsclipboard.Size = New System.Drawing.Size(105, 22)
        Me.tsclipboard.Text = "Clipboard"
        '
        'tstextfile
        '
        Me.tstextfile.Name = "tstextfile"
        Me.tstextfile.Size = New System.Drawing.Size(105, 22)
        Me.tstextfile.Text = "Text File"
        '
        'tsOutlook
        '
        Me.tsOutlook.Name = "tsOutlook"
        Me.tsOutlook.Size = New System.Drawing.Size(105, 22)
        Me.tsOutlook.Text = "Mail"
        '
        'frmLicence
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.My.Resources.Resources.licence
        Me.ClientSize = New System.Drawing.Size(500, 298)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.picButton)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.lblGalbetia)
        Me.Controls.Add(Me.btnUpdateAmcKey)
        Me.Controls.Add(Me.txtAMCKey)
        Me.Controls.Add(Me.lblAmcKey)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.txtLicenceKey)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtProductKey)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmLicence"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmCopy.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtProductKey As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLicenceKey As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnUpdateAmcKey As System.Windows.Forms.Button
    Friend WithEvents txtAMCKey As System.Windows.Forms.TextBox
    Friend WithEvents lblAmcKey As System.Windows.Forms.Label
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents lblGalbetia As System.Windows.Forms.LinkLabel
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents picButton As System.Windows.Forms.PictureBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmCopy As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsclipboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tstextfile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsOutlook As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
