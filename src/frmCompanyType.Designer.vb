Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompanyType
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.tsCompanyType = New System.Windows.Forms.ToolStrip()
        Me.tsbNew = New System.Windows.Forms.ToolStripButton()
        Me.tssNew = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tssDelete = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.lblSr1 = New System.Windows.Forms.Label()
        Me.lblSr2 = New System.Windows.Forms.Label()
        Me.lblSr3 = New System.Windows.Forms.Label()
        Me.txtSr1 = New System.Windows.Forms.TextBox()
        Me.txtSr2 = New System.Windows.Forms.TextBox()
        Me.txtSr3 = New System.Windows.Forms.TextBox()
        Me.ugbDetails = New Infragistics.Win.Misc.UltraGroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblProDet = New System.Windows.Forms.Label()
        Me.lblOrgange = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.lblEmo = New System.Windows.Forms.Label()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.ttserialno = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsCompanyType.SuspendLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsCompanyType
        '
        Me.tsCompanyType.BackColor = System.Drawing.Color.White
        Me.tsCompanyType.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCompanyType.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tssNew, Me.tsbSave, Me.tssSave, Me.tsbDelete, Me.tssDelete, Me.tsbClose})
        Me.tsCompanyType.Location = New System.Drawing.Point(0, 0)
        Me.tsCompanyType.Name = "tsCompanyType"
        Me.tsCompanyType.Size = New System.Drawing.Size(375, 36)
        Me.tsCompanyType.TabIndex = 11
        Me.tsCompanyType.Text = "Parameter"
        '
        'tsbNew
        '
        Me.tsbNew.Image = My.Resources._New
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
        Me.tsbSave.Image = My.Resources.Save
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
        Me.tssSave.Visible = False
        '
        'tsbDelete
        '
        Me.tsbDelete.Image = My.Resources.Delete
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(42, 33)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbDelete.Visible = False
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
        Me.tsbClose.Image = My.Resources.Close
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(37, 33)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'lblSr1
        '
        Me.lblSr1.AutoSize = True
        Me.lblSr1.BackColor = System.Drawing.Color.Transparent
        Me.lblSr1.Location = New System.Drawing.Point(26, 105)
        Me.lblSr1.Name = "lblSr1"
        Me.lblSr1.Size = New System.Drawing.Size(62, 13)
        Me.lblSr1.TabIndex = 12
        Me.lblSr1.Text = "Serial No. 1"
        '
        'lblSr2
        '
        Me.lblSr2.AutoSize = True
        Me.lblSr2.BackColor = System.Drawing.Color.Transparent
        Me.lblSr2.Location = New System.Drawing.Point(26, 136)
        Me.lblSr2.Name = "lblSr2"
        Me.lblSr2.Size = New System.Drawing.Size(62, 13)
        Me.lblSr2.TabIndex = 13
        Me.lblSr2.Text = "Serial No. 2"
        '
        'lblSr3
        '
        Me.lblSr3.AutoSize = True
        Me.lblSr3.BackColor = System.Drawing.Color.Transparent
        Me.lblSr3.Location = New System.Drawing.Point(26, 166)
        Me.lblSr3.Name = "lblSr3"
        Me.lblSr3.Size = New System.Drawing.Size(62, 13)
        Me.lblSr3.TabIndex = 14
        Me.lblSr3.Text = "Serial No. 3"
        '
        'txtSr1
        '
        Me.txtSr1.ForeColor = System.Drawing.Color.Black
        Me.txtSr1.Location = New System.Drawing.Point(106, 102)
        Me.txtSr1.MaxLength = 20
        Me.txtSr1.Name = "txtSr1"
        Me.txtSr1.Size = New System.Drawing.Size(223, 21)
        Me.txtSr1.TabIndex = 15
        Me.ttserialno.SetToolTip(Me.txtSr1, "Rename To serial no 1")
        '
        'txtSr2
        '
        Me.txtSr2.ForeColor = System.Drawing.Color.Black
        Me.txtSr2.Location = New System.Drawing.Point(106, 133)
        Me.txtSr2.MaxLength = 20
        Me.txtSr2.Name = "txtSr2"
        Me.txtSr2.Size = New System.Drawing.Size(223, 21)
        Me.txtSr2.TabIndex = 16
        Me.ttserialno.SetToolTip(Me.txtSr2, "Rename To serial no 2")
        '
        'txtSr3
        '
        Me.txtSr3.ForeColor = System.Drawing.Color.Black
        Me.txtSr3.Location = New System.Drawing.Point(106, 163)
        Me.txtSr3.MaxLength = 20
        Me.txtSr3.Name = "txtSr3"
        Me.txtSr3.Size = New System.Drawing.Size(223, 21)
        Me.txtSr3.TabIndex = 17
        Me.ttserialno.SetToolTip(Me.txtSr3, "Rename To serial no 3")
        '
        'ugbDetails
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(177, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.ugbDetails.Appearance = Appearance1
        Me.ugbDetails.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RectangularRaised
        Me.ugbDetails.Controls.Add(Me.Label4)
        Me.ugbDetails.Controls.Add(Me.lblProDet)
        Me.ugbDetails.Controls.Add(Me.lblOrgange)
        Me.ugbDetails.Controls.Add(Me.Label5)
        Me.ugbDetails.Controls.Add(Me.btnNext)
        Me.ugbDetails.Controls.Add(Me.lblEmo)
        Me.ugbDetails.Controls.Add(Me.btnPrev)
        Me.ugbDetails.Dock = System.Windows.Forms.DockStyle.Top
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ugbDetails.HeaderAppearance = Appearance2
        Me.ugbDetails.HeaderBorderStyle = Infragistics.Win.UIElementBorderStyle.Default
        Me.ugbDetails.HeaderPosition = Infragistics.Win.Misc.GroupBoxHeaderPosition.TopLeftOutsideBorder
        Me.ugbDetails.Location = New System.Drawing.Point(0, 36)
        Me.ugbDetails.Name = "ugbDetails"
        Me.ugbDetails.Size = New System.Drawing.Size(375, 58)
        Me.ugbDetails.TabIndex = 668
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(757, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 18)
        Me.Label4.TabIndex = 671
        Me.Label4.Text = "Jane Doe"
        Me.Label4.Visible = False
        '
        'lblProDet
        '
        Me.lblProDet.AutoSize = True
        Me.lblProDet.BackColor = System.Drawing.Color.Transparent
        Me.lblProDet.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProDet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(145, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblProDet.Location = New System.Drawing.Point(147, 11)
        Me.lblProDet.Name = "lblProDet"
        Me.lblProDet.Size = New System.Drawing.Size(81, 32)
        Me.lblProDet.TabIndex = 670
        Me.lblProDet.Text = "Type"
        '
        'lblOrgange
        '
        Me.lblOrgange.AutoSize = True
        Me.lblOrgange.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrgange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblOrgange.Location = New System.Drawing.Point(281, 11)
        Me.lblOrgange.Name = "lblOrgange"
        Me.lblOrgange.Size = New System.Drawing.Size(0, 32)
        Me.lblOrgange.TabIndex = 669
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Location = New System.Drawing.Point(811, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 18)
        Me.Label5.TabIndex = 663
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(950, 20)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 26)
        Me.btnNext.TabIndex = 657
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Visible = False
        '
        'lblEmo
        '
        Me.lblEmo.AutoSize = True
        Me.lblEmo.BackColor = System.Drawing.Color.Transparent
        Me.lblEmo.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmo.ForeColor = System.Drawing.Color.Black
        Me.lblEmo.Location = New System.Drawing.Point(12, 11)
        Me.lblEmo.Name = "lblEmo"
        Me.lblEmo.Size = New System.Drawing.Size(142, 32)
        Me.lblEmo.TabIndex = 664
        Me.lblEmo.Text = "Company"
        '
        'btnPrev
        '
        Me.btnPrev.BackColor = System.Drawing.Color.Transparent
        Me.btnPrev.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.BorderSize = 0
        Me.btnPrev.FlatAppearance.CheckedBackColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.Location = New System.Drawing.Point(776, 20)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(30, 26)
        Me.btnPrev.TabIndex = 658
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Visible = False
        '
        'frmCompanyType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(375, 193)
        Me.Controls.Add(Me.ugbDetails)
        Me.Controls.Add(Me.txtSr3)
        Me.Controls.Add(Me.txtSr2)
        Me.Controls.Add(Me.txtSr1)
        Me.Controls.Add(Me.lblSr3)
        Me.Controls.Add(Me.lblSr2)
        Me.Controls.Add(Me.lblSr1)
        Me.Controls.Add(Me.tsCompanyType)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompanyType"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Type"
        Me.tsCompanyType.ResumeLayout(False)
        Me.tsCompanyType.PerformLayout()
        CType(Me.ugbDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbDetails.ResumeLayout(False)
        Me.ugbDetails.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsCompanyType As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssNew As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssDelete As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSr1 As System.Windows.Forms.Label
    Friend WithEvents txtSr3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSr1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSr3 As System.Windows.Forms.Label
    Friend WithEvents lblSr2 As System.Windows.Forms.Label
    Friend WithEvents ugbDetails As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblProDet As System.Windows.Forms.Label
    Friend WithEvents lblOrgange As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblEmo As System.Windows.Forms.Label
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents ttserialno As System.Windows.Forms.ToolTip
End Class
End Namespace
