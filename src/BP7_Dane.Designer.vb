<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP7_Dane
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_Dane))
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.rbtSchemat0 = New System.Windows.Forms.RadioButton()
    Me.rbtSchemat1 = New System.Windows.Forms.RadioButton()
    Me.rbtSchemat2 = New System.Windows.Forms.RadioButton()
    Me.rbtSchemat3 = New System.Windows.Forms.RadioButton()
    Me.rbtSchemat4 = New System.Windows.Forms.RadioButton()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.nudPrzes = New System.Windows.Forms.NumericUpDown()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.txbL = New System.Windows.Forms.TextBox()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Panel3 = New System.Windows.Forms.Panel()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.txbObcOb = New System.Windows.Forms.TextBox()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.txbObcCh = New System.Windows.Forms.TextBox()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Panel4 = New System.Windows.Forms.Panel()
    Me.GroupBox4 = New System.Windows.Forms.GroupBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.txbUgie = New System.Windows.Forms.TextBox()
    Me.btnDalej = New System.Windows.Forms.Button()
    Me.btnWroc = New System.Windows.Forms.Button()
    Me.btnExit = New System.Windows.Forms.Button()
    Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
    Me.Panel1.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.Panel3.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.Panel4.SuspendLayout()
    Me.GroupBox4.SuspendLayout()
    CType(Me.nudPrzes, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.Color.Silver
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel1.Controls.Add(Me.GroupBox1)
    Me.Panel1.Location = New System.Drawing.Point(7, 12)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(620, 92)
    Me.Panel1.TabIndex = 2
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.Color.LightGray
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Controls.Add(Me.rbtSchemat0)
    Me.GroupBox1.Controls.Add(Me.rbtSchemat1)
    Me.GroupBox1.Controls.Add(Me.rbtSchemat2)
    Me.GroupBox1.Controls.Add(Me.rbtSchemat3)
    Me.GroupBox1.Controls.Add(Me.rbtSchemat4)
    Me.GroupBox1.Location = New System.Drawing.Point(-2, -2)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(610, 97)
    Me.GroupBox1.TabIndex = 3
    Me.GroupBox1.TabStop = False
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Blue
    Me.Label1.Location = New System.Drawing.Point(6, 9)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(37, 31)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "1."
    '
    'Panel2
    '
    Me.Panel2.BackColor = System.Drawing.Color.Silver
    Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel2.Controls.Add(Me.GroupBox2)
    Me.Panel2.Location = New System.Drawing.Point(7, 113)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(620, 59)
    Me.Panel2.TabIndex = 5
    '
    'GroupBox2
    '
    Me.GroupBox2.BackColor = System.Drawing.Color.LightGray
    Me.GroupBox2.Controls.Add(Me.Label2)
    Me.GroupBox2.Controls.Add(Me.Label6)
    Me.GroupBox2.Controls.Add(Me.nudPrzes)
    Me.GroupBox2.Controls.Add(Me.Label7)
    Me.GroupBox2.Controls.Add(Me.txbL)
    Me.GroupBox2.Controls.Add(Me.Label8)
    Me.GroupBox2.Location = New System.Drawing.Point(-2, -2)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(610, 64)
    Me.GroupBox2.TabIndex = 6
    Me.GroupBox2.TabStop = False
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Blue
    Me.Label2.Location = New System.Drawing.Point(6, 9)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(37, 31)
    Me.Label2.TabIndex = 7
    Me.Label2.Text = "2."
    '
    'Panel3
    '
    Me.Panel3.BackColor = System.Drawing.Color.Silver
    Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel3.Controls.Add(Me.GroupBox3)
    Me.Panel3.Location = New System.Drawing.Point(7, 181)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(620, 92)
    Me.Panel3.TabIndex = 8
    '
    'GroupBox3
    '
    Me.GroupBox3.BackColor = System.Drawing.Color.LightGray
    Me.GroupBox3.Controls.Add(Me.Label3)
    Me.GroupBox3.Controls.Add(Me.Label9)
    Me.GroupBox3.Controls.Add(Me.txbObcOb)
    Me.GroupBox3.Controls.Add(Me.Label10)
    Me.GroupBox3.Controls.Add(Me.Label11)
    Me.GroupBox3.Controls.Add(Me.txbObcCh)
    Me.GroupBox3.Controls.Add(Me.Label12)
    Me.GroupBox3.Location = New System.Drawing.Point(-2, -2)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(610, 97)
    Me.GroupBox3.TabIndex = 9
    Me.GroupBox3.TabStop = False
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Blue
    Me.Label3.Location = New System.Drawing.Point(6, 9)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(37, 31)
    Me.Label3.TabIndex = 10
    Me.Label3.Text = "3."
    '
    'Panel4
    '
    Me.Panel4.BackColor = System.Drawing.Color.Silver
    Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel4.Controls.Add(Me.GroupBox4)
    Me.Panel4.Location = New System.Drawing.Point(7, 282)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(620, 59)
    Me.Panel4.TabIndex = 11
    '
    'GroupBox4
    '
    Me.GroupBox4.BackColor = System.Drawing.Color.LightGray
    Me.GroupBox4.Controls.Add(Me.Label4)
    Me.GroupBox4.Controls.Add(Me.Label13)
    Me.GroupBox4.Controls.Add(Me.txbUgie)
    Me.GroupBox4.Location = New System.Drawing.Point(-2, -2)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(610, 64)
    Me.GroupBox4.TabIndex = 12
    Me.GroupBox4.TabStop = False
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 19.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label4.ForeColor = System.Drawing.Color.Blue
    Me.Label4.Location = New System.Drawing.Point(6, 9)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(37, 31)
    Me.Label4.TabIndex = 13
    Me.Label4.Text = "4."
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label5.Location = New System.Drawing.Point(47, 15)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(160, 20)
    Me.Label5.TabIndex = 14
    Me.Label5.Text = "Schemat statyczny"
    '
    'rbtSchemat0
    '
    Me.rbtSchemat0.AutoSize = True
    Me.rbtSchemat0.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.rbtSchemat0.Location = New System.Drawing.Point(230, 14)
    Me.rbtSchemat0.Name = "rbtSchemat0"
    Me.rbtSchemat0.Size = New System.Drawing.Size(90, 20)
    Me.rbtSchemat0.TabIndex = 15
    Me.rbtSchemat0.TabStop = True
    Me.rbtSchemat0.Text = "1 przęsło"
    Me.rbtSchemat0.UseVisualStyleBackColor = True
    '
    'rbtSchemat1
    '
    Me.rbtSchemat1.AutoSize = True
    Me.rbtSchemat1.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.rbtSchemat1.Location = New System.Drawing.Point(350, 14)
    Me.rbtSchemat1.Name = "rbtSchemat1"
    Me.rbtSchemat1.Size = New System.Drawing.Size(90, 20)
    Me.rbtSchemat1.TabIndex = 16
    Me.rbtSchemat1.TabStop = True
    Me.rbtSchemat1.Text = "2 przęsła"
    Me.rbtSchemat1.UseVisualStyleBackColor = True
    '
    'rbtSchemat2
    '
    Me.rbtSchemat2.AutoSize = True
    Me.rbtSchemat2.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.rbtSchemat2.Location = New System.Drawing.Point(470, 14)
    Me.rbtSchemat2.Name = "rbtSchemat2"
    Me.rbtSchemat2.Size = New System.Drawing.Size(90, 20)
    Me.rbtSchemat2.TabIndex = 17
    Me.rbtSchemat2.TabStop = True
    Me.rbtSchemat2.Text = "3 przęsła"
    Me.rbtSchemat2.UseVisualStyleBackColor = True
    '
    'rbtSchemat3
    '
    Me.rbtSchemat3.AutoSize = True
    Me.rbtSchemat3.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.rbtSchemat3.Location = New System.Drawing.Point(230, 50)
    Me.rbtSchemat3.Name = "rbtSchemat3"
    Me.rbtSchemat3.Size = New System.Drawing.Size(120, 20)
    Me.rbtSchemat3.TabIndex = 18
    Me.rbtSchemat3.TabStop = True
    Me.rbtSchemat3.Text = "zakład, 1.1 L"
    Me.rbtSchemat3.UseVisualStyleBackColor = True
    '
    'rbtSchemat4
    '
    Me.rbtSchemat4.AutoSize = True
    Me.rbtSchemat4.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.rbtSchemat4.Location = New System.Drawing.Point(400, 50)
    Me.rbtSchemat4.Name = "rbtSchemat4"
    Me.rbtSchemat4.Size = New System.Drawing.Size(120, 20)
    Me.rbtSchemat4.TabIndex = 19
    Me.rbtSchemat4.TabStop = True
    Me.rbtSchemat4.Text = "zakład, 1.2 L"
    Me.rbtSchemat4.UseVisualStyleBackColor = True
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label6.Location = New System.Drawing.Point(47, 22)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(130, 20)
    Me.Label6.TabIndex = 20
    Me.Label6.Text = "Liczba przęseł"
    '
    'nudPrzes
    '
    Me.nudPrzes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.nudPrzes.Location = New System.Drawing.Point(190, 19)
    Me.nudPrzes.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
    Me.nudPrzes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.nudPrzes.Name = "nudPrzes"
    Me.nudPrzes.Size = New System.Drawing.Size(45, 26)
    Me.nudPrzes.TabIndex = 21
    Me.nudPrzes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.nudPrzes.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label7.Location = New System.Drawing.Point(280, 22)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(110, 20)
    Me.Label7.TabIndex = 22
    Me.Label7.Text = "Rozpiętość L"
    '
    'txbL
    '
    Me.txbL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.txbL.Location = New System.Drawing.Point(420, 19)
    Me.txbL.Name = "txbL"
    Me.txbL.Size = New System.Drawing.Size(70, 26)
    Me.txbL.TabIndex = 23
    Me.txbL.Text = "6000"
    Me.txbL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label8.Location = New System.Drawing.Point(495, 22)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(37, 20)
    Me.Label8.TabIndex = 24
    Me.Label8.Text = "mm"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label9.Location = New System.Drawing.Point(47, 15)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(210, 20)
    Me.Label9.TabIndex = 25
    Me.Label9.Text = "Obciążenie obliczeniowe"
    '
    'txbObcOb
    '
    Me.txbObcOb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.txbObcOb.Location = New System.Drawing.Point(330, 12)
    Me.txbObcOb.Name = "txbObcOb"
    Me.txbObcOb.Size = New System.Drawing.Size(60, 26)
    Me.txbObcOb.TabIndex = 26
    Me.txbObcOb.Text = "1.35"
    Me.txbObcOb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label10.Location = New System.Drawing.Point(395, 15)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(55, 20)
    Me.Label10.TabIndex = 27
    Me.Label10.Text = "kN/m2"
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label11.Location = New System.Drawing.Point(47, 52)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(250, 20)
    Me.Label11.TabIndex = 28
    Me.Label11.Text = "Obciążenie charakterystyczne"
    '
    'txbObcCh
    '
    Me.txbObcCh.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.txbObcCh.Location = New System.Drawing.Point(330, 49)
    Me.txbObcCh.Name = "txbObcCh"
    Me.txbObcCh.Size = New System.Drawing.Size(60, 26)
    Me.txbObcCh.TabIndex = 29
    Me.txbObcCh.Text = "1.00"
    Me.txbObcCh.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label12.Location = New System.Drawing.Point(395, 52)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(55, 20)
    Me.Label12.TabIndex = 30
    Me.Label12.Text = "kN/m2"
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label13.Location = New System.Drawing.Point(47, 22)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(200, 20)
    Me.Label13.TabIndex = 31
    Me.Label13.Text = "Ugięcie graniczne   L /"
    '
    'txbUgie
    '
    Me.txbUgie.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.txbUgie.Location = New System.Drawing.Point(330, 19)
    Me.txbUgie.Name = "txbUgie"
    Me.txbUgie.Size = New System.Drawing.Size(60, 26)
    Me.txbUgie.TabIndex = 32
    Me.txbUgie.Text = "200"
    Me.txbUgie.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'btnDalej
    '
    Me.btnDalej.Location = New System.Drawing.Point(532, 356)
    Me.btnDalej.Name = "btnDalej"
    Me.btnDalej.Size = New System.Drawing.Size(85, 30)
    Me.btnDalej.TabIndex = 33
    Me.btnDalej.UseVisualStyleBackColor = True
    '
    'btnWroc
    '
    Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
    Me.btnWroc.Location = New System.Drawing.Point(5, 350)
    Me.btnWroc.Name = "btnWroc"
    Me.btnWroc.Size = New System.Drawing.Size(85, 30)
    Me.btnWroc.TabIndex = 34
    Me.btnWroc.UseVisualStyleBackColor = True
    '
    'btnExit
    '
    Me.btnExit.Location = New System.Drawing.Point(3, 386)
    Me.btnExit.Name = "btnExit"
    Me.btnExit.Size = New System.Drawing.Size(85, 30)
    Me.btnExit.TabIndex = 35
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
    'BP7_Dane
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.ClientSize = New System.Drawing.Size(629, 425)
    Me.ControlBox = False
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.Panel4)
    Me.Controls.Add(Me.Panel3)
    Me.Controls.Add(Me.Panel2)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.btnWroc)
    Me.Controls.Add(Me.btnDalej)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.ForeColor = System.Drawing.Color.Black
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "BP7_Dane"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Panel1.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.Panel2.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.Panel3.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.Panel4.ResumeLayout(False)
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    CType(Me.nudPrzes, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents rbtSchemat0 As System.Windows.Forms.RadioButton
  Friend WithEvents rbtSchemat1 As System.Windows.Forms.RadioButton
  Friend WithEvents rbtSchemat2 As System.Windows.Forms.RadioButton
  Friend WithEvents rbtSchemat3 As System.Windows.Forms.RadioButton
  Friend WithEvents rbtSchemat4 As System.Windows.Forms.RadioButton
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents nudPrzes As System.Windows.Forms.NumericUpDown
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents txbL As System.Windows.Forms.TextBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents txbObcOb As System.Windows.Forms.TextBox
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents txbObcCh As System.Windows.Forms.TextBox
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents Panel4 As System.Windows.Forms.Panel
  Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents txbUgie As System.Windows.Forms.TextBox
  Friend WithEvents btnDalej As System.Windows.Forms.Button
  Friend WithEvents btnWroc As System.Windows.Forms.Button
  Friend WithEvents btnExit As System.Windows.Forms.Button
  Friend WithEvents imlPrzyciski As System.Windows.Forms.ImageList
End Class
