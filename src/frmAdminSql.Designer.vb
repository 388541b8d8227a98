Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminSql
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
        Me.TstripSettings = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tssssave = New System.Windows.Forms.ToolStripSeparator
        Me.btnImport = New System.Windows.Forms.ToolStripButton
        Me.tsssimport = New System.Windows.Forms.ToolStripSeparator
        Me.btnExport = New System.Windows.Forms.ToolStripButton
        Me.tsssexport = New System.Windows.Forms.ToolStripSeparator
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.tsmistoffline = New System.Windows.Forms.ToolStripSplitButton
        Me.tssstoff = New System.Windows.Forms.ToolStripMenuItem
        Me.txtuserid = New System.Windows.Forms.TextBox
        Me.btnVerify = New System.Windows.Forms.Button
        Me.txtServer = New System.Windows.Forms.TextBox
        Me.txtdbname = New System.Windows.Forms.TextBox
        Me.txtpwd = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.epadminsql = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtcompanyname = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ttsqlINI = New System.Windows.Forms.ToolTip(Me.components)
        Me.TstripSettings.SuspendLayout()
        CType(Me.epadminsql, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TstripSettings
        '
        Me.TstripSettings.BackColor = System.Drawing.Color.White
        Me.TstripSettings.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TstripSettings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.tssssave, Me.btnImport, Me.tsssimport, Me.btnExport, Me.tsssexport, Me.btnClose, Me.tsmistoffline})
        Me.TstripSettings.Location = New System.Drawing.Point(0, 0)
        Me.TstripSettings.Name = "TstripSettings"
        Me.TstripSettings.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TstripSettings.Size = New System.Drawing.Size(428, 36)
        Me.TstripSettings.TabIndex = 12
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.Save
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(35, 33)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssssave
        '
        Me.tssssave.Name = "tssssave"
        Me.tssssave.Size = New System.Drawing.Size(6, 36)
        '
        'btnImport
        '
        Me.btnImport.Image = My.Resources.Resources.Fileimport
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImport.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(43, 33)
        Me.btnImport.Text = "Import"
        Me.btnImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsssimport
        '
        Me.tsssimport.Name = "tsssimport"
        Me.tsssimport.Size = New System.Drawing.Size(6, 36)
        '
        'btnExport
        '
        Me.btnExport.Image = My.Resources.Resources.Fileexport
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExport.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(43, 33)
        Me.btnExport.Text = "Export"
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsssexport
        '
        Me.tsssexport.Name = "tsssexport"
        Me.tsssexport.Size = New System.Drawing.Size(6, 36)
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Image = My.Resources.Resources.Close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(37, 33)
        Me.btnClose.Text = "Close"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsmistoffline
        '
        Me.tsmistoffline.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssstoff})
        Me.tsmistoffline.Image = My.Resources.Resources.gear
        Me.tsmistoffline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmistoffline.Name = "tsmistoffline"
        Me.tsmistoffline.Size = New System.Drawing.Size(55, 33)
        Me.tsmistoffline.Text = "Option"
        Me.tsmistoffline.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tssstoff
        '
        Me.tssstoff.Name = "tssstoff"
        Me.tssstoff.Size = New System.Drawing.Size(198, 22)
        Me.tssstoff.Text = "Switch to offline setting"
        '
        'txtuserid
        '
        Me.txtuserid.ForeColor = System.Drawing.Color.Black
        Me.txtuserid.Location = New System.Drawing.Point(113, 147)
        Me.txtuserid.Name = "txtuserid"
        Me.txtuserid.Size = New System.Drawing.Size(281, 21)
        Me.txtuserid.TabIndex = 4
        Me.ttsqlINI.SetToolTip(Me.txtuserid, "Enter user ID")
        '
        'btnVerify
        '
        Me.btnVerify.Location = New System.Drawing.Point(113, 225)
        Me.btnVerify.Name = "btnVerify"
        Me.btnVerify.Size = New System.Drawing.Size(75, 23)
        Me.btnVerify.TabIndex = 6
        Me.btnVerify.Text = "Verify"
        Me.ttsqlINI.SetToolTip(Me.btnVerify, "Click to verify INI Settings")
        Me.btnVerify.UseVisualStyleBackColor = True
        '
        'txtServer
        '
        Me.txtServer.ForeColor = System.Drawing.Color.Black
        Me.txtServer.Location = New System.Drawing.Point(113, 69)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(281, 21)
        Me.txtServer.TabIndex = 1
        Me.ttsqlINI.SetToolTip(Me.txtServer, "Enter Server Name")
        '
        'txtdbname
        '
        Me.txtdbname.ForeColor = System.Drawing.Color.Black
        Me.txtdbname.Location = New System.Drawing.Point(113, 107)
        Me.txtdbname.Name = "txtdbname"
        Me.txtdbname.Size = New System.Drawing.Size(281, 21)
        Me.txtdbname.TabIndex = 2
        Me.ttsqlINI.SetToolTip(Me.txtdbname, "Enter database name")
        '
        'txtpwd
        '
        Me.txtpwd.ForeColor = System.Drawing.Color.Black
        Me.txtpwd.Location = New System.Drawing.Point(113, 185)
        Me.txtpwd.Name = "txtpwd"
        Me.txtpwd.Size = New System.Drawing.Size(281, 21)
        Me.txtpwd.TabIndex = 5
        Me.ttsqlINI.SetToolTip(Me.txtpwd, "Enter Password")
        Me.txtpwd.UseSystemPasswordChar = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Server Name *"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(12, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Database Name *"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 188)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Password *"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "User ID *"
        '
        'epadminsql
        '
        Me.epadminsql.ContainerControl = Me
        '
        'txtcompanyname
        '
        Me.txtcompanyname.ForeColor = System.Drawing.Color.Black
        Me.txtcompanyname.Location = New System.Drawing.Point(113, 254)
        Me.txtcompanyname.Name = "txtcompanyname"
        Me.txtcompanyname.Size = New System.Drawing.Size(281, 21)
        Me.txtcompanyname.TabIndex = 3
        Me.ttsqlINI.SetToolTip(Me.txtcompanyname, "Enter company name")
        Me.txtcompanyname.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(12, 257)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Company Name *"
        Me.Label5.Visible = False
        '
        'frmAdminSql
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(428, 281)
        Me.Controls.Add(Me.txtcompanyname)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtuserid)
        Me.Controls.Add(Me.btnVerify)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.txtdbname)
        Me.Controls.Add(Me.txtpwd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TstripSettings)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdminSql"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "INI Settings"
        Me.TopMost = True
        Me.TstripSettings.ResumeLayout(False)
        Me.TstripSettings.PerformLayout()
        CType(Me.epadminsql, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TstripSettings As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssssave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnImport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsssimport As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsssexport As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtuserid As System.Windows.Forms.TextBox
    Friend WithEvents btnVerify As System.Windows.Forms.Button
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents txtdbname As System.Windows.Forms.TextBox
    Friend WithEvents txtpwd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents epadminsql As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtcompanyname As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tsmistoffline As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tssstoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttsqlINI As System.Windows.Forms.ToolTip
End Class
End Namespace
