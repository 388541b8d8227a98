Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddFinYear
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
        Me.lblStartingyear = New System.Windows.Forms.Label()
        Me.lblNewFinancialYear = New System.Windows.Forms.Label()
        Me.cboYear = New System.Windows.Forms.ComboBox()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.epAddFinancialYear = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ttaddfinyear = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.epAddFinancialYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStartingyear
        '
        Me.lblStartingyear.AutoSize = True
        Me.lblStartingyear.BackColor = System.Drawing.Color.Transparent
        Me.lblStartingyear.Location = New System.Drawing.Point(3, 22)
        Me.lblStartingyear.Name = "lblStartingyear"
        Me.lblStartingyear.Size = New System.Drawing.Size(111, 13)
        Me.lblStartingyear.TabIndex = 0
        Me.lblStartingyear.Text = "Select Starting Year *"
        '
        'lblNewFinancialYear
        '
        Me.lblNewFinancialYear.AutoSize = True
        Me.lblNewFinancialYear.BackColor = System.Drawing.Color.Transparent
        Me.lblNewFinancialYear.Location = New System.Drawing.Point(3, 53)
        Me.lblNewFinancialYear.Name = "lblNewFinancialYear"
        Me.lblNewFinancialYear.Size = New System.Drawing.Size(97, 13)
        Me.lblNewFinancialYear.TabIndex = 1
        Me.lblNewFinancialYear.Text = "New Financial Year"
        '
        'cboYear
        '
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.ForeColor = System.Drawing.Color.Black
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.Items.AddRange(New Object() {"2013", "2014", "2015"})
        Me.cboYear.Location = New System.Drawing.Point(120, 19)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(104, 21)
        Me.cboYear.TabIndex = 2
        Me.ttaddfinyear.SetToolTip(Me.cboYear, "Select start year")
        '
        'txtYear
        '
        Me.txtYear.BackColor = System.Drawing.Color.Gainsboro
        Me.txtYear.Location = New System.Drawing.Point(120, 53)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.ReadOnly = True
        Me.txtYear.Size = New System.Drawing.Size(135, 21)
        Me.txtYear.TabIndex = 3
        Me.ttaddfinyear.SetToolTip(Me.txtYear, "Financial year")
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnAdd.Location = New System.Drawing.Point(180, 95)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'epAddFinancialYear
        '
        Me.epAddFinancialYear.ContainerControl = Me
        '
        'frmAddFinYear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(274, 135)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.lblNewFinancialYear)
        Me.Controls.Add(Me.lblStartingyear)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddFinYear"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Financial Year"
        CType(Me.epAddFinancialYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStartingyear As System.Windows.Forms.Label
    Friend WithEvents lblNewFinancialYear As System.Windows.Forms.Label
    Friend WithEvents cboYear As System.Windows.Forms.ComboBox
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents epAddFinancialYear As System.Windows.Forms.ErrorProvider
    Friend WithEvents ttaddfinyear As System.Windows.Forms.ToolTip
End Class
End Namespace
