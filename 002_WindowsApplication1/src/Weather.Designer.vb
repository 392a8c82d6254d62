<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Weather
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Weather))
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OK2 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.AmendLinked = New System.Windows.Forms.RadioButton()
        Me.AllLinked = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.AmendFull = New System.Windows.Forms.RadioButton()
        Me.AllFull = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.cb_WeatherSummaryMOD = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(6, 542)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(268, 15)
        Me.ProgressBar2.Step = 1
        Me.ProgressBar2.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar2.TabIndex = 28
        Me.ProgressBar2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 259)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(261, 78)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(252, 78)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'OK2
        '
        Me.OK2.Location = New System.Drawing.Point(104, 575)
        Me.OK2.Name = "OK2"
        Me.OK2.Size = New System.Drawing.Size(75, 23)
        Me.OK2.TabIndex = 22
        Me.OK2.Text = "OK"
        Me.OK2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.AmendLinked)
        Me.GroupBox2.Controls.Add(Me.AllLinked)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 157)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(244, 62)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        '
        'AmendLinked
        '
        Me.AmendLinked.AutoSize = True
        Me.AmendLinked.Location = New System.Drawing.Point(6, 37)
        Me.AmendLinked.Name = "AmendLinked"
        Me.AmendLinked.Size = New System.Drawing.Size(216, 17)
        Me.AmendLinked.TabIndex = 15
        Me.AmendLinked.TabStop = True
        Me.AmendLinked.Text = "Amended Linked Weather Images (5Mb)"
        Me.AmendLinked.UseVisualStyleBackColor = True
        '
        'AllLinked
        '
        Me.AllLinked.AutoSize = True
        Me.AllLinked.Location = New System.Drawing.Point(6, 14)
        Me.AllLinked.Name = "AllLinked"
        Me.AllLinked.Size = New System.Drawing.Size(188, 17)
        Me.AllLinked.TabIndex = 14
        Me.AllLinked.TabStop = True
        Me.AllLinked.Text = "All Linked Weather Images (13Mb)"
        Me.AllLinked.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.AmendFull)
        Me.GroupBox3.Controls.Add(Me.AllFull)
        Me.GroupBox3.Location = New System.Drawing.Point(18, 342)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(244, 62)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        '
        'AmendFull
        '
        Me.AmendFull.AutoSize = True
        Me.AmendFull.Location = New System.Drawing.Point(6, 38)
        Me.AmendFull.Name = "AmendFull"
        Me.AmendFull.Size = New System.Drawing.Size(235, 17)
        Me.AmendFull.TabIndex = 17
        Me.AmendFull.TabStop = True
        Me.AmendFull.Text = "Amended Linked Weather Full Images (7Mb)"
        Me.AmendFull.UseVisualStyleBackColor = True
        '
        'AllFull
        '
        Me.AllFull.AutoSize = True
        Me.AllFull.Location = New System.Drawing.Point(6, 15)
        Me.AllFull.Name = "AllFull"
        Me.AllFull.Size = New System.Drawing.Size(207, 17)
        Me.AllFull.TabIndex = 16
        Me.AllFull.TabStop = True
        Me.AllFull.Text = "All Linked Weather Full Images (22Mb)"
        Me.AllFull.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(7, 49)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(270, 365)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Weather Images Download"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(3, 609)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Copyright © 2012, sellezo"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.MP_Banner_small
        Me.PictureBox2.InitialImage = My.Resources.MP_Banner_small
        Me.PictureBox2.Location = New System.Drawing.Point(9, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(274, 37)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 30
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.L37
        Me.PictureBox1.Location = New System.Drawing.Point(287, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(400, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.F37
        Me.PictureBox3.Location = New System.Drawing.Point(287, 214)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(400, 200)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 32
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.basichome_weather
        Me.PictureBox4.Location = New System.Drawing.Point(287, 418)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(400, 200)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 33
        Me.PictureBox4.TabStop = False
        '
        'cb_WeatherSummaryMOD
        '
        Me.cb_WeatherSummaryMOD.AutoSize = True
        Me.cb_WeatherSummaryMOD.Checked = True
        Me.cb_WeatherSummaryMOD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cb_WeatherSummaryMOD.Location = New System.Drawing.Point(24, 476)
        Me.cb_WeatherSummaryMOD.Name = "cb_WeatherSummaryMOD"
        Me.cb_WeatherSummaryMOD.Size = New System.Drawing.Size(228, 17)
        Me.cb_WeatherSummaryMOD.TabIndex = 34
        Me.cb_WeatherSummaryMOD.Text = "Install BasicHome Weather Summary MOD"
        Me.cb_WeatherSummaryMOD.UseVisualStyleBackColor = True
        '
        'Weather
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 625)
        Me.Controls.Add(Me.cb_WeatherSummaryMOD)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.OK2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Weather"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Weather Backgrounds"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OK2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents AmendLinked As System.Windows.Forms.RadioButton
    Friend WithEvents AllLinked As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents AmendFull As System.Windows.Forms.RadioButton
    Friend WithEvents AllFull As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents cb_WeatherSummaryMOD As System.Windows.Forms.CheckBox
End Class
