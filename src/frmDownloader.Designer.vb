<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownloader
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownloader))
        Me.cmdGO = New System.Windows.Forms.Button
        Me.txtStart = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.prgStatus = New System.Windows.Forms.ProgressBar
        Me.tmProgress = New System.Windows.Forms.Timer(Me.components)
        Me.lblStatus = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.chkChecker = New System.Windows.Forms.CheckBox
        Me.txtChecker = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdDIR = New System.Windows.Forms.Button
        Me.lblDIR = New System.Windows.Forms.Label
        Me.tmChecker = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdGO
        '
        Me.cmdGO.Location = New System.Drawing.Point(366, 28)
        Me.cmdGO.Name = "cmdGO"
        Me.cmdGO.Size = New System.Drawing.Size(43, 23)
        Me.cmdGO.TabIndex = 0
        Me.cmdGO.Text = "&Go!"
        Me.cmdGO.UseVisualStyleBackColor = True
        '
        'txtStart
        '
        Me.txtStart.Location = New System.Drawing.Point(12, 30)
        Me.txtStart.Name = "txtStart"
        Me.txtStart.Size = New System.Drawing.Size(348, 20)
        Me.txtStart.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Full URL of Thread"
        '
        'prgStatus
        '
        Me.prgStatus.Location = New System.Drawing.Point(12, 170)
        Me.prgStatus.Name = "prgStatus"
        Me.prgStatus.Size = New System.Drawing.Size(397, 23)
        Me.prgStatus.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgStatus.TabIndex = 3
        '
        'tmProgress
        '
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Malgun Gothic", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(60, 210)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 28)
        Me.lblStatus.TabIndex = 10
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'chkChecker
        '
        Me.chkChecker.AutoSize = True
        Me.chkChecker.Location = New System.Drawing.Point(15, 56)
        Me.chkChecker.Name = "chkChecker"
        Me.chkChecker.Size = New System.Drawing.Size(164, 17)
        Me.chkChecker.TabIndex = 5
        Me.chkChecker.Text = "Check for new Images every "
        Me.chkChecker.UseVisualStyleBackColor = True
        '
        'txtChecker
        '
        Me.txtChecker.Location = New System.Drawing.Point(173, 56)
        Me.txtChecker.Name = "txtChecker"
        Me.txtChecker.Size = New System.Drawing.Size(26, 20)
        Me.txtChecker.TabIndex = 6
        Me.txtChecker.Text = "60"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(205, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "seconds."
        '
        'cmdDIR
        '
        Me.cmdDIR.Location = New System.Drawing.Point(15, 94)
        Me.cmdDIR.Name = "cmdDIR"
        Me.cmdDIR.Size = New System.Drawing.Size(164, 23)
        Me.cmdDIR.TabIndex = 8
        Me.cmdDIR.Text = "Change Download Directory"
        Me.cmdDIR.UseVisualStyleBackColor = True
        '
        'lblDIR
        '
        Me.lblDIR.AutoSize = True
        Me.lblDIR.Location = New System.Drawing.Point(15, 124)
        Me.lblDIR.Name = "lblDIR"
        Me.lblDIR.Size = New System.Drawing.Size(39, 13)
        Me.lblDIR.TabIndex = 9
        Me.lblDIR.Text = "Label3"
        '
        'tmChecker
        '
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.left_side_swiper2_759653
        Me.PictureBox2.Location = New System.Drawing.Point(-3, 199)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(57, 68)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.wolfHowlingWolfC100573501
        Me.PictureBox1.Location = New System.Drawing.Point(292, 56)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(113, 108)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'frmDownloader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(417, 257)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblDIR)
        Me.Controls.Add(Me.cmdDIR)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtChecker)
        Me.Controls.Add(Me.chkChecker)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.prgStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtStart)
        Me.Controls.Add(Me.cmdGO)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(433, 293)
        Me.Name = "frmDownloader"
        Me.Text = "4chan Image Thief"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdGO As System.Windows.Forms.Button
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents prgStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents tmProgress As System.Windows.Forms.Timer
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkChecker As System.Windows.Forms.CheckBox
    Friend WithEvents txtChecker As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDIR As System.Windows.Forms.Button
    Friend WithEvents lblDIR As System.Windows.Forms.Label
    Friend WithEvents tmChecker As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

End Class
