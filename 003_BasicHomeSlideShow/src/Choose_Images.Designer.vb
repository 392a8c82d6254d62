<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Choose_Images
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Choose_Images))
        Me.MPImageBackdrop = New System.Windows.Forms.ImageList(Me.components)
        Me.MPImageSelected = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OK = New System.Windows.Forms.Button()
        Me.ImageCount1 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.MovingPictures = New System.Windows.Forms.TabPage()
        Me.ImageCount2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MPRemove = New System.Windows.Forms.Button()
        Me.MPAdd = New System.Windows.Forms.Button()
        Me.MPListselected = New System.Windows.Forms.ListView()
        Me.MPListbackdrops = New System.Windows.Forms.ListView()
        Me.TVSeries = New System.Windows.Forms.TabPage()
        Me.ImageCount4 = New System.Windows.Forms.TextBox()
        Me.ImageCount3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TVRemove = New System.Windows.Forms.Button()
        Me.TVAdd = New System.Windows.Forms.Button()
        Me.TVListselected = New System.Windows.Forms.ListView()
        Me.TVImageSelected = New System.Windows.Forms.ImageList(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TVListbackdrops = New System.Windows.Forms.ListView()
        Me.TVImageBackdrop = New System.Windows.Forms.ImageList(Me.components)
        Me.Music = New System.Windows.Forms.TabPage()
        Me.ImageCount6 = New System.Windows.Forms.TextBox()
        Me.ImageCount5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.MusicRemove = New System.Windows.Forms.Button()
        Me.MusicAdd = New System.Windows.Forms.Button()
        Me.MusicListselected = New System.Windows.Forms.ListView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MusicListbackdrops = New System.Windows.Forms.ListView()
        Me.MusicImageBackdrop = New System.Windows.Forms.ImageList(Me.components)
        Me.MusicImageSelected = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.MovingPictures.SuspendLayout()
        Me.TVSeries.SuspendLayout()
        Me.Music.SuspendLayout()
        Me.SuspendLayout()
        '
        'MPImageBackdrop
        '
        Me.MPImageBackdrop.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.MPImageBackdrop.ImageSize = New System.Drawing.Size(192, 108)
        Me.MPImageBackdrop.TransparentColor = System.Drawing.Color.Transparent
        '
        'MPImageSelected
        '
        Me.MPImageSelected.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.MPImageSelected.ImageSize = New System.Drawing.Size(192, 108)
        Me.MPImageSelected.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(2, 735)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Copyright © 2012, sellezo"
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(685, 715)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 34
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'ImageCount1
        '
        Me.ImageCount1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ImageCount1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ImageCount1.Location = New System.Drawing.Point(692, 6)
        Me.ImageCount1.Name = "ImageCount1"
        Me.ImageCount1.Size = New System.Drawing.Size(40, 17)
        Me.ImageCount1.TabIndex = 40
        Me.ImageCount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.MovingPictures)
        Me.TabControl1.Controls.Add(Me.TVSeries)
        Me.TabControl1.Controls.Add(Me.Music)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(13, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(747, 688)
        Me.TabControl1.TabIndex = 42
        '
        'MovingPictures
        '
        Me.MovingPictures.BackColor = System.Drawing.Color.Transparent
        Me.MovingPictures.Controls.Add(Me.ImageCount1)
        Me.MovingPictures.Controls.Add(Me.ImageCount2)
        Me.MovingPictures.Controls.Add(Me.Label3)
        Me.MovingPictures.Controls.Add(Me.Label2)
        Me.MovingPictures.Controls.Add(Me.MPRemove)
        Me.MovingPictures.Controls.Add(Me.MPAdd)
        Me.MovingPictures.Controls.Add(Me.MPListselected)
        Me.MovingPictures.Controls.Add(Me.MPListbackdrops)
        Me.MovingPictures.Location = New System.Drawing.Point(4, 27)
        Me.MovingPictures.Name = "MovingPictures"
        Me.MovingPictures.Padding = New System.Windows.Forms.Padding(3)
        Me.MovingPictures.Size = New System.Drawing.Size(739, 657)
        Me.MovingPictures.TabIndex = 0
        Me.MovingPictures.Text = "MovingPictures        "
        '
        'ImageCount2
        '
        Me.ImageCount2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ImageCount2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ImageCount2.Location = New System.Drawing.Point(693, 342)
        Me.ImageCount2.Name = "ImageCount2"
        Me.ImageCount2.Size = New System.Drawing.Size(40, 17)
        Me.ImageCount2.TabIndex = 43
        Me.ImageCount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(199, 16)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Available backdrop images"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 342)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(224, 16)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Selected images for slide show"
        '
        'MPRemove
        '
        Me.MPRemove.Image = My.Resources.Resources.up_arrow
        Me.MPRemove.Location = New System.Drawing.Point(369, 328)
        Me.MPRemove.Name = "MPRemove"
        Me.MPRemove.Size = New System.Drawing.Size(33, 23)
        Me.MPRemove.TabIndex = 43
        Me.MPRemove.UseVisualStyleBackColor = True
        '
        'MPAdd
        '
        Me.MPAdd.Image = My.Resources.Resources.dn_arrow
        Me.MPAdd.Location = New System.Drawing.Point(330, 329)
        Me.MPAdd.Name = "MPAdd"
        Me.MPAdd.Size = New System.Drawing.Size(33, 23)
        Me.MPAdd.TabIndex = 42
        Me.MPAdd.UseVisualStyleBackColor = True
        '
        'MPListselected
        '
        Me.MPListselected.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.MPListselected.BackColor = System.Drawing.SystemColors.Window
        Me.MPListselected.LargeImageList = Me.MPImageSelected
        Me.MPListselected.Location = New System.Drawing.Point(6, 361)
        Me.MPListselected.Name = "MPListselected"
        Me.MPListselected.Size = New System.Drawing.Size(726, 295)
        Me.MPListselected.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.MPListselected.TabIndex = 41
        Me.MPListselected.UseCompatibleStateImageBehavior = False
        '
        'MPListbackdrops
        '
        Me.MPListbackdrops.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.MPListbackdrops.BackColor = System.Drawing.SystemColors.Window
        Me.MPListbackdrops.LargeImageList = Me.MPImageBackdrop
        Me.MPListbackdrops.Location = New System.Drawing.Point(6, 23)
        Me.MPListbackdrops.Name = "MPListbackdrops"
        Me.MPListbackdrops.Size = New System.Drawing.Size(726, 295)
        Me.MPListbackdrops.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.MPListbackdrops.TabIndex = 40
        Me.MPListbackdrops.UseCompatibleStateImageBehavior = False
        '
        'TVSeries
        '
        Me.TVSeries.BackColor = System.Drawing.Color.Transparent
        Me.TVSeries.Controls.Add(Me.ImageCount4)
        Me.TVSeries.Controls.Add(Me.ImageCount3)
        Me.TVSeries.Controls.Add(Me.Label5)
        Me.TVSeries.Controls.Add(Me.TVRemove)
        Me.TVSeries.Controls.Add(Me.TVAdd)
        Me.TVSeries.Controls.Add(Me.TVListselected)
        Me.TVSeries.Controls.Add(Me.Label4)
        Me.TVSeries.Controls.Add(Me.TVListbackdrops)
        Me.TVSeries.Location = New System.Drawing.Point(4, 27)
        Me.TVSeries.Name = "TVSeries"
        Me.TVSeries.Padding = New System.Windows.Forms.Padding(3)
        Me.TVSeries.Size = New System.Drawing.Size(739, 657)
        Me.TVSeries.TabIndex = 1
        Me.TVSeries.Text = "TVSeries        "
        '
        'ImageCount4
        '
        Me.ImageCount4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ImageCount4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ImageCount4.Location = New System.Drawing.Point(692, 342)
        Me.ImageCount4.Name = "ImageCount4"
        Me.ImageCount4.Size = New System.Drawing.Size(40, 17)
        Me.ImageCount4.TabIndex = 53
        Me.ImageCount4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImageCount3
        '
        Me.ImageCount3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ImageCount3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ImageCount3.Location = New System.Drawing.Point(692, 2)
        Me.ImageCount3.Name = "ImageCount3"
        Me.ImageCount3.Size = New System.Drawing.Size(40, 17)
        Me.ImageCount3.TabIndex = 52
        Me.ImageCount3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 342)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(224, 16)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Selected images for slide show"
        '
        'TVRemove
        '
        Me.TVRemove.Image = My.Resources.Resources.up_arrow
        Me.TVRemove.Location = New System.Drawing.Point(369, 328)
        Me.TVRemove.Name = "TVRemove"
        Me.TVRemove.Size = New System.Drawing.Size(33, 23)
        Me.TVRemove.TabIndex = 50
        Me.TVRemove.UseVisualStyleBackColor = True
        '
        'TVAdd
        '
        Me.TVAdd.Image = My.Resources.Resources.dn_arrow
        Me.TVAdd.Location = New System.Drawing.Point(330, 329)
        Me.TVAdd.Name = "TVAdd"
        Me.TVAdd.Size = New System.Drawing.Size(33, 23)
        Me.TVAdd.TabIndex = 49
        Me.TVAdd.UseVisualStyleBackColor = True
        '
        'TVListselected
        '
        Me.TVListselected.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.TVListselected.BackColor = System.Drawing.SystemColors.Window
        Me.TVListselected.LargeImageList = Me.TVImageSelected
        Me.TVListselected.Location = New System.Drawing.Point(6, 361)
        Me.TVListselected.Name = "TVListselected"
        Me.TVListselected.Size = New System.Drawing.Size(726, 295)
        Me.TVListselected.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.TVListselected.TabIndex = 48
        Me.TVListselected.UseCompatibleStateImageBehavior = False
        '
        'TVImageSelected
        '
        Me.TVImageSelected.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.TVImageSelected.ImageSize = New System.Drawing.Size(192, 108)
        Me.TVImageSelected.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(199, 16)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Available backdrop images"
        '
        'TVListbackdrops
        '
        Me.TVListbackdrops.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.TVListbackdrops.BackColor = System.Drawing.SystemColors.Window
        Me.TVListbackdrops.LargeImageList = Me.TVImageBackdrop
        Me.TVListbackdrops.Location = New System.Drawing.Point(6, 23)
        Me.TVListbackdrops.Name = "TVListbackdrops"
        Me.TVListbackdrops.Size = New System.Drawing.Size(726, 295)
        Me.TVListbackdrops.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.TVListbackdrops.TabIndex = 46
        Me.TVListbackdrops.UseCompatibleStateImageBehavior = False
        '
        'TVImageBackdrop
        '
        Me.TVImageBackdrop.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.TVImageBackdrop.ImageSize = New System.Drawing.Size(192, 108)
        Me.TVImageBackdrop.TransparentColor = System.Drawing.Color.Transparent
        '
        'Music
        '
        Me.Music.BackColor = System.Drawing.Color.Transparent
        Me.Music.Controls.Add(Me.ImageCount6)
        Me.Music.Controls.Add(Me.ImageCount5)
        Me.Music.Controls.Add(Me.Label6)
        Me.Music.Controls.Add(Me.MusicRemove)
        Me.Music.Controls.Add(Me.MusicAdd)
        Me.Music.Controls.Add(Me.MusicListselected)
        Me.Music.Controls.Add(Me.Label7)
        Me.Music.Controls.Add(Me.MusicListbackdrops)
        Me.Music.Location = New System.Drawing.Point(4, 27)
        Me.Music.Name = "Music"
        Me.Music.Padding = New System.Windows.Forms.Padding(3)
        Me.Music.Size = New System.Drawing.Size(739, 657)
        Me.Music.TabIndex = 2
        Me.Music.Text = "Music"
        '
        'ImageCount6
        '
        Me.ImageCount6.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ImageCount6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ImageCount6.Location = New System.Drawing.Point(692, 342)
        Me.ImageCount6.Name = "ImageCount6"
        Me.ImageCount6.Size = New System.Drawing.Size(40, 17)
        Me.ImageCount6.TabIndex = 59
        Me.ImageCount6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImageCount5
        '
        Me.ImageCount5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ImageCount5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ImageCount5.Location = New System.Drawing.Point(692, 2)
        Me.ImageCount5.Name = "ImageCount5"
        Me.ImageCount5.Size = New System.Drawing.Size(40, 17)
        Me.ImageCount5.TabIndex = 58
        Me.ImageCount5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 342)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(224, 16)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Selected images for slide show"
        '
        'MusicRemove
        '
        Me.MusicRemove.Image = My.Resources.Resources.up_arrow
        Me.MusicRemove.Location = New System.Drawing.Point(369, 328)
        Me.MusicRemove.Name = "MusicRemove"
        Me.MusicRemove.Size = New System.Drawing.Size(33, 23)
        Me.MusicRemove.TabIndex = 56
        Me.MusicRemove.UseVisualStyleBackColor = True
        '
        'MusicAdd
        '
        Me.MusicAdd.Image = My.Resources.Resources.dn_arrow
        Me.MusicAdd.Location = New System.Drawing.Point(330, 329)
        Me.MusicAdd.Name = "MusicAdd"
        Me.MusicAdd.Size = New System.Drawing.Size(33, 23)
        Me.MusicAdd.TabIndex = 55
        Me.MusicAdd.UseVisualStyleBackColor = True
        '
        'MusicListselected
        '
        Me.MusicListselected.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.MusicListselected.BackColor = System.Drawing.SystemColors.Window
        Me.MusicListselected.LargeImageList = Me.MusicImageSelected
        Me.MusicListselected.Location = New System.Drawing.Point(6, 361)
        Me.MusicListselected.Name = "MusicListselected"
        Me.MusicListselected.Size = New System.Drawing.Size(726, 295)
        Me.MusicListselected.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.MusicListselected.TabIndex = 54
        Me.MusicListselected.UseCompatibleStateImageBehavior = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(199, 16)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Available backdrop images"
        '
        'MusicListbackdrops
        '
        Me.MusicListbackdrops.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.MusicListbackdrops.BackColor = System.Drawing.SystemColors.Window
        Me.MusicListbackdrops.LargeImageList = Me.MusicImageBackdrop
        Me.MusicListbackdrops.Location = New System.Drawing.Point(6, 23)
        Me.MusicListbackdrops.Name = "MusicListbackdrops"
        Me.MusicListbackdrops.Size = New System.Drawing.Size(726, 295)
        Me.MusicListbackdrops.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.MusicListbackdrops.TabIndex = 52
        Me.MusicListbackdrops.UseCompatibleStateImageBehavior = False
        '
        'MusicImageBackdrop
        '
        Me.MusicImageBackdrop.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.MusicImageBackdrop.ImageSize = New System.Drawing.Size(192, 108)
        Me.MusicImageBackdrop.TransparentColor = System.Drawing.Color.Transparent
        '
        'MusicImageSelected
        '
        Me.MusicImageSelected.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.MusicImageSelected.ImageSize = New System.Drawing.Size(192, 108)
        Me.MusicImageSelected.TransparentColor = System.Drawing.Color.Transparent
        '
        'Choose_Images
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 750)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Choose_Images"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Choose Images to use in BasicHome SlideShow"
        Me.TabControl1.ResumeLayout(False)
        Me.MovingPictures.ResumeLayout(False)
        Me.MovingPictures.PerformLayout()
        Me.TVSeries.ResumeLayout(False)
        Me.TVSeries.PerformLayout()
        Me.Music.ResumeLayout(False)
        Me.Music.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MPImageBackdrop As System.Windows.Forms.ImageList
    Friend WithEvents MPImageSelected As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents ImageCount1 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TVSeries As System.Windows.Forms.TabPage
    Friend WithEvents MovingPictures As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MPRemove As System.Windows.Forms.Button
    Friend WithEvents MPAdd As System.Windows.Forms.Button
    Friend WithEvents MPListselected As System.Windows.Forms.ListView
    Friend WithEvents MPListbackdrops As System.Windows.Forms.ListView
    Friend WithEvents ImageCount2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TVListbackdrops As System.Windows.Forms.ListView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TVRemove As System.Windows.Forms.Button
    Friend WithEvents TVAdd As System.Windows.Forms.Button
    Friend WithEvents TVListselected As System.Windows.Forms.ListView
    Friend WithEvents ImageCount3 As System.Windows.Forms.TextBox
    Friend WithEvents ImageCount4 As System.Windows.Forms.TextBox
    Friend WithEvents TVImageBackdrop As System.Windows.Forms.ImageList
    Friend WithEvents TVImageSelected As System.Windows.Forms.ImageList
    Friend WithEvents Music As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents MusicRemove As System.Windows.Forms.Button
    Friend WithEvents MusicAdd As System.Windows.Forms.Button
    Friend WithEvents MusicListselected As System.Windows.Forms.ListView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MusicListbackdrops As System.Windows.Forms.ListView
    Friend WithEvents MusicImageBackdrop As System.Windows.Forms.ImageList
    Friend WithEvents MusicImageSelected As System.Windows.Forms.ImageList
    Friend WithEvents ImageCount6 As System.Windows.Forms.TextBox
    Friend WithEvents ImageCount5 As System.Windows.Forms.TextBox
End Class
