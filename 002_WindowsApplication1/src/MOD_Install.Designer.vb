<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MOD_Install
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MOD_Install))
        Me.OK1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox_UK = New System.Windows.Forms.PictureBox()
        Me.UKCert = New System.Windows.Forms.RadioButton()
        Me.PictureBox_US = New System.Windows.Forms.PictureBox()
        Me.USCert = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_DE = New System.Windows.Forms.PictureBox()
        Me.DECert = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox_UK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_US, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_DE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK1
        '
        Me.OK1.Location = New System.Drawing.Point(148, 571)
        Me.OK1.Name = "OK1"
        Me.OK1.Size = New System.Drawing.Size(75, 23)
        Me.OK1.TabIndex = 6
        Me.OK1.Text = "OK"
        Me.OK1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox_UK)
        Me.GroupBox1.Controls.Add(Me.UKCert)
        Me.GroupBox1.Controls.Add(Me.PictureBox_US)
        Me.GroupBox1.Controls.Add(Me.USCert)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(366, 455)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Movie Certifications"
        '
        'PictureBox_UK
        '
        Me.PictureBox_UK.Image = Global.WindowsApplication1.My.Resources.Resources.UK
        Me.PictureBox_UK.InitialImage = Global.WindowsApplication1.My.Resources.Resources.UK
        Me.PictureBox_UK.Location = New System.Drawing.Point(4, 191)
        Me.PictureBox_UK.Name = "PictureBox_UK"
        Me.PictureBox_UK.Size = New System.Drawing.Size(357, 111)
        Me.PictureBox_UK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_UK.TabIndex = 24
        Me.PictureBox_UK.TabStop = False
        '
        'UKCert
        '
        Me.UKCert.AutoSize = True
        Me.UKCert.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UKCert.Location = New System.Drawing.Point(17, 166)
        Me.UKCert.Name = "UKCert"
        Me.UKCert.Size = New System.Drawing.Size(129, 22)
        Me.UKCert.TabIndex = 6
        Me.UKCert.Text = "UK Certification"
        Me.UKCert.UseVisualStyleBackColor = True
        '
        'PictureBox_US
        '
        Me.PictureBox_US.Image = Global.WindowsApplication1.My.Resources.Resources.US
        Me.PictureBox_US.InitialImage = Global.WindowsApplication1.My.Resources.Resources.US
        Me.PictureBox_US.Location = New System.Drawing.Point(4, 48)
        Me.PictureBox_US.Name = "PictureBox_US"
        Me.PictureBox_US.Size = New System.Drawing.Size(357, 111)
        Me.PictureBox_US.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_US.TabIndex = 23
        Me.PictureBox_US.TabStop = False
        '
        'USCert
        '
        Me.USCert.AutoSize = True
        Me.USCert.Checked = True
        Me.USCert.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USCert.Location = New System.Drawing.Point(17, 23)
        Me.USCert.Name = "USCert"
        Me.USCert.Size = New System.Drawing.Size(129, 22)
        Me.USCert.TabIndex = 5
        Me.USCert.TabStop = True
        Me.USCert.Text = "US Certification"
        Me.USCert.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(2, 590)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Copyright © 2012, sellezo"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(13, 537)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(356, 15)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 21
        Me.ProgressBar1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.WindowsApplication1.My.Resources.Resources.MP_Banner_small
        Me.PictureBox1.InitialImage = Global.WindowsApplication1.My.Resources.Resources.MP_Banner_small
        Me.PictureBox1.Location = New System.Drawing.Point(13, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(356, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'PictureBox_DE
        '
        Me.PictureBox_DE.Image = Global.WindowsApplication1.My.Resources.Resources.DE
        Me.PictureBox_DE.InitialImage = Global.WindowsApplication1.My.Resources.Resources.DE
        Me.PictureBox_DE.Location = New System.Drawing.Point(13, 400)
        Me.PictureBox_DE.Name = "PictureBox_DE"
        Me.PictureBox_DE.Size = New System.Drawing.Size(357, 111)
        Me.PictureBox_DE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox_DE.TabIndex = 26
        Me.PictureBox_DE.TabStop = False
        '
        'DECert
        '
        Me.DECert.AutoSize = True
        Me.DECert.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DECert.Location = New System.Drawing.Point(26, 375)
        Me.DECert.Name = "DECert"
        Me.DECert.Size = New System.Drawing.Size(129, 22)
        Me.DECert.TabIndex = 25
        Me.DECert.Text = "DE Certification"
        Me.DECert.UseVisualStyleBackColor = True
        '
        'MOD_Install
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 605)
        Me.Controls.Add(Me.PictureBox_DE)
        Me.Controls.Add(Me.DECert)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.OK1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MOD_Install"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StreamedMP-MOD"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox_UK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_US, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_DE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents UKCert As System.Windows.Forms.RadioButton
    Friend WithEvents USCert As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox_US As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_UK As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_DE As System.Windows.Forms.PictureBox
    Friend WithEvents DECert As System.Windows.Forms.RadioButton
End Class
