<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP7_Obciaz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_Obciaz))
        Me.lblNaglowek = New System.Windows.Forms.Label()
        Me.lstObc = New System.Windows.Forms.ListBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnDodaj_obc = New System.Windows.Forms.Button()
        Me.btnModyf_obc = New System.Windows.Forms.Button()
        Me.btnUsun_obc = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbtNorma2010 = New System.Windows.Forms.RadioButton()
        Me.rbtNorma2022 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.btnDodaj_Pc = New System.Windows.Forms.Button()
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.btnDalej = New System.Windows.Forms.Button()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNaglowek
        '
        Me.lblNaglowek.AutoSize = True
        Me.lblNaglowek.Font = New System.Drawing.Font("Arial", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNaglowek.ForeColor = System.Drawing.Color.Blue
        Me.lblNaglowek.Location = New System.Drawing.Point(20, 10)
        Me.lblNaglowek.Name = "lblNaglowek"
        Me.lblNaglowek.Size = New System.Drawing.Size(150, 22)
        Me.lblNaglowek.TabIndex = 0
        Me.lblNaglowek.Text = "Obciążenia belki"
        '
        'lstObc
        '
        Me.lstObc.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lstObc.IntegralHeight = False
        Me.lstObc.Location = New System.Drawing.Point(20, 40)
        Me.lstObc.Name = "lstObc"
        Me.lstObc.Size = New System.Drawing.Size(780, 124)
        Me.lstObc.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(20, 172)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(780, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(20, 252)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(180, 32)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Edycja sił skupionych"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'btnDodaj_obc
        '
        Me.btnDodaj_obc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnDodaj_obc.Location = New System.Drawing.Point(120, 252)
        Me.btnDodaj_obc.Name = "btnDodaj_obc"
        Me.btnDodaj_obc.Size = New System.Drawing.Size(180, 32)
        Me.btnDodaj_obc.TabIndex = 4
        Me.btnDodaj_obc.Text = "Dodaj obciążenie q"
        Me.btnDodaj_obc.UseVisualStyleBackColor = True
        '
        'btnModyf_obc
        '
        Me.btnModyf_obc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnModyf_obc.Location = New System.Drawing.Point(320, 252)
        Me.btnModyf_obc.Name = "btnModyf_obc"
        Me.btnModyf_obc.Size = New System.Drawing.Size(180, 32)
        Me.btnModyf_obc.TabIndex = 5
        Me.btnModyf_obc.Text = "Zmień obciążenie q"
        Me.btnModyf_obc.UseVisualStyleBackColor = True
        '
        'btnUsun_obc
        '
        Me.btnUsun_obc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUsun_obc.Location = New System.Drawing.Point(520, 252)
        Me.btnUsun_obc.Name = "btnUsun_obc"
        Me.btnUsun_obc.Size = New System.Drawing.Size(180, 32)
        Me.btnUsun_obc.TabIndex = 6
        Me.btnUsun_obc.Text = "Usuń obciążenie q"
        Me.btnUsun_obc.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rbtNorma2010)
        Me.GroupBox7.Controls.Add(Me.rbtNorma2022)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(20, 296)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(200, 52)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Norma"
        '
        'rbtNorma2010
        '
        Me.rbtNorma2010.AutoSize = True
        Me.rbtNorma2010.Location = New System.Drawing.Point(15, 21)
        Me.rbtNorma2010.Name = "rbtNorma2010"
        Me.rbtNorma2010.Size = New System.Drawing.Size(60, 20)
        Me.rbtNorma2010.TabIndex = 0
        Me.rbtNorma2010.TabStop = True
        Me.rbtNorma2010.Text = "2010"
        Me.rbtNorma2010.UseVisualStyleBackColor = True
        '
        'rbtNorma2022
        '
        Me.rbtNorma2022.AutoSize = True
        Me.rbtNorma2022.Location = New System.Drawing.Point(105, 21)
        Me.rbtNorma2022.Name = "rbtNorma2022"
        Me.rbtNorma2022.Size = New System.Drawing.Size(60, 20)
        Me.rbtNorma2022.TabIndex = 1
        Me.rbtNorma2022.TabStop = True
        Me.rbtNorma2022.Text = "2022"
        Me.rbtNorma2022.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(240, 300)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(300, 20)
        Me.RadioButton1.TabIndex = 8
        Me.RadioButton1.Text = "Wyniki dla każdego położenia siły"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(240, 324)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(300, 20)
        Me.RadioButton2.TabIndex = 9
        Me.RadioButton2.Text = "Wyniki tylko dla położenia decydującego"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'btnDodaj_Pc
        '
        Me.btnDodaj_Pc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnDodaj_Pc.Location = New System.Drawing.Point(620, 306)
        Me.btnDodaj_Pc.Name = "btnDodaj_Pc"
        Me.btnDodaj_Pc.Size = New System.Drawing.Size(180, 32)
        Me.btnDodaj_Pc.TabIndex = 10
        Me.btnDodaj_Pc.Text = "Dodaj siłę skupioną P"
        Me.btnDodaj_Pc.UseVisualStyleBackColor = True
        '
        'btnWroc
        '
        Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
        Me.btnWroc.Location = New System.Drawing.Point(20, 360)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(85, 30)
        Me.btnWroc.TabIndex = 12
        Me.btnWroc.UseVisualStyleBackColor = True
        '
        'btnDalej
        '
        Me.btnDalej.Location = New System.Drawing.Point(715, 360)
        Me.btnDalej.Name = "btnDalej"
        Me.btnDalej.Size = New System.Drawing.Size(85, 30)
        Me.btnDalej.TabIndex = 11
        Me.btnDalej.UseVisualStyleBackColor = True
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
        'BP7_Obciaz
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(820, 402)
        Me.Controls.Add(Me.lblNaglowek)
        Me.Controls.Add(Me.lstObc)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnDodaj_obc)
        Me.Controls.Add(Me.btnModyf_obc)
        Me.Controls.Add(Me.btnUsun_obc)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.btnDodaj_Pc)
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.btnDalej)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BP7_Obciaz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Obciążenia"
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNaglowek As System.Windows.Forms.Label
    Friend WithEvents lstObc As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnDodaj_obc As System.Windows.Forms.Button
    Friend WithEvents btnModyf_obc As System.Windows.Forms.Button
    Friend WithEvents btnUsun_obc As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtNorma2010 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNorma2022 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnDodaj_Pc As System.Windows.Forms.Button
    Friend WithEvents btnWroc As System.Windows.Forms.Button
    Friend WithEvents btnDalej As System.Windows.Forms.Button
    Friend WithEvents imlPrzyciski As System.Windows.Forms.ImageList
End Class
