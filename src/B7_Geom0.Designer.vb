<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class B7_Geom0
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(B7_Geom0))
        Me.btnDalej = New System.Windows.Forms.Button()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txbL1 = New System.Windows.Forms.TextBox()
        Me.txbL2 = New System.Windows.Forms.TextBox()
        Me.txbL3 = New System.Windows.Forms.TextBox()
        Me.txbL4 = New System.Windows.Forms.TextBox()
        Me.txbL5 = New System.Windows.Forms.TextBox()
        Me.txbL6 = New System.Windows.Forms.TextBox()
        Me.txbL7 = New System.Windows.Forms.TextBox()
        Me.lblL1 = New System.Windows.Forms.Label()
        Me.lblL2 = New System.Windows.Forms.Label()
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.lblL3 = New System.Windows.Forms.Label()
        Me.lblL4 = New System.Windows.Forms.Label()
        Me.lblL5 = New System.Windows.Forms.Label()
        Me.lblL6 = New System.Windows.Forms.Label()
        Me.lblL7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbL8 = New System.Windows.Forms.RadioButton()
        Me.rbL7 = New System.Windows.Forms.RadioButton()
        Me.rbL6 = New System.Windows.Forms.RadioButton()
        Me.rbL5 = New System.Windows.Forms.RadioButton()
        Me.rbL4 = New System.Windows.Forms.RadioButton()
        Me.rbL3 = New System.Windows.Forms.RadioButton()
        Me.rbL2 = New System.Windows.Forms.RadioButton()
        Me.rbL1 = New System.Windows.Forms.RadioButton()
        Me.btnZmienL = New System.Windows.Forms.Button()
        Me.btnZmienP = New System.Windows.Forms.Button()
        Me.lblL8 = New System.Windows.Forms.Label()
        Me.txbL8 = New System.Windows.Forms.TextBox()
        Me.btnDodajZ = New System.Windows.Forms.Button()
        Me.btnUsunZ = New System.Windows.Forms.Button()
        Me.btnWzmoP = New System.Windows.Forms.Button()
        Me.lblGrub = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnUsunWZ = New System.Windows.Forms.Button()
        Me.btnUsunWP = New System.Windows.Forms.Button()
        Me.btnUsunWWP = New System.Windows.Forms.Button()
        Me.btnNewGeo = New System.Windows.Forms.Button()
        Me.btnOdswiez = New System.Windows.Forms.Button()
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.L_1 = New System.Windows.Forms.Label()
        Me.L_2 = New System.Windows.Forms.Label()
        Me.L_3 = New System.Windows.Forms.Label()
        Me.L_4 = New System.Windows.Forms.Label()
        Me.P_1 = New System.Windows.Forms.Label()
        Me.P_2 = New System.Windows.Forms.Label()
        Me.P_3 = New System.Windows.Forms.Label()
        Me.P_4 = New System.Windows.Forms.Label()
        Me.btnDodajWZ = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDalej
        '
        Me.btnDalej.Location = New System.Drawing.Point(858, 366)
        Me.btnDalej.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDalej.Name = "btnDalej"
        Me.btnDalej.Size = New System.Drawing.Size(90, 29)
        Me.btnDalej.TabIndex = 0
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
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 41)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(277, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Liczba przęseł (prętów)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 66)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 20)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Rozpiętosci:"
        '
        'txbL1
        '
        Me.txbL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txbL1.Location = New System.Drawing.Point(70, 94)
        Me.txbL1.Margin = New System.Windows.Forms.Padding(2)
        Me.txbL1.Name = "txbL1"
        Me.txbL1.Size = New System.Drawing.Size(54, 21)
        Me.txbL1.TabIndex = 4
        Me.txbL1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txbL2
        '
        Me.txbL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txbL2.Location = New System.Drawing.Point(190, 94)
        Me.txbL2.Margin = New System.Windows.Forms.Padding(2)
        Me.txbL2.Name = "txbL2"
        Me.txbL2.Size = New System.Drawing.Size(54, 21)
        Me.txbL2.TabIndex = 5
        Me.txbL2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txbL3
        '
        Me.txbL3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txbL3.Location = New System.Drawing.Point(310, 93)
        Me.txbL3.Margin = New System.Windows.Forms.Padding(2)
        Me.txbL3.Name = "txbL3"
        Me.txbL3.Size = New System.Drawing.Size(54, 21)
        Me.txbL3.TabIndex = 6
        Me.txbL3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txbL4
        '
        Me.txbL4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txbL4.Location = New System.Drawing.Point(430, 94)
        Me.txbL4.Margin = New System.Windows.Forms.Padding(2)
        Me.txbL4.Name = "txbL4"
        Me.txbL4.Size = New System.Drawing.Size(54, 21)
        Me.txbL4.TabIndex = 7
        Me.txbL4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txbL5
        '
        Me.txbL5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txbL5.Location = New System.Drawing.Point(557, 93)
        Me.txbL5.Margin = New System.Windows.Forms.Padding(2)
        Me.txbL5.Name = "txbL5"
        Me.txbL5.Size = New System.Drawing.Size(54, 21)
        Me.txbL5.TabIndex = 8
        Me.txbL5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txbL6
        '
        Me.txbL6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txbL6.Location = New System.Drawing.Point(679, 94)
        Me.txbL6.Margin = New System.Windows.Forms.Padding(2)
        Me.txbL6.Name = "txbL6"
        Me.txbL6.Size = New System.Drawing.Size(54, 21)
        Me.txbL6.TabIndex = 9
        Me.txbL6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txbL7
        '
        Me.txbL7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txbL7.Location = New System.Drawing.Point(804, 93)
        Me.txbL7.Margin = New System.Windows.Forms.Padding(2)
        Me.txbL7.Name = "txbL7"
        Me.txbL7.Size = New System.Drawing.Size(54, 21)
        Me.txbL7.TabIndex = 10
        Me.txbL7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblL1
        '
        Me.lblL1.AutoSize = True
        Me.lblL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL1.Location = New System.Drawing.Point(22, 94)
        Me.lblL1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.Size = New System.Drawing.Size(44, 20)
        Me.lblL1.TabIndex = 19
        Me.lblL1.Text = "L1 ="
        '
        'lblL2
        '
        Me.lblL2.AutoSize = True
        Me.lblL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL2.Location = New System.Drawing.Point(142, 94)
        Me.lblL2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblL2.Name = "lblL2"
        Me.lblL2.Size = New System.Drawing.Size(44, 20)
        Me.lblL2.TabIndex = 20
        Me.lblL2.Text = "L2 ="
        '
        'lblIdent
        '
        Me.lblIdent.AutoSize = True
        Me.lblIdent.Font = New System.Drawing.Font("Arial", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIdent.ForeColor = System.Drawing.Color.Blue
        Me.lblIdent.Location = New System.Drawing.Point(24, 7)
        Me.lblIdent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIdent.Name = "lblIdent"
        Me.lblIdent.Size = New System.Drawing.Size(32, 22)
        Me.lblIdent.TabIndex = 28
        Me.lblIdent.Text = "L1"
        '
        'lblL3
        '
        Me.lblL3.AutoSize = True
        Me.lblL3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL3.Location = New System.Drawing.Point(262, 94)
        Me.lblL3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblL3.Name = "lblL3"
        Me.lblL3.Size = New System.Drawing.Size(44, 20)
        Me.lblL3.TabIndex = 21
        Me.lblL3.Text = "L3 ="
        '
        'lblL4
        '
        Me.lblL4.AutoSize = True
        Me.lblL4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL4.Location = New System.Drawing.Point(382, 94)
        Me.lblL4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblL4.Name = "lblL4"
        Me.lblL4.Size = New System.Drawing.Size(44, 20)
        Me.lblL4.TabIndex = 22
        Me.lblL4.Text = "L4 ="
        '
        'lblL5
        '
        Me.lblL5.AutoSize = True
        Me.lblL5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL5.Location = New System.Drawing.Point(502, 94)
        Me.lblL5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblL5.Name = "lblL5"
        Me.lblL5.Size = New System.Drawing.Size(44, 20)
        Me.lblL5.TabIndex = 23
        Me.lblL5.Text = "L5 ="
        '
        'lblL6
        '
        Me.lblL6.AutoSize = True
        Me.lblL6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL6.Location = New System.Drawing.Point(622, 94)
        Me.lblL6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblL6.Name = "lblL6"
        Me.lblL6.Size = New System.Drawing.Size(44, 20)
        Me.lblL6.TabIndex = 24
        Me.lblL6.Text = "L6 ="
        '
        'lblL7
        '
        Me.lblL7.AutoSize = True
        Me.lblL7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL7.Location = New System.Drawing.Point(742, 94)
        Me.lblL7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblL7.Name = "lblL7"
        Me.lblL7.Size = New System.Drawing.Size(44, 20)
        Me.lblL7.TabIndex = 25
        Me.lblL7.Text = "L7 ="
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.rbL8)
        Me.GroupBox1.Controls.Add(Me.rbL7)
        Me.GroupBox1.Controls.Add(Me.rbL6)
        Me.GroupBox1.Controls.Add(Me.rbL5)
        Me.GroupBox1.Controls.Add(Me.rbL4)
        Me.GroupBox1.Controls.Add(Me.rbL3)
        Me.GroupBox1.Controls.Add(Me.rbL2)
        Me.GroupBox1.Controls.Add(Me.rbL1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox1.Location = New System.Drawing.Point(299, 31)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(410, 44)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'rbL8
        '
        Me.rbL8.AutoSize = True
        Me.rbL8.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbL8.ForeColor = System.Drawing.Color.Black
        Me.rbL8.Location = New System.Drawing.Point(350, 12)
        Me.rbL8.Margin = New System.Windows.Forms.Padding(2)
        Me.rbL8.Name = "rbL8"
        Me.rbL8.Size = New System.Drawing.Size(34, 20)
        Me.rbL8.TabIndex = 7
        Me.rbL8.TabStop = True
        Me.rbL8.Text = "8"
        Me.rbL8.UseVisualStyleBackColor = True
        '
        'rbL7
        '
        Me.rbL7.AutoSize = True
        Me.rbL7.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbL7.ForeColor = System.Drawing.Color.Black
        Me.rbL7.Location = New System.Drawing.Point(304, 12)
        Me.rbL7.Margin = New System.Windows.Forms.Padding(2)
        Me.rbL7.Name = "rbL7"
        Me.rbL7.Size = New System.Drawing.Size(34, 20)
        Me.rbL7.TabIndex = 6
        Me.rbL7.TabStop = True
        Me.rbL7.Text = "7"
        Me.rbL7.UseVisualStyleBackColor = True
        '
        'rbL6
        '
        Me.rbL6.AutoSize = True
        Me.rbL6.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbL6.ForeColor = System.Drawing.Color.Black
        Me.rbL6.Location = New System.Drawing.Point(258, 12)
        Me.rbL6.Margin = New System.Windows.Forms.Padding(2)
        Me.rbL6.Name = "rbL6"
        Me.rbL6.Size = New System.Drawing.Size(34, 20)
        Me.rbL6.TabIndex = 5
        Me.rbL6.TabStop = True
        Me.rbL6.Text = "6"
        Me.rbL6.UseVisualStyleBackColor = True
        '
        'rbL5
        '
        Me.rbL5.AutoSize = True
        Me.rbL5.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbL5.ForeColor = System.Drawing.Color.Black
        Me.rbL5.Location = New System.Drawing.Point(211, 12)
        Me.rbL5.Margin = New System.Windows.Forms.Padding(2)
        Me.rbL5.Name = "rbL5"
        Me.rbL5.Size = New System.Drawing.Size(34, 20)
        Me.rbL5.TabIndex = 4
        Me.rbL5.TabStop = True
        Me.rbL5.Text = "5"
        Me.rbL5.UseVisualStyleBackColor = True
        '
        'rbL4
        '
        Me.rbL4.AutoSize = True
        Me.rbL4.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbL4.ForeColor = System.Drawing.Color.Black
        Me.rbL4.Location = New System.Drawing.Point(165, 12)
        Me.rbL4.Margin = New System.Windows.Forms.Padding(2)
        Me.rbL4.Name = "rbL4"
        Me.rbL4.Size = New System.Drawing.Size(34, 20)
        Me.rbL4.TabIndex = 3
        Me.rbL4.TabStop = True
        Me.rbL4.Text = "4"
        Me.rbL4.UseVisualStyleBackColor = True
        '
        'rbL3
        '
        Me.rbL3.AutoSize = True
        Me.rbL3.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbL3.ForeColor = System.Drawing.Color.Black
        Me.rbL3.Location = New System.Drawing.Point(118, 12)
        Me.rbL3.Margin = New System.Windows.Forms.Padding(2)
        Me.rbL3.Name = "rbL3"
        Me.rbL3.Size = New System.Drawing.Size(34, 20)
        Me.rbL3.TabIndex = 2
        Me.rbL3.TabStop = True
        Me.rbL3.Text = "3"
        Me.rbL3.UseVisualStyleBackColor = True
        '
        'rbL2
        '
        Me.rbL2.AutoSize = True
        Me.rbL2.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbL2.ForeColor = System.Drawing.Color.Black
        Me.rbL2.Location = New System.Drawing.Point(72, 12)
        Me.rbL2.Margin = New System.Windows.Forms.Padding(2)
        Me.rbL2.Name = "rbL2"
        Me.rbL2.Size = New System.Drawing.Size(34, 20)
        Me.rbL2.TabIndex = 1
        Me.rbL2.TabStop = True
        Me.rbL2.Text = "2"
        Me.rbL2.UseVisualStyleBackColor = True
        '
        'rbL1
        '
        Me.rbL1.AutoSize = True
        Me.rbL1.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbL1.ForeColor = System.Drawing.Color.Black
        Me.rbL1.Location = New System.Drawing.Point(26, 12)
        Me.rbL1.Margin = New System.Windows.Forms.Padding(2)
        Me.rbL1.Name = "rbL1"
        Me.rbL1.Size = New System.Drawing.Size(34, 20)
        Me.rbL1.TabIndex = 0
        Me.rbL1.TabStop = True
        Me.rbL1.Text = "1"
        Me.rbL1.UseVisualStyleBackColor = True
        '
        'btnZmienL
        '
        Me.btnZmienL.AutoEllipsis = True
        Me.btnZmienL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnZmienL.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnZmienL.ForeColor = System.Drawing.Color.Black
        Me.btnZmienL.Location = New System.Drawing.Point(3, 136)
        Me.btnZmienL.Margin = New System.Windows.Forms.Padding(2)
        Me.btnZmienL.Name = "btnZmienL"
        Me.btnZmienL.Size = New System.Drawing.Size(120, 45)
        Me.btnZmienL.TabIndex = 12
        Me.btnZmienL.Text = "ZmieńL"
        Me.btnZmienL.UseVisualStyleBackColor = True
        '
        'btnZmienP
        '
        Me.btnZmienP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnZmienP.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnZmienP.ForeColor = System.Drawing.Color.Black
        Me.btnZmienP.Location = New System.Drawing.Point(872, 136)
        Me.btnZmienP.Margin = New System.Windows.Forms.Padding(2)
        Me.btnZmienP.Name = "btnZmienP"
        Me.btnZmienP.Size = New System.Drawing.Size(120, 45)
        Me.btnZmienP.TabIndex = 13
        Me.btnZmienP.Text = "ZmieńP"
        Me.btnZmienP.UseVisualStyleBackColor = True
        '
        'lblL8
        '
        Me.lblL8.AutoSize = True
        Me.lblL8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblL8.Location = New System.Drawing.Point(862, 94)
        Me.lblL8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblL8.Name = "lblL8"
        Me.lblL8.Size = New System.Drawing.Size(44, 20)
        Me.lblL8.TabIndex = 26
        Me.lblL8.Text = "L8 ="
        '
        'txbL8
        '
        Me.txbL8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txbL8.Location = New System.Drawing.Point(918, 93)
        Me.txbL8.Margin = New System.Windows.Forms.Padding(2)
        Me.txbL8.Name = "txbL8"
        Me.txbL8.Size = New System.Drawing.Size(54, 21)
        Me.txbL8.TabIndex = 11
        Me.txbL8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnDodajZ
        '
        Me.btnDodajZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnDodajZ.Location = New System.Drawing.Point(210, 135)
        Me.btnDodajZ.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDodajZ.Name = "btnDodajZ"
        Me.btnDodajZ.Size = New System.Drawing.Size(176, 29)
        Me.btnDodajZ.TabIndex = 14
        Me.btnDodajZ.Text = "Dodaj zaklad"
        Me.btnDodajZ.UseVisualStyleBackColor = True
        '
        'btnUsunZ
        '
        Me.btnUsunZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUsunZ.Location = New System.Drawing.Point(129, 168)
        Me.btnUsunZ.Margin = New System.Windows.Forms.Padding(2)
        Me.btnUsunZ.Name = "btnUsunZ"
        Me.btnUsunZ.Size = New System.Drawing.Size(172, 41)
        Me.btnUsunZ.TabIndex = 15
        Me.btnUsunZ.Text = "Usuń zakład"
        Me.btnUsunZ.UseVisualStyleBackColor = True
        '
        'btnWzmoP
        '
        Me.btnWzmoP.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnWzmoP.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnWzmoP.Location = New System.Drawing.Point(541, 135)
        Me.btnWzmoP.Margin = New System.Windows.Forms.Padding(2)
        Me.btnWzmoP.Name = "btnWzmoP"
        Me.btnWzmoP.Size = New System.Drawing.Size(245, 29)
        Me.btnWzmoP.TabIndex = 16
        Me.btnWzmoP.Text = "Wzmocnienie/osłabienie przęsła"
        Me.btnWzmoP.UseVisualStyleBackColor = True
        '
        'lblGrub
        '
        Me.lblGrub.AutoSize = True
        Me.lblGrub.Font = New System.Drawing.Font("Arial", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGrub.ForeColor = System.Drawing.Color.Blue
        Me.lblGrub.Location = New System.Drawing.Point(186, 7)
        Me.lblGrub.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGrub.Name = "lblGrub"
        Me.lblGrub.Size = New System.Drawing.Size(31, 22)
        Me.lblGrub.TabIndex = 29
        Me.lblGrub.Text = "t ="
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Blue
        Me.lblTotal.Location = New System.Drawing.Point(667, 7)
        Me.lblTotal.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(50, 22)
        Me.lblTotal.TabIndex = 30
        Me.lblTotal.Text = "Total"
        '
        'btnUsunWZ
        '
        Me.btnUsunWZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUsunWZ.Location = New System.Drawing.Point(305, 168)
        Me.btnUsunWZ.Margin = New System.Windows.Forms.Padding(2)
        Me.btnUsunWZ.Name = "btnUsunWZ"
        Me.btnUsunWZ.Size = New System.Drawing.Size(172, 41)
        Me.btnUsunWZ.TabIndex = 31
        Me.btnUsunWZ.Text = "Usuń wszystkie zakłady"
        Me.btnUsunWZ.UseVisualStyleBackColor = True
        '
        'btnUsunWP
        '
        Me.btnUsunWP.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUsunWP.Location = New System.Drawing.Point(492, 168)
        Me.btnUsunWP.Margin = New System.Windows.Forms.Padding(2)
        Me.btnUsunWP.Name = "btnUsunWP"
        Me.btnUsunWP.Size = New System.Drawing.Size(184, 41)
        Me.btnUsunWP.TabIndex = 32
        Me.btnUsunWP.Text = "Usuń wzmocnienie/osłabienie"
        Me.btnUsunWP.UseVisualStyleBackColor = True
        '
        'btnUsunWWP
        '
        Me.btnUsunWWP.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnUsunWWP.Location = New System.Drawing.Point(686, 168)
        Me.btnUsunWWP.Margin = New System.Windows.Forms.Padding(2)
        Me.btnUsunWWP.Name = "btnUsunWWP"
        Me.btnUsunWWP.Size = New System.Drawing.Size(171, 41)
        Me.btnUsunWWP.TabIndex = 33
        Me.btnUsunWWP.Text = "Usun wszystkie wzmocnienia"
        Me.btnUsunWWP.UseVisualStyleBackColor = True
        '
        'btnNewGeo
        '
        Me.btnNewGeo.Image = CType(resources.GetObject("btnNewGeo.Image"), System.Drawing.Image)
        Me.btnNewGeo.Location = New System.Drawing.Point(874, 0)
        Me.btnNewGeo.Margin = New System.Windows.Forms.Padding(2)
        Me.btnNewGeo.Name = "btnNewGeo"
        Me.btnNewGeo.Size = New System.Drawing.Size(51, 51)
        Me.btnNewGeo.TabIndex = 17
        Me.btnNewGeo.UseVisualStyleBackColor = True
        '
        'btnOdswiez
        '
        Me.btnOdswiez.Image = CType(resources.GetObject("btnOdswiez.Image"), System.Drawing.Image)
        Me.btnOdswiez.Location = New System.Drawing.Point(930, 0)
        Me.btnOdswiez.Margin = New System.Windows.Forms.Padding(2)
        Me.btnOdswiez.Name = "btnOdswiez"
        Me.btnOdswiez.Size = New System.Drawing.Size(51, 51)
        Me.btnOdswiez.TabIndex = 18
        Me.btnOdswiez.UseVisualStyleBackColor = True
        '
        'btnWroc
        '
        Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
        Me.btnWroc.Location = New System.Drawing.Point(23, 378)
        Me.btnWroc.Margin = New System.Windows.Forms.Padding(2)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(90, 29)
        Me.btnWroc.TabIndex = 1
        Me.btnWroc.UseVisualStyleBackColor = True
        '
        'L_1
        '
        Me.L_1.Image = CType(resources.GetObject("L_1.Image"), System.Drawing.Image)
        Me.L_1.Location = New System.Drawing.Point(23, 181)
        Me.L_1.Name = "L_1"
        Me.L_1.Size = New System.Drawing.Size(80, 20)
        Me.L_1.TabIndex = 1
        '
        'L_2
        '
        Me.L_2.Image = CType(resources.GetObject("L_2.Image"), System.Drawing.Image)
        Me.L_2.Location = New System.Drawing.Point(23, 205)
        Me.L_2.Name = "L_2"
        Me.L_2.Size = New System.Drawing.Size(80, 20)
        Me.L_2.TabIndex = 2
        '
        'L_3
        '
        Me.L_3.Image = CType(resources.GetObject("L_3.Image"), System.Drawing.Image)
        Me.L_3.Location = New System.Drawing.Point(23, 229)
        Me.L_3.Name = "L_3"
        Me.L_3.Size = New System.Drawing.Size(80, 20)
        Me.L_3.TabIndex = 3
        '
        'L_4
        '
        Me.L_4.Image = CType(resources.GetObject("L_4.Image"), System.Drawing.Image)
        Me.L_4.Location = New System.Drawing.Point(23, 253)
        Me.L_4.Name = "L_4"
        Me.L_4.Size = New System.Drawing.Size(80, 20)
        Me.L_4.TabIndex = 4
        '
        'P_1
        '
        Me.P_1.Image = CType(resources.GetObject("P_1.Image"), System.Drawing.Image)
        Me.P_1.Location = New System.Drawing.Point(873, 180)
        Me.P_1.Name = "P_1"
        Me.P_1.Size = New System.Drawing.Size(80, 20)
        Me.P_1.TabIndex = 1
        '
        'P_2
        '
        Me.P_2.Image = CType(resources.GetObject("P_2.Image"), System.Drawing.Image)
        Me.P_2.Location = New System.Drawing.Point(874, 205)
        Me.P_2.Name = "P_2"
        Me.P_2.Size = New System.Drawing.Size(80, 20)
        Me.P_2.TabIndex = 2
        '
        'P_3
        '
        Me.P_3.Image = CType(resources.GetObject("P_3.Image"), System.Drawing.Image)
        Me.P_3.Location = New System.Drawing.Point(874, 230)
        Me.P_3.Name = "P_3"
        Me.P_3.Size = New System.Drawing.Size(80, 20)
        Me.P_3.TabIndex = 3
        '
        'P_4
        '
        Me.P_4.Image = CType(resources.GetObject("P_4.Image"), System.Drawing.Image)
        Me.P_4.Location = New System.Drawing.Point(873, 255)
        Me.P_4.Name = "P_4"
        Me.P_4.Size = New System.Drawing.Size(80, 20)
        Me.P_4.TabIndex = 4
        '
        'btnDodajWZ
        '
        Me.btnDodajWZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnDodajWZ.Location = New System.Drawing.Point(309, 169)
        Me.btnDodajWZ.Name = "btnDodajWZ"
        Me.btnDodajWZ.Size = New System.Drawing.Size(172, 41)
        Me.btnDodajWZ.TabIndex = 34
        Me.btnDodajWZ.Text = "Dodaj wszystkie zakłady"
        Me.btnDodajWZ.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(8, 116)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(167, 17)
        Me.CheckBox1.TabIndex = 35
        Me.CheckBox1.Text = "Nie powielać L1 na pozostałe"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 4000
        '
        'B7_Geom0
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(999, 418)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.btnDodajWZ)
        Me.Controls.Add(Me.P_4)
        Me.Controls.Add(Me.P_3)
        Me.Controls.Add(Me.P_2)
        Me.Controls.Add(Me.P_1)
        Me.Controls.Add(Me.L_4)
        Me.Controls.Add(Me.L_3)
        Me.Controls.Add(Me.L_2)
        Me.Controls.Add(Me.L_1)
        Me.Controls.Add(Me.btnUsunWWP)
        Me.Controls.Add(Me.btnUsunWP)
        Me.Controls.Add(Me.btnUsunWZ)
        Me.Controls.Add(Me.btnNewGeo)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblGrub)
        Me.Controls.Add(Me.btnOdswiez)
        Me.Controls.Add(Me.btnWzmoP)
        Me.Controls.Add(Me.btnUsunZ)
        Me.Controls.Add(Me.btnDodajZ)
        Me.Controls.Add(Me.lblL8)
        Me.Controls.Add(Me.txbL8)
        Me.Controls.Add(Me.btnZmienP)
        Me.Controls.Add(Me.btnZmienL)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblL7)
        Me.Controls.Add(Me.lblL6)
        Me.Controls.Add(Me.lblL5)
        Me.Controls.Add(Me.lblL4)
        Me.Controls.Add(Me.lblL3)
        Me.Controls.Add(Me.lblIdent)
        Me.Controls.Add(Me.lblL2)
        Me.Controls.Add(Me.lblL1)
        Me.Controls.Add(Me.txbL7)
        Me.Controls.Add(Me.txbL6)
        Me.Controls.Add(Me.txbL5)
        Me.Controls.Add(Me.txbL4)
        Me.Controls.Add(Me.txbL3)
        Me.Controls.Add(Me.txbL2)
        Me.Controls.Add(Me.txbL1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.btnDalej)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "B7_Geom0"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "B7_Geom0"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDalej As Button
    Friend WithEvents btnWroc As Button
    Friend WithEvents imlPrzyciski As ImageList
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txbL1 As TextBox
    Friend WithEvents txbL2 As TextBox
    Friend WithEvents txbL3 As TextBox
    Friend WithEvents txbL4 As TextBox
    Friend WithEvents txbL5 As TextBox
    Friend WithEvents txbL6 As TextBox
    Friend WithEvents txbL7 As TextBox
    Friend WithEvents lblL1 As Label
    Friend WithEvents lblL2 As Label
    Friend WithEvents lblIdent As Label
    Friend WithEvents lblL3 As Label
    Friend WithEvents lblL4 As Label
    Friend WithEvents lblL5 As Label
    Friend WithEvents lblL6 As Label
    Friend WithEvents lblL7 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rbL7 As RadioButton
    Friend WithEvents rbL6 As RadioButton
    Friend WithEvents rbL5 As RadioButton
    Friend WithEvents rbL4 As RadioButton
    Friend WithEvents rbL3 As RadioButton
    Friend WithEvents rbL2 As RadioButton
    Friend WithEvents rbL1 As RadioButton
    Friend WithEvents btnZmienL As Button
    Friend WithEvents btnZmienP As Button
    Friend WithEvents rbL8 As RadioButton
    Friend WithEvents lblL8 As Label
    Friend WithEvents txbL8 As TextBox
    Friend WithEvents btnDodajZ As Button
    Friend WithEvents btnUsunZ As Button
    Friend WithEvents btnWzmoP As Button
    Friend WithEvents btnOdswiez As Button
    Friend WithEvents lblGrub As Label
    Friend WithEvents lblTotal As Label
    Friend WithEvents btnNewGeo As Button
    Friend WithEvents btnUsunWZ As Button
    Friend WithEvents btnUsunWP As Button
    Friend WithEvents btnUsunWWP As Button
    Friend WithEvents L_1 As Label
    Friend WithEvents L_2 As Label
    Friend WithEvents L_3 As Label
    Friend WithEvents L_4 As Label
    Friend WithEvents P_1 As Label
    Friend WithEvents P_2 As Label
    Friend WithEvents P_3 As Label
    Friend WithEvents P_4 As Label
    Friend WithEvents btnDodajWZ As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Timer1 As Timer
End Class
