<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DBM_LoadPc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DBM_LoadPc))
        Me.Picture2 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Trzy_F = New System.Windows.Forms.PictureBox()
        Me.Cztery_F = New System.Windows.Forms.PictureBox()
        Me.Piec_F = New System.Windows.Forms.PictureBox()
        Me.Text_F = New System.Windows.Forms.TextBox()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.Picture4 = New System.Windows.Forms.Label()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Picture3 = New System.Windows.Forms.Label()
        Me.Picture6_0 = New System.Windows.Forms.Label()
        Me.Text3 = New System.Windows.Forms.TextBox()
        Me.Picture6 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Label4_1 = New System.Windows.Forms.Label()
        Me.Label3_1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Text1_1 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Szesc_F = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Trzy_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cztery_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Piec_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Szesc_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture2
        '
        Me.Picture2.AutoSize = True
        Me.Picture2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Picture2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture2.Location = New System.Drawing.Point(16, 26)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(398, 20)
        Me.Picture2.TabIndex = 2
        Me.Picture2.Text = "Силовая нагрузка, сосредоточенная на сгибе"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(681, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Cofnij"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Odśwież"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(49, 80)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 61)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'Trzy_F
        '
        Me.Trzy_F.ErrorImage = CType(resources.GetObject("Trzy_F.ErrorImage"), System.Drawing.Image)
        Me.Trzy_F.Image = CType(resources.GetObject("Trzy_F.Image"), System.Drawing.Image)
        Me.Trzy_F.Location = New System.Drawing.Point(370, 61)
        Me.Trzy_F.Name = "Trzy_F"
        Me.Trzy_F.Size = New System.Drawing.Size(244, 110)
        Me.Trzy_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Trzy_F.TabIndex = 5
        Me.Trzy_F.TabStop = False
        '
        'Cztery_F
        '
        Me.Cztery_F.Image = CType(resources.GetObject("Cztery_F.Image"), System.Drawing.Image)
        Me.Cztery_F.Location = New System.Drawing.Point(370, 64)
        Me.Cztery_F.Name = "Cztery_F"
        Me.Cztery_F.Size = New System.Drawing.Size(248, 82)
        Me.Cztery_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cztery_F.TabIndex = 6
        Me.Cztery_F.TabStop = False
        '
        'Piec_F
        '
        Me.Piec_F.Image = CType(resources.GetObject("Piec_F.Image"), System.Drawing.Image)
        Me.Piec_F.Location = New System.Drawing.Point(370, 61)
        Me.Piec_F.Name = "Piec_F"
        Me.Piec_F.Size = New System.Drawing.Size(221, 110)
        Me.Piec_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Piec_F.TabIndex = 7
        Me.Piec_F.TabStop = False
        '
        'Text_F
        '
        Me.Text_F.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text_F.Location = New System.Drawing.Point(421, 19)
        Me.Text_F.Name = "Text_F"
        Me.Text_F.Size = New System.Drawing.Size(37, 26)
        Me.Text_F.TabIndex = 8
        Me.Text_F.Text = "  "
        Me.Text_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text2
        '
        Me.Text2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text2.Location = New System.Drawing.Point(134, 219)
        Me.Text2.Name = "Text2"
        Me.Text2.Size = New System.Drawing.Size(59, 26)
        Me.Text2.TabIndex = 11
        Me.Text2.Text = "0"
        Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Picture4
        '
        Me.Picture4.AutoSize = True
        Me.Picture4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Picture4.Location = New System.Drawing.Point(14, 222)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.Size = New System.Drawing.Size(119, 20)
        Me.Picture4.TabIndex = 9
        Me.Picture4.Text = "Odległość a ="
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text1.Location = New System.Drawing.Point(105, 180)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(59, 26)
        Me.Text1.TabIndex = 12
        Me.Text1.Text = "   1.0"
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Picture3
        '
        Me.Picture3.AutoSize = True
        Me.Picture3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Picture3.Location = New System.Drawing.Point(5, 180)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.Size = New System.Drawing.Size(50, 20)
        Me.Picture3.TabIndex = 10
        Me.Picture3.Text = "Siłaa"
        '
        'Picture6_0
        '
        Me.Picture6_0.AutoSize = True
        Me.Picture6_0.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Picture6_0.Location = New System.Drawing.Point(576, 183)
        Me.Picture6_0.Name = "Picture6_0"
        Me.Picture6_0.Size = New System.Drawing.Size(37, 20)
        Me.Picture6_0.TabIndex = 15
        Me.Picture6_0.Text = "g = "
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text3.Location = New System.Drawing.Point(612, 180)
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(59, 26)
        Me.Text3.TabIndex = 14
        Me.Text3.Text = "   1.0"
        Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Picture6
        '
        Me.Picture6.AutoSize = True
        Me.Picture6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Picture6.Location = New System.Drawing.Point(354, 183)
        Me.Picture6.Name = "Picture6"
        Me.Picture6.Size = New System.Drawing.Size(223, 20)
        Me.Picture6.TabIndex = 13
        Me.Picture6.Text = "Współczynnik obliczeniowy"
        '
        'cmdOK
        '
        Me.cmdOK.AutoSize = True
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdOK.Image = CType(resources.GetObject("cmdOK.Image"), System.Drawing.Image)
        Me.cmdOK.Location = New System.Drawing.Point(590, 255)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(83, 30)
        Me.cmdOK.TabIndex = 16
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Label4_1
        '
        Me.Label4_1.AutoSize = True
        Me.Label4_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4_1.Location = New System.Drawing.Point(194, 225)
        Me.Label4_1.Name = "Label4_1"
        Me.Label4_1.Size = New System.Drawing.Size(42, 16)
        Me.Label4_1.TabIndex = 17
        Me.Label4_1.Text = "[mm]"
        '
        'Label3_1
        '
        Me.Label3_1.AutoSize = True
        Me.Label3_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3_1.Location = New System.Drawing.Point(302, 183)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(37, 16)
        Me.Label3_1.TabIndex = 18
        Me.Label3_1.Text = "[kN]"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(58, 181)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 20)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "P"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(73, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "k"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(88, 180)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "="
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(190, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "P"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(205, 183)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "d"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(220, 180)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "="
        '
        'Text1_1
        '
        Me.Text1_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Text1_1.Location = New System.Drawing.Point(241, 180)
        Me.Text1_1.Name = "Text1_1"
        Me.Text1_1.ReadOnly = True
        Me.Text1_1.Size = New System.Drawing.Size(59, 26)
        Me.Text1_1.TabIndex = 19
        Me.Text1_1.Text = "  1.0"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(464, 24)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox1.TabIndex = 20
        Me.CheckBox1.Text = "Blacha skrajna"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Szesc_F
        '
        Me.Szesc_F.Image = CType(resources.GetObject("Szesc_F.Image"), System.Drawing.Image)
        Me.Szesc_F.Location = New System.Drawing.Point(382, 56)
        Me.Szesc_F.Name = "Szesc_F"
        Me.Szesc_F.Size = New System.Drawing.Size(221, 110)
        Me.Szesc_F.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Szesc_F.TabIndex = 7
        Me.Szesc_F.TabStop = False
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(20, 255)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 30)
        Me.Button1.TabIndex = 21
        Me.Button1.UseVisualStyleBackColor = True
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
        'DBM_LoadPc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(681, 288)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Text1_1)
        Me.Controls.Add(Me.Label4_1)
        Me.Controls.Add(Me.Label3_1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Picture6_0)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Picture6)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.Text_F)
        Me.Controls.Add(Me.Szesc_F)
        Me.Controls.Add(Me.Piec_F)
        Me.Controls.Add(Me.Cztery_F)
        Me.Controls.Add(Me.Trzy_F)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Picture2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DBM_LoadPc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Belka Pc"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Trzy_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cztery_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Piec_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Szesc_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picture2 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Trzy_F As System.Windows.Forms.PictureBox
    Friend WithEvents Cztery_F As System.Windows.Forms.PictureBox
    Friend WithEvents Piec_F As System.Windows.Forms.PictureBox
    Friend WithEvents Text_F As System.Windows.Forms.TextBox
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Picture4 As System.Windows.Forms.Label
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Picture3 As System.Windows.Forms.Label
    Friend WithEvents Picture6_0 As System.Windows.Forms.Label
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Picture6 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label4_1 As System.Windows.Forms.Label
    Friend WithEvents Label3_1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Text1_1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Szesc_F As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents imlPrzyciski As System.Windows.Forms.ImageList
End Class
