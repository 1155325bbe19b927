<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BP7_Zaklad2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_Zaklad2))
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.btnDalej = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmbLaczniki = New System.Windows.Forms.ComboBox()
        Me.lblt4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblt3 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblt2 = New System.Windows.Forms.Label()
        Me.lblt1 = New System.Windows.Forms.Label()
        Me.lblb = New System.Windows.Forms.Label()
        Me.lblZ = New System.Windows.Forms.Label()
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
        Me.btnAkcept = New System.Windows.Forms.Button()
        Me.btnZ = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblZp = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnWroc
        '
        Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
        Me.btnWroc.Location = New System.Drawing.Point(23, 465)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(85, 30)
        Me.btnWroc.TabIndex = 0
        Me.btnWroc.UseVisualStyleBackColor = True
        '
        'btnDalej
        '
        Me.btnDalej.Location = New System.Drawing.Point(495, 467)
        Me.btnDalej.Name = "btnDalej"
        Me.btnDalej.Size = New System.Drawing.Size(85, 30)
        Me.btnDalej.TabIndex = 1
        Me.btnDalej.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(16, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 22)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "L2"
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
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(410, 29)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(432, 41)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(41, 32)
        Me.TextBox1.TabIndex = 35
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(20, 89)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(380, 234)
        Me.PictureBox1.TabIndex = 36
        Me.PictureBox1.TabStop = False
        '
        'cmbLaczniki
        '
        Me.cmbLaczniki.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbLaczniki.FormattingEnabled = True
        Me.cmbLaczniki.Location = New System.Drawing.Point(125, 470)
        Me.cmbLaczniki.Name = "cmbLaczniki"
        Me.cmbLaczniki.Size = New System.Drawing.Size(329, 25)
        Me.cmbLaczniki.TabIndex = 54
        '
        'lblt4
        '
        Me.lblt4.AutoSize = True
        Me.lblt4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblt4.Location = New System.Drawing.Point(505, 333)
        Me.lblt4.Name = "lblt4"
        Me.lblt4.Size = New System.Drawing.Size(18, 20)
        Me.lblt4.TabIndex = 105
        Me.lblt4.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(441, 344)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 15)
        Me.Label12.TabIndex = 104
        Me.Label12.Text = "4"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(428, 333)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 20)
        Me.Label13.TabIndex = 103
        Me.Label13.Text = "t    ="
        '
        'lblt3
        '
        Me.lblt3.AutoSize = True
        Me.lblt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblt3.Location = New System.Drawing.Point(505, 299)
        Me.lblt3.Name = "lblt3"
        Me.lblt3.Size = New System.Drawing.Size(18, 20)
        Me.lblt3.TabIndex = 102
        Me.lblt3.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(441, 310)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 101
        Me.Label10.Text = "3"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(428, 299)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 20)
        Me.Label11.TabIndex = 100
        Me.Label11.Text = "t    ="
        '
        'lblt2
        '
        Me.lblt2.AutoSize = True
        Me.lblt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblt2.Location = New System.Drawing.Point(505, 270)
        Me.lblt2.Name = "lblt2"
        Me.lblt2.Size = New System.Drawing.Size(18, 20)
        Me.lblt2.TabIndex = 99
        Me.lblt2.Text = "0"
        '
        'lblt1
        '
        Me.lblt1.AutoSize = True
        Me.lblt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblt1.Location = New System.Drawing.Point(505, 240)
        Me.lblt1.Name = "lblt1"
        Me.lblt1.Size = New System.Drawing.Size(18, 20)
        Me.lblt1.TabIndex = 98
        Me.lblt1.Text = "0"
        '
        'lblb
        '
        Me.lblb.AutoSize = True
        Me.lblb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblb.Location = New System.Drawing.Point(505, 210)
        Me.lblb.Name = "lblb"
        Me.lblb.Size = New System.Drawing.Size(18, 20)
        Me.lblb.TabIndex = 97
        Me.lblb.Text = "0"
        '
        'lblZ
        '
        Me.lblZ.AutoSize = True
        Me.lblZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblZ.ForeColor = System.Drawing.Color.Blue
        Me.lblZ.Location = New System.Drawing.Point(505, 149)
        Me.lblZ.Name = "lblZ"
        Me.lblZ.Size = New System.Drawing.Size(18, 20)
        Me.lblZ.TabIndex = 96
        Me.lblZ.Text = "0"
        '
        'lblL2
        '
        Me.lblL2.AutoSize = True
        Me.lblL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL2.Location = New System.Drawing.Point(505, 119)
        Me.lblL2.Name = "lblL2"
        Me.lblL2.Size = New System.Drawing.Size(18, 20)
        Me.lblL2.TabIndex = 95
        Me.lblL2.Text = "0"
        '
        'lblL1
        '
        Me.lblL1.AutoSize = True
        Me.lblL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL1.Location = New System.Drawing.Point(505, 89)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.Size = New System.Drawing.Size(18, 20)
        Me.lblL1.TabIndex = 94
        Me.lblL1.Text = "0"
        '
        'lblIndex3
        '
        Me.lblIndex3.AutoSize = True
        Me.lblIndex3.Location = New System.Drawing.Point(441, 249)
        Me.lblIndex3.Name = "lblIndex3"
        Me.lblIndex3.Size = New System.Drawing.Size(13, 13)
        Me.lblIndex3.TabIndex = 93
        Me.lblIndex3.Text = "1"
        '
        'lblIndex4
        '
        Me.lblIndex4.AutoSize = True
        Me.lblIndex4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIndex4.Location = New System.Drawing.Point(441, 281)
        Me.lblIndex4.Name = "lblIndex4"
        Me.lblIndex4.Size = New System.Drawing.Size(14, 15)
        Me.lblIndex4.TabIndex = 92
        Me.lblIndex4.Text = "2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(428, 270)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 20)
        Me.Label8.TabIndex = 91
        Me.Label8.Text = "t    ="
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(428, 237)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 20)
        Me.Label7.TabIndex = 90
        Me.Label7.Text = "t    ="
        '
        'lblIndex2
        '
        Me.lblIndex2.AutoSize = True
        Me.lblIndex2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIndex2.Location = New System.Drawing.Point(446, 128)
        Me.lblIndex2.Name = "lblIndex2"
        Me.lblIndex2.Size = New System.Drawing.Size(10, 15)
        Me.lblIndex2.TabIndex = 89
        Me.lblIndex2.Text = "i"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(428, 210)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 20)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "b    ="
        '
        'lblIndex1
        '
        Me.lblIndex1.AutoSize = True
        Me.lblIndex1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIndex1.Location = New System.Drawing.Point(446, 101)
        Me.lblIndex1.Name = "lblIndex1"
        Me.lblIndex1.Size = New System.Drawing.Size(21, 15)
        Me.lblIndex1.TabIndex = 87
        Me.lblIndex1.Text = "i-1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(428, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 20)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "Z     ="
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(428, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 20)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "L     ="
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(428, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 20)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "L     ="
        '
        'btnAkcept
        '
        Me.btnAkcept.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnAkcept.Image = CType(resources.GetObject("btnAkcept.Image"), System.Drawing.Image)
        Me.btnAkcept.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAkcept.Location = New System.Drawing.Point(409, 403)
        Me.btnAkcept.Name = "btnAkcept"
        Me.btnAkcept.Size = New System.Drawing.Size(133, 30)
        Me.btnAkcept.TabIndex = 106
        Me.btnAkcept.Text = "Potwierdź"
        Me.btnAkcept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAkcept.UseVisualStyleBackColor = True
        '
        'btnZ
        '
        Me.btnZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnZ.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnZ.Location = New System.Drawing.Point(409, 362)
        Me.btnZ.Name = "btnZ"
        Me.btnZ.Size = New System.Drawing.Size(133, 30)
        Me.btnZ.TabIndex = 110
        Me.btnZ.Text = "Zmień Z"
        Me.btnZ.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(428, 179)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 20)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "Z     ="
        '
        'lblZp
        '
        Me.lblZp.AutoSize = True
        Me.lblZp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblZp.ForeColor = System.Drawing.Color.Blue
        Me.lblZp.Location = New System.Drawing.Point(505, 179)
        Me.lblZp.Name = "lblZp"
        Me.lblZp.Size = New System.Drawing.Size(18, 20)
        Me.lblZp.TabIndex = 96
        Me.lblZp.Text = "0"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(446, 156)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(15, 16)
        Me.Label51.TabIndex = 114
        Me.Label51.Text = "L"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Blue
        Me.Label91.Location = New System.Drawing.Point(446, 188)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(17, 16)
        Me.Label91.TabIndex = 113
        Me.Label91.Text = "P"
        '
        'BP7_Zaklad2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(595, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label51)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.btnZ)
        Me.Controls.Add(Me.btnAkcept)
        Me.Controls.Add(Me.lblt4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblt3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblt2)
        Me.Controls.Add(Me.lblt1)
        Me.Controls.Add(Me.lblb)
        Me.Controls.Add(Me.lblZp)
        Me.Controls.Add(Me.lblZ)
        Me.Controls.Add(Me.lblL2)
        Me.Controls.Add(Me.lblL1)
        Me.Controls.Add(Me.lblIndex3)
        Me.Controls.Add(Me.lblIndex4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblIndex2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblIndex1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbLaczniki)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnDalej)
        Me.Controls.Add(Me.btnWroc)
        Me.Name = "BP7_Zaklad2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BP7_Zaklad2"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnWroc As Button
    Friend WithEvents btnDalej As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents imlPrzyciski As ImageList
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents cmbLaczniki As ComboBox
    Friend WithEvents lblt4 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents lblt3 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents lblt2 As Label
    Friend WithEvents lblt1 As Label
    Friend WithEvents lblb As Label
    Friend WithEvents lblZ As Label
    Friend WithEvents lblL2 As Label
    Friend WithEvents lblL1 As Label
    Friend WithEvents lblIndex3 As Label
    Friend WithEvents lblIndex4 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lblIndex2 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblIndex1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnAkcept As Button
    Friend WithEvents btnZ As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents lblZp As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label91 As Label
End Class
