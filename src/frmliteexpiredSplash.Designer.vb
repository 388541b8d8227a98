Namespace Organizer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmliteexpiredSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmliteexpiredSplash))
        Me.lblwarning = New System.Windows.Forms.Label()
        Me.lblTrial = New System.Windows.Forms.Label()
        Me.btnexit = New System.Windows.Forms.Button()
        Me.btncontinue = New System.Windows.Forms.Button()
        Me.ttexpiresplash = New System.Windows.Forms.ToolTip(Me.components)
        Me.picOrganizer = New System.Windows.Forms.PictureBox()
        Me.picspinso = New System.Windows.Forms.PictureBox()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.piccontinue = New System.Windows.Forms.PictureBox()
        Me.Picmore = New System.Windows.Forms.PictureBox()
        CType(Me.picOrganizer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.piccontinue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picmore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblwarning
        '
        Me.lblwarning.BackColor = System.Drawing.Color.Transparent
        Me.lblwarning.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblwarning.ForeColor = System.Drawing.Color.Black
        Me.lblwarning.Location = New System.Drawing.Point(151, 91)
        Me.lblwarning.Name = "lblwarning"
        Me.lblwarning.Size = New System.Drawing.Size(363, 130)
        Me.lblwarning.TabIndex = 35
        Me.lblwarning.Text = resources.GetString("lblwarning.Text")
        '
        'lblTrial
        '
        Me.lblTrial.BackColor = System.Drawing.Color.Transparent
        Me.lblTrial.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrial.ForeColor = System.Drawing.Color.Red
        Me.lblTrial.Location = New System.Drawing.Point(147, 62)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(347, 21)
        Me.lblTrial.TabIndex = 34
        Me.lblTrial.Text = " Your Organizer 2012 Lite version has expired."
        '
        'btnexit
        '
        Me.btnexit.Location = New System.Drawing.Point(25, 266)
        Me.btnexit.Name = "btnexit"
        Me.btnexit.Size = New System.Drawing.Size(75, 23)
        Me.btnexit.TabIndex = 37
        Me.btnexit.Text = "More"
        Me.ttexpiresplash.SetToolTip(Me.btnexit, "To know about licensed edition")
        Me.btnexit.UseVisualStyleBackColor = True
        Me.btnexit.Visible = False
        '
        'btncontinue
        '
        Me.btncontinue.Location = New System.Drawing.Point(543, 266)
        Me.btncontinue.Name = "btncontinue"
        Me.btncontinue.Size = New System.Drawing.Size(75, 23)
        Me.btncontinue.TabIndex = 38
        Me.btncontinue.Text = "Continue"
        Me.btncontinue.UseVisualStyleBackColor = True
        '
        'picOrganizer
        '
        Me.picOrganizer.BackColor = System.Drawing.Color.Transparent
        Me.picOrganizer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOrganizer.Location = New System.Drawing.Point(15, 11)
        Me.picOrganizer.Name = "picOrganizer"
        Me.picOrganizer.Size = New System.Drawing.Size(210, 32)
        Me.picOrganizer.TabIndex = 44
        Me.picOrganizer.TabStop = False
        '
        'picspinso
        '
        Me.picspinso.BackColor = System.Drawing.Color.Transparent
        Me.picspinso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picspinso.Location = New System.Drawing.Point(401, 13)
        Me.picspinso.Name = "picspinso"
        Me.picspinso.Size = New System.Drawing.Size(80, 24)
        Me.picspinso.TabIndex = 43
        Me.picspinso.TabStop = False
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.Color.Transparent
        Me.picExit.Location = New System.Drawing.Point(485, 13)
        Me.picExit.Name = "picExit"
        Me.picExit.Size = New System.Drawing.Size(21, 23)
        Me.picExit.TabIndex = 42
        Me.picExit.TabStop = False
        '
        'piccontinue
        '
        Me.piccontinue.BackColor = System.Drawing.Color.Transparent
        Me.piccontinue.Location = New System.Drawing.Point(412, 232)
        Me.piccontinue.Name = "piccontinue"
        Me.piccontinue.Size = New System.Drawing.Size(78, 29)
        Me.piccontinue.TabIndex = 41
        Me.piccontinue.TabStop = False
        '
        'Picmore
        '
        Me.Picmore.BackColor = System.Drawing.Color.Transparent
        Me.Picmore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Picmore.Location = New System.Drawing.Point(332, 232)
        Me.Picmore.Name = "Picmore"
        Me.Picmore.Size = New System.Drawing.Size(78, 29)
        Me.Picmore.TabIndex = 45
        Me.Picmore.TabStop = False
        '
        'frmliteexpiredSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.My.Resources.Resources.expired
        Me.ClientSize = New System.Drawing.Size(514, 288)
        Me.ControlBox = False
        Me.Controls.Add(Me.Picmore)
        Me.Controls.Add(Me.picOrganizer)
        Me.Controls.Add(Me.picspinso)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.piccontinue)
        Me.Controls.Add(Me.btncontinue)
        Me.Controls.Add(Me.btnexit)
        Me.Controls.Add(Me.lblwarning)
        Me.Controls.Add(Me.lblTrial)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmliteexpiredSplash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Organizer Lite Expired"
        CType(Me.picOrganizer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picspinso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.piccontinue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picmore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblwarning As System.Windows.Forms.Label
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents btnexit As System.Windows.Forms.Button
    Friend WithEvents btncontinue As System.Windows.Forms.Button
    Friend WithEvents ttexpiresplash As System.Windows.Forms.ToolTip
    Friend WithEvents picOrganizer As System.Windows.Forms.PictureBox
    Friend WithEvents picspinso As System.Windows.Forms.PictureBox
    Friend WithEvents picExit As System.Windows.Forms.PictureBox
    Friend WithEvents piccontinue As System.Windows.Forms.PictureBox
    Friend WithEvents Picmore As System.Windows.Forms.PictureBox
End Class
End Namespace
