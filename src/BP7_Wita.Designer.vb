<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP7_Wita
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_Wita))
    Me.pctLogo = New System.Windows.Forms.PictureBox()
    Me.imlLogo = New System.Windows.Forms.ImageList(Me.components)
    Me.btnPL = New System.Windows.Forms.Button()
    Me.btnGB = New System.Windows.Forms.Button()
    Me.btnRU = New System.Windows.Forms.Button()
    Me.btnHU = New System.Windows.Forms.Button()
    Me.btnCZ = New System.Windows.Forms.Button()
    Me.lblTytul1 = New System.Windows.Forms.Label()
    Me.lblTytul2 = New System.Windows.Forms.Label()
    Me.lblTytul3 = New System.Windows.Forms.Label()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.rbt2a = New System.Windows.Forms.RadioButton()
    Me.rbt2 = New System.Windows.Forms.RadioButton()
    Me.rbt1 = New System.Windows.Forms.RadioButton()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.rbt4 = New System.Windows.Forms.RadioButton()
    Me.rbt3 = New System.Windows.Forms.RadioButton()
    Me.btnDalej = New System.Windows.Forms.Button()
    Me.btnExit = New System.Windows.Forms.Button()
    Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
    Me.btnMBL = New System.Windows.Forms.Button()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'pctLogo
    '
    Me.pctLogo.BackColor = System.Drawing.Color.Transparent
    Me.pctLogo.Location = New System.Drawing.Point(334, 17)
    Me.pctLogo.Margin = New System.Windows.Forms.Padding(2)
    Me.pctLogo.Name = "pctLogo"
    Me.pctLogo.Size = New System.Drawing.Size(259, 60)
    Me.pctLogo.TabIndex = 0
    Me.pctLogo.TabStop = False
    '
    'imlLogo
    '
    Me.imlLogo.ImageStream = CType(resources.GetObject("imlLogo.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.imlLogo.TransparentColor = System.Drawing.Color.Transparent
    Me.imlLogo.Images.SetKeyName(0, "logo_tapeta_pl.gif")
    Me.imlLogo.Images.SetKeyName(1, "logo_tapeta_pl.bmp")
    Me.imlLogo.Images.SetKeyName(2, "logo_tapeta_pl.bmp")
    Me.imlLogo.Images.SetKeyName(3, "logo_tapeta_uk.bmp")
    Me.imlLogo.Images.SetKeyName(4, "logo_tapeta_hu.bmp")
    Me.imlLogo.Images.SetKeyName(5, "logo_tapeta_cz.bmp")
    '
    'btnPL
    '
    Me.btnPL.BackColor = System.Drawing.Color.White
    Me.btnPL.Image = CType(resources.GetObject("btnPL.Image"), System.Drawing.Image)
    Me.btnPL.Location = New System.Drawing.Point(585, 132)
    Me.btnPL.Margin = New System.Windows.Forms.Padding(2)
    Me.btnPL.Name = "btnPL"
    Me.btnPL.Size = New System.Drawing.Size(52, 40)
    Me.btnPL.TabIndex = 1
    Me.btnPL.UseVisualStyleBackColor = False
    '
    'btnGB
    '
    Me.btnGB.Image = CType(resources.GetObject("btnGB.Image"), System.Drawing.Image)
    Me.btnGB.Location = New System.Drawing.Point(585, 177)
    Me.btnGB.Margin = New System.Windows.Forms.Padding(2)
    Me.btnGB.Name = "btnGB"
    Me.btnGB.Size = New System.Drawing.Size(52, 40)
    Me.btnGB.TabIndex = 2
    Me.btnGB.UseVisualStyleBackColor = True
    '
    'btnRU
    '
    Me.btnRU.Image = CType(resources.GetObject("btnRU.Image"), System.Drawing.Image)
    Me.btnRU.Location = New System.Drawing.Point(585, 222)
    Me.btnRU.Margin = New System.Windows.Forms.Padding(2)
    Me.btnRU.Name = "btnRU"
    Me.btnRU.Size = New System.Drawing.Size(52, 40)
    Me.btnRU.TabIndex = 3
    Me.btnRU.UseVisualStyleBackColor = True
    '
    'btnHU
    '
    Me.btnHU.Image = CType(resources.GetObject("btnHU.Image"), System.Drawing.Image)
    Me.btnHU.Location = New System.Drawing.Point(585, 266)
    Me.btnHU.Margin = New System.Windows.Forms.Padding(2)
    Me.btnHU.Name = "btnHU"
    Me.btnHU.Size = New System.Drawing.Size(52, 40)
    Me.btnHU.TabIndex = 4
    Me.btnHU.UseVisualStyleBackColor = True
    '
    'btnCZ
    '
    Me.btnCZ.Image = CType(resources.GetObject("btnCZ.Image"), System.Drawing.Image)
    Me.btnCZ.Location = New System.Drawing.Point(585, 311)
    Me.btnCZ.Margin = New System.Windows.Forms.Padding(2)
    Me.btnCZ.Name = "btnCZ"
    Me.btnCZ.Size = New System.Drawing.Size(52, 40)
    Me.btnCZ.TabIndex = 5
    Me.btnCZ.UseVisualStyleBackColor = True
    '
    'lblTytul1
    '
    Me.lblTytul1.AutoSize = True
    Me.lblTytul1.BackColor = System.Drawing.Color.Transparent
    Me.lblTytul1.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.lblTytul1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.lblTytul1.Location = New System.Drawing.Point(7, 116)
    Me.lblTytul1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblTytul1.Name = "lblTytul1"
    Me.lblTytul1.Size = New System.Drawing.Size(120, 37)
    Me.lblTytul1.TabIndex = 6
    Me.lblTytul1.Text = "Label1"
    '
    'lblTytul2
    '
    Me.lblTytul2.AutoSize = True
    Me.lblTytul2.BackColor = System.Drawing.Color.Transparent
    Me.lblTytul2.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.lblTytul2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.lblTytul2.Location = New System.Drawing.Point(7, 161)
    Me.lblTytul2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblTytul2.Name = "lblTytul2"
    Me.lblTytul2.Size = New System.Drawing.Size(120, 37)
    Me.lblTytul2.TabIndex = 7
    Me.lblTytul2.Text = "Label1"
    '
    'lblTytul3
    '
    Me.lblTytul3.AutoSize = True
    Me.lblTytul3.BackColor = System.Drawing.Color.Transparent
    Me.lblTytul3.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.lblTytul3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.lblTytul3.Location = New System.Drawing.Point(7, 206)
    Me.lblTytul3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
    Me.lblTytul3.Name = "lblTytul3"
    Me.lblTytul3.Size = New System.Drawing.Size(120, 37)
    Me.lblTytul3.TabIndex = 8
    Me.lblTytul3.Text = "Label1"
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.GroupBox1.Controls.Add(Me.rbt2a)
    Me.GroupBox1.Controls.Add(Me.rbt2)
    Me.GroupBox1.Controls.Add(Me.rbt1)
    Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
    Me.GroupBox1.Location = New System.Drawing.Point(273, 269)
    Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
    Me.GroupBox1.Size = New System.Drawing.Size(135, 76)
    Me.GroupBox1.TabIndex = 9
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Blachy"
    '
    'rbt2a
    '
    Me.rbt2a.AutoSize = True
    Me.rbt2a.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.rbt2a.ForeColor = System.Drawing.Color.Blue
    Me.rbt2a.Location = New System.Drawing.Point(69, 42)
    Me.rbt2a.Margin = New System.Windows.Forms.Padding(2)
    Me.rbt2a.Name = "rbt2a"
    Me.rbt2a.Size = New System.Drawing.Size(87, 20)
    Me.rbt2a.TabIndex = 2
    Me.rbt2a.TabStop = True
    Me.rbt2a.Text = "Podwojne"
    Me.rbt2a.UseVisualStyleBackColor = True
    Me.rbt2a.Visible = False
    '
    'rbt2
    '
    Me.rbt2.AutoSize = True
    Me.rbt2.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.rbt2.ForeColor = System.Drawing.Color.Blue
    Me.rbt2.Location = New System.Drawing.Point(5, 50)
    Me.rbt2.Margin = New System.Windows.Forms.Padding(2)
    Me.rbt2.Name = "rbt2"
    Me.rbt2.Size = New System.Drawing.Size(68, 20)
    Me.rbt2.TabIndex = 1
    Me.rbt2.TabStop = True
    Me.rbt2.Text = "Perfor."
    Me.rbt2.UseVisualStyleBackColor = True
    '
    'rbt1
    '
    Me.rbt1.AutoSize = True
    Me.rbt1.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.rbt1.ForeColor = System.Drawing.Color.Blue
    Me.rbt1.Location = New System.Drawing.Point(5, 29)
    Me.rbt1.Margin = New System.Windows.Forms.Padding(2)
    Me.rbt1.Name = "rbt1"
    Me.rbt1.Size = New System.Drawing.Size(68, 20)
    Me.rbt1.TabIndex = 0
    Me.rbt1.TabStop = True
    Me.rbt1.Text = "Zwykłe"
    Me.rbt1.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.GroupBox2.Controls.Add(Me.rbt4)
    Me.GroupBox2.Controls.Add(Me.rbt3)
    Me.GroupBox2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
    Me.GroupBox2.Location = New System.Drawing.Point(422, 269)
    Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
    Me.GroupBox2.Size = New System.Drawing.Size(150, 76)
    Me.GroupBox2.TabIndex = 10
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Zadanie"
    '
    'rbt4
    '
    Me.rbt4.AutoSize = True
    Me.rbt4.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.rbt4.Location = New System.Drawing.Point(5, 53)
    Me.rbt4.Margin = New System.Windows.Forms.Padding(2)
    Me.rbt4.Name = "rbt4"
    Me.rbt4.Size = New System.Drawing.Size(90, 20)
    Me.rbt4.TabIndex = 3
    Me.rbt4.TabStop = True
    Me.rbt4.Text = "Nietypowe"
    Me.rbt4.UseVisualStyleBackColor = True
    '
    'rbt3
    '
    Me.rbt3.AutoSize = True
    Me.rbt3.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.rbt3.Location = New System.Drawing.Point(5, 31)
    Me.rbt3.Margin = New System.Windows.Forms.Padding(2)
    Me.rbt3.Name = "rbt3"
    Me.rbt3.Size = New System.Drawing.Size(74, 20)
    Me.rbt3.TabIndex = 2
    Me.rbt3.TabStop = True
    Me.rbt3.Text = "Typowe"
    Me.rbt3.UseVisualStyleBackColor = True
    '
    'btnDalej
    '
    Me.btnDalej.Location = New System.Drawing.Point(547, 370)
    Me.btnDalej.Margin = New System.Windows.Forms.Padding(2)
    Me.btnDalej.Name = "btnDalej"
    Me.btnDalej.Size = New System.Drawing.Size(90, 29)
    Me.btnDalej.TabIndex = 11
    Me.btnDalej.UseVisualStyleBackColor = True
    '
    'btnExit
    '
    Me.btnExit.Location = New System.Drawing.Point(6, 370)
    Me.btnExit.Margin = New System.Windows.Forms.Padding(2)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(90, 29)
    Me.btnExit.TabIndex = 12
    Me.btnExit.UseVisualStyleBackColor = True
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
    'btnMBL
    '
    Me.btnMBL.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.btnMBL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.btnMBL.ForeColor = System.Drawing.Color.Blue
    Me.btnMBL.Location = New System.Drawing.Point(276, 362)
    Me.btnMBL.Name = "btnMBL"
    Me.btnMBL.Size = New System.Drawing.Size(131, 57)
    Me.btnMBL.TabIndex = 13
    Me.btnMBL.Text = "Katalog łączników"
    Me.btnMBL.UseVisualStyleBackColor = False
    '
    'PictureBox1
    '
    Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
    Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
    Me.PictureBox1.InitialImage = Nothing
    Me.PictureBox1.Location = New System.Drawing.Point(645, 20)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
    Me.PictureBox1.TabIndex = 14
    Me.PictureBox1.TabStop = False
    '
    'BP7_Wita
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.BackColor = System.Drawing.Color.White
    Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
    Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.ClientSize = New System.Drawing.Size(669, 446)
    Me.ControlBox = False
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.btnMBL)
    Me.Controls.Add(Me.btnPL)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.btnDalej)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.lblTytul3)
    Me.Controls.Add(Me.lblTytul2)
    Me.Controls.Add(Me.lblTytul1)
    Me.Controls.Add(Me.btnCZ)
    Me.Controls.Add(Me.btnHU)
    Me.Controls.Add(Me.btnRU)
    Me.Controls.Add(Me.btnGB)
    Me.Controls.Add(Me.pctLogo)
    Me.DoubleBuffered = True
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.ForeColor = System.Drawing.Color.Black
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "BP7_Wita"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "   "
    CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents pctLogo As System.Windows.Forms.PictureBox
  Friend WithEvents imlLogo As System.Windows.Forms.ImageList
  Friend WithEvents btnPL As System.Windows.Forms.Button
  Friend WithEvents btnGB As System.Windows.Forms.Button
  Friend WithEvents btnRU As System.Windows.Forms.Button
  Friend WithEvents btnHU As System.Windows.Forms.Button
  Friend WithEvents btnCZ As System.Windows.Forms.Button
  Friend WithEvents lblTytul1 As System.Windows.Forms.Label
  Friend WithEvents lblTytul2 As System.Windows.Forms.Label
  Friend WithEvents lblTytul3 As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents rbt2 As System.Windows.Forms.RadioButton
  Friend WithEvents rbt1 As System.Windows.Forms.RadioButton
  Friend WithEvents rbt4 As System.Windows.Forms.RadioButton
  Friend WithEvents rbt3 As System.Windows.Forms.RadioButton
  Friend WithEvents btnDalej As System.Windows.Forms.Button
  Friend WithEvents btnExit As System.Windows.Forms.Button
  Friend WithEvents imlPrzyciski As System.Windows.Forms.ImageList
  Friend WithEvents rbt2a As System.Windows.Forms.RadioButton
  Friend WithEvents btnMBL As System.Windows.Forms.Button
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
