<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP7_Uciag2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_Uciag2))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDalej = New System.Windows.Forms.Button()
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.lblt4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblt3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblt2 = New System.Windows.Forms.Label()
        Me.lblt1 = New System.Windows.Forms.Label()
        Me.lblb = New System.Windows.Forms.Label()
        Me.lblL2 = New System.Windows.Forms.Label()
        Me.lblL1 = New System.Windows.Forms.Label()
        Me.lblIndex3 = New System.Windows.Forms.Label()
        Me.lblIndex4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblIndex2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblIndex1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmbLaczniki = New System.Windows.Forms.ComboBox()
        Me.btnAkcept = New System.Windows.Forms.Button()
        Me.lblZ = New System.Windows.Forms.Label()
        Me.btnZ = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(29, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 22)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "L2"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(30, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(471, 29)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(519, 44)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(41, 32)
        Me.TextBox1.TabIndex = 45
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'imlPrzyciski
        '
        Me.imlPrzyciski.ImageStream = CType(resources.GetObject("imlPrzyciski.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlPrzyciski.TransparentColor = System.Drawing.Color.Transparent
        Me.imlPrzyciski.Images.SetKeyName(0, "dalej.bmp")
        Me.imlPrzyciski.Images.SetKeyName(1, "Contin1n.bmp")
        Me.imlPrzyciski.Images.SetKeyName(2, "dalej_r.bmp")
        Me.imlPrzyciski.Images.SetKeyName(3, "tovabb.bmp")
        Me.imlPrzyciski.Images.SetKeyName(4, "dale.bmp")
        Me.imlPrzyciski.Images.SetKeyName(5, "zamknij.bmp")
        Me.imlPrzyciski.Images.SetKeyName(6, "zamkn_exit.bmp")
        Me.imlPrzyciski.Images.SetKeyName(7, "zamknij_r.bmp")
        Me.imlPrzyciski.Images.SetKeyName(8, "kilep.bmp")
        Me.imlPrzyciski.Images.SetKeyName(9, "konec.bmp")
        '
        'btnDalej
        '
        Me.btnDalej.Location = New System.Drawing.Point(544, 454)
        Me.btnDalej.Name = "btnDalej"
        Me.btnDalej.Size = New System.Drawing.Size(85, 30)
        Me.btnDalej.TabIndex = 47
        Me.btnDalej.UseVisualStyleBackColor = True
        '
        'btnWroc
        '
        Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
        Me.btnWroc.Location = New System.Drawing.Point(13, 453)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(85, 30)
        Me.btnWroc.TabIndex = 46
        Me.btnWroc.UseVisualStyleBackColor = True
        '
        'lblt4
        '
        Me.lblt4.AutoSize = True
        Me.lblt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblt4.Location = New System.Drawing.Point(539, 305)
        Me.lblt4.Name = "lblt4"
        Me.lblt4.Size = New System.Drawing.Size(18, 20)
        Me.lblt4.TabIndex = 83
        Me.lblt4.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(475, 316)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 15)
        Me.Label12.TabIndex = 82
        Me.Label12.Text = "4"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(462, 305)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 20)
        Me.Label13.TabIndex = 81
        Me.Label13.Text = "t    ="
        '
        'lblt3
        '
        Me.lblt3.AutoSize = True
        Me.lblt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblt3.Location = New System.Drawing.Point(539, 271)
        Me.lblt3.Name = "lblt3"
        Me.lblt3.Size = New System.Drawing.Size(18, 20)
        Me.lblt3.TabIndex = 80
        Me.lblt3.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(475, 282)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 79
        Me.Label10.Text = "3"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(462, 271)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 20)
        Me.Label11.TabIndex = 78
        Me.Label11.Text = "t    ="
        '
        'lblt2
        '
        Me.lblt2.AutoSize = True
        Me.lblt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblt2.Location = New System.Drawing.Point(539, 242)
        Me.lblt2.Name = "lblt2"
        Me.lblt2.Size = New System.Drawing.Size(18, 20)
        Me.lblt2.TabIndex = 77
        Me.lblt2.Text = "0"
        '
        'lblt1
        '
        Me.lblt1.AutoSize = True
        Me.lblt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblt1.Location = New System.Drawing.Point(539, 212)
        Me.lblt1.Name = "lblt1"
        Me.lblt1.Size = New System.Drawing.Size(18, 20)
        Me.lblt1.TabIndex = 76
        Me.lblt1.Text = "0"
        '
        'lblb
        '
        Me.lblb.AutoSize = True
        Me.lblb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblb.Location = New System.Drawing.Point(539, 182)
        Me.lblb.Name = "lblb"
        Me.lblb.Size = New System.Drawing.Size(18, 20)
        Me.lblb.TabIndex = 75
        Me.lblb.Text = "0"
        '
        'lblL2
        '
        Me.lblL2.AutoSize = True
        Me.lblL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL2.Location = New System.Drawing.Point(539, 122)
        Me.lblL2.Name = "lblL2"
        Me.lblL2.Size = New System.Drawing.Size(18, 20)
        Me.lblL2.TabIndex = 73
        Me.lblL2.Text = "0"
        '
        'lblL1
        '
        Me.lblL1.AutoSize = True
        Me.lblL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL1.Location = New System.Drawing.Point(539, 92)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.Size = New System.Drawing.Size(18, 20)
        Me.lblL1.TabIndex = 72
        Me.lblL1.Text = "0"
        '
        'lblIndex3
        '
        Me.lblIndex3.AutoSize = True
        Me.lblIndex3.Location = New System.Drawing.Point(475, 222)
        Me.lblIndex3.Name = "lblIndex3"
        Me.lblIndex3.Size = New System.Drawing.Size(13, 13)
        Me.lblIndex3.TabIndex = 71
        Me.lblIndex3.Text = "1"
        '
        'lblIndex4
        '
        Me.lblIndex4.AutoSize = True
        Me.lblIndex4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIndex4.Location = New System.Drawing.Point(475, 255)
        Me.lblIndex4.Name = "lblIndex4"
        Me.lblIndex4.Size = New System.Drawing.Size(14, 15)
        Me.lblIndex4.TabIndex = 70
        Me.lblIndex4.Text = "2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(462, 242)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 20)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "t    ="
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(462, 209)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 20)
        Me.Label7.TabIndex = 68
        Me.Label7.Text = "t    ="
        '
        'lblIndex2
        '
        Me.lblIndex2.AutoSize = True
        Me.lblIndex2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIndex2.Location = New System.Drawing.Point(480, 131)
        Me.lblIndex2.Name = "lblIndex2"
        Me.lblIndex2.Size = New System.Drawing.Size(10, 15)
        Me.lblIndex2.TabIndex = 67
        Me.lblIndex2.Text = "i"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(462, 182)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 20)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "b    ="
        '
        'lblIndex1
        '
        Me.lblIndex1.AutoSize = True
        Me.lblIndex1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIndex1.Location = New System.Drawing.Point(480, 104)
        Me.lblIndex1.Name = "lblIndex1"
        Me.lblIndex1.Size = New System.Drawing.Size(21, 15)
        Me.lblIndex1.TabIndex = 65
        Me.lblIndex1.Text = "i-1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(462, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Z     ="
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(462, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 20)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "L     ="
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(462, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 20)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "L     ="
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(23, 86)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(380, 234)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 85
        Me.PictureBox1.TabStop = False
        '
        'cmbLaczniki
        '
        Me.cmbLaczniki.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbLaczniki.FormattingEnabled = True
        Me.cmbLaczniki.Location = New System.Drawing.Point(161, 458)
        Me.cmbLaczniki.Name = "cmbLaczniki"
        Me.cmbLaczniki.Size = New System.Drawing.Size(329, 25)
        Me.cmbLaczniki.TabIndex = 86
        '
        'btnAkcept
        '
        Me.btnAkcept.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnAkcept.Image = CType(resources.GetObject("btnAkcept.Image"), System.Drawing.Image)
        Me.btnAkcept.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAkcept.Location = New System.Drawing.Point(424, 374)
        Me.btnAkcept.Name = "btnAkcept"
        Me.btnAkcept.Size = New System.Drawing.Size(133, 30)
        Me.btnAkcept.TabIndex = 107
        Me.btnAkcept.Text = "Potwierdź"
        Me.btnAkcept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAkcept.UseVisualStyleBackColor = True
        '
        'lblZ
        '
        Me.lblZ.AutoSize = True
        Me.lblZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblZ.ForeColor = System.Drawing.Color.Blue
        Me.lblZ.Location = New System.Drawing.Point(539, 152)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(18, 20)
        Me.lblZ.TabIndex = 108
        Me.lblZ.Text = "0"
        '
        'btnZ
        '
        Me.btnZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnZ.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnZ.Location = New System.Drawing.Point(424, 334)
        Me.btnZ.Name = "btnZ"
        Me.btnZ.Size = New System.Drawing.Size(133, 30)
        Me.btnZ.TabIndex = 109
        Me.btnZ.Text = "Zmień Z"
        Me.btnZ.UseVisualStyleBackColor = True
        '
        'BP7_Uciag2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(657, 495)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnZ)
        Me.Controls.Add(Me.lblZ)
        Me.Controls.Add(Me.btnAkcept)
        Me.Controls.Add(Me.cmbLaczniki)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblt4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblt3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblt2)
        Me.Controls.Add(Me.lblt1)
        Me.Controls.Add(Me.lblb)
        Me.Controls.Add(Me.lblL2)
        Me.Controls.Add(Me.lblL1)
        Me.Controls.Add(Me.lblIndex3)
        Me.Controls.Add(Me.lblIndex4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblIndex2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblIndex1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnDalej)
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Name = "BP7_Uciag2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BP7_Uciag2"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents imlPrzyciski As System.Windows.Forms.ImageList
    Friend WithEvents btnDalej As System.Windows.Forms.Button
    Friend WithEvents btnWroc As System.Windows.Forms.Button
    Friend WithEvents lblt4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblt3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblt2 As System.Windows.Forms.Label
    Friend WithEvents lblt1 As System.Windows.Forms.Label
    Friend WithEvents lblb As System.Windows.Forms.Label
    Friend WithEvents lblL2 As System.Windows.Forms.Label
    Friend WithEvents lblL1 As System.Windows.Forms.Label
    Friend WithEvents lblIndex3 As System.Windows.Forms.Label
    Friend WithEvents lblIndex4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblIndex2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblIndex1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbLaczniki As System.Windows.Forms.ComboBox
    Friend WithEvents btnAkcept As System.Windows.Forms.Button
    Friend WithEvents lblZ As System.Windows.Forms.Label
    Friend WithEvents btnZ As System.Windows.Forms.Button
End Class
