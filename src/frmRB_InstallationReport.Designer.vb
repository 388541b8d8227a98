Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRB_InstallationReport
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
        Me.lblToDate = New System.Windows.Forms.Label
        Me.lblFromDate = New System.Windows.Forms.Label
        Me.lblInstalledDate = New System.Windows.Forms.Label
        Me.dtpToDate = New System.Windows.Forms.DateTimePicker
        Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.crViewer = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.tsRBInstallation = New System.Windows.Forms.ToolStrip
        Me.tsbPrint = New System.Windows.Forms.ToolStripButton
        Me.tssSave = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.btnshow = New System.Windows.Forms.Button
        Me.tsRBInstallation.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblToDate
        '
        Me.lblToDate.AutoSize = True
        Me.lblToDate.BackColor = System.Drawing.Color.Transparent
        Me.lblToDate.Location = New System.Drawing.Point(288, 47)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(45, 13)
        Me.lblToDate.TabIndex = 13
        Me.lblToDate.Text = "To Date"
        '
        'lblFromDate
        '
        Me.lblFromDate.AutoSize = True
        Me.lblFromDate.BackColor = System.Drawing.Color.Transparent
        Me.lblFromDate.Location = New System.Drawing.Point(121, 47)
        Me.lblFromDate.Name = "lblFromDate"
        Me.lblFromDate.Size = New System.Drawing.Size(57, 13)
        Me.lblFromDate.TabIndex = 12
        Me.lblFromDate.Text = "From Date"
        '
        'lblInstalledDate
        '
        Me.lblInstalledDate.AutoSize = True
        Me.lblInstalledDate.BackColor = System.Drawing.Color.Transparent
        Me.lblInstalledDate.Location = New System.Drawing.Point(11, 47)
        Me.lblInstalledDate.Name = "lblInstalledDate"
        Me.lblInstalledDate.Size = New System.Drawing.Size(91, 13)
        Me.lblInstalledDate.TabIndex = 11
        Me.lblInstalledDate.Text = "Installed Date : - "
        '
        'dtpToDate
        '
        Me.dtpToDate.Checked = False
        Me.dtpToDate.CustomFormat = ""
        Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpToDate.Location = New System.Drawing.Point(339, 43)
        Me.dtpToDate.Name = "dtpToDate"
        Me.dtpToDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpToDate.TabIndex = 2
        '
        'dtpFromDate
        '
        Me.dtpFromDate.Checked = False
        Me.dtpFromDate.CustomFormat = ""
        Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromDate.Location = New System.Drawing.Point(184, 43)
        Me.dtpFromDate.Name = "dtpFromDate"
        Me.dtpFromDate.Size = New System.Drawing.Size(101, 21)
        Me.dtpFromDate.TabIndex = 1
        '
        'crViewer
        '
        Me.crViewer.ActiveViewIndex = -1
        Me.crViewer.AutoScroll = True
        Me.crViewer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crViewer.DisplayGroupTree = False
        Me.crViewer.Location = New System.Drawing.Point(0, 73)
        Me.crViewer.Name = "crViewer"
        Me.crViewer.SelectionFormula = ""
        Me.crViewer.Size = New System.Drawing.Size(1028, 673)
        Me.crViewer.TabIndex = 8
        Me.crViewer.ViewTimeSelectionFormula = ""
        '
        'tsRBInstallation
        '
        Me.tsRBInstallation.BackColor = System.Drawing.Color.White
        Me.tsRBInstallation.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsRBInstallation.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPrint, Me.tssSave, Me.tsbClose})
        Me.tsRBInstallation.Location = New System.Drawing.Point(0, 0)
        Me.tsRBInstallation.Name = "tsRBInstallation"
        Me.tsRBInstallation.Size = New System.Drawing.Size(1028, 36)
        Me.tsRBInstallation.TabIndex = 14
        Me.tsRBInstallation.Text = "Parameter"
        '
        'tsbPrint
        '
        Me.tsbPrint.Image = My.Resources.Resources.printer
        Me.tsbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrint.Name = "tsbPrint"
        Me.tsbPrint.Size = New System.Drawing.Size(33, 33)
        Me.tsbPrint.Text = "Print"
        Me.tsbPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbPrint.Visible = False
        '
        'tssSave
        '
        Me.tssSave.Name = "tssSave"
        Me.tssSave.Size = New System.Drawing.Size(6, 36)
        Me.tssSave.Visible = False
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
        'btnshow
        '
        Me.btnshow.Location = New System.Drawing.Point(450, 41)
        Me.btnshow.Name = "btnshow"
        Me.btnshow.Size = New System.Drawing.Size(75, 23)
        Me.btnshow.TabIndex = 3
        Me.btnshow.Text = "Show"
        Me.btnshow.UseVisualStyleBackColor = True
        '
        'frmRB_InstallationReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1028, 746)
        Me.Controls.Add(Me.btnshow)
        Me.Controls.Add(Me.tsRBInstallation)
        Me.Controls.Add(Me.lblToDate)
        Me.Controls.Add(Me.lblFromDate)
        Me.Controls.Add(Me.lblInstalledDate)
        Me.Controls.Add(Me.dtpToDate)
        Me.Controls.Add(Me.dtpFromDate)
        Me.Controls.Add(Me.crViewer)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmRB_InstallationReport"
        Me.ShowInTaskbar = False
        Me.Text = "Retail Billing - Installation Report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.tsRBInstallation.ResumeLayout(False)
        Me.tsRBInstallation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblFromDate As System.Windows.Forms.Label
    Friend WithEvents lblInstalledDate As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents crViewer As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents tsRBInstallation As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tssSave As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnshow As System.Windows.Forms.Button
End Class
End Namespace
