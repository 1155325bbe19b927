<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP7_WzmocPr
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_WzmocPr))
        Me.lblNrprzes = New System.Windows.Forms.Label()
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.btnDalej = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtGrubsza = New System.Windows.Forms.RadioButton()
        Me.rbtDruga = New System.Windows.Forms.RadioButton()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        Me.lblIdent = New System.Windows.Forms.Label()
        Me.cmbGrubosci = New System.Windows.Forms.ComboBox()
        Me.lblGrubo = New System.Windows.Forms.Label()
        Me.grbDodanw = New System.Windows.Forms.GroupBox()
        Me.rbt4 = New System.Windows.Forms.RadioButton()
        Me.rbt3 = New System.Windows.Forms.RadioButton()
        Me.rbt2 = New System.Windows.Forms.RadioButton()
        Me.rbt1 = New System.Windows.Forms.RadioButton()
        Me.lblDetale = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.grbDodanw.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNrprzes
        '
        Me.lblNrprzes.AutoSize = True
        Me.lblNrprzes.Font = New System.Drawing.Font("Arial", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNrprzes.ForeColor = System.Drawing.Color.Blue
        Me.lblNrprzes.Location = New System.Drawing.Point(12, 63)
        Me.lblNrprzes.Name = "lblNrprzes"
        Me.lblNrprzes.Size = New System.Drawing.Size(218, 22)
        Me.lblNrprzes.TabIndex = 20
        Me.lblNrprzes.Text = "Nr edytowanego przęsła "
        Me.lblNrprzes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnWroc
        '
        Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
        Me.btnWroc.Location = New System.Drawing.Point(12, 294)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(85, 30)
        Me.btnWroc.TabIndex = 19
        Me.btnWroc.UseVisualStyleBackColor = True
        '
        'btnDalej
        '
        Me.btnDalej.Location = New System.Drawing.Point(409, 294)
        Me.btnDalej.Name = "btnDalej"
        Me.btnDalej.Size = New System.Drawing.Size(85, 30)
        Me.btnDalej.TabIndex = 17
        Me.btnDalej.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Silver
        Me.GroupBox1.Controls.Add(Me.rbtGrubsza)
        Me.GroupBox1.Controls.Add(Me.rbtDruga)
        Me.GroupBox1.Location = New System.Drawing.Point(55, 113)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(449, 70)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        '
        'rbtGrubsza
        '
        Me.rbtGrubsza.AutoSize = True
        Me.rbtGrubsza.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Bold)
        Me.rbtGrubsza.Location = New System.Drawing.Point(219, 23)
        Me.rbtGrubsza.Name = "rbtGrubsza"
        Me.rbtGrubsza.Size = New System.Drawing.Size(144, 22)
        Me.rbtGrubsza.TabIndex = 1
        Me.rbtGrubsza.TabStop = True
        Me.rbtGrubsza.Text = "Zwiększ grubość"
        Me.rbtGrubsza.UseVisualStyleBackColor = True
        '
        'rbtDruga
        '
        Me.rbtDruga.AutoSize = True
        Me.rbtDruga.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rbtDruga.ForeColor = System.Drawing.Color.Black
        Me.rbtDruga.Location = New System.Drawing.Point(16, 23)
        Me.rbtDruga.Name = "rbtDruga"
        Me.rbtDruga.Size = New System.Drawing.Size(118, 22)
        Me.rbtDruga.TabIndex = 0
        Me.rbtDruga.TabStop = True
        Me.rbtDruga.Text = "Dodaj blachę"
        Me.rbtDruga.UseVisualStyleBackColor = True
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
        'lblIdent
        '
        Me.lblIdent.AutoSize = True
        Me.lblIdent.Font = New System.Drawing.Font("Arial", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIdent.ForeColor = System.Drawing.Color.Blue
        Me.lblIdent.Location = New System.Drawing.Point(21, 12)
        Me.lblIdent.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIdent.Name = "lblIdent"
        Me.lblIdent.Size = New System.Drawing.Size(32, 22)
        Me.lblIdent.TabIndex = 28
        Me.lblIdent.Text = "L1"
        '
        'cmbGrubosci
        '
        Me.cmbGrubosci.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrubosci.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbGrubosci.FormattingEnabled = True
        Me.cmbGrubosci.Location = New System.Drawing.Point(409, 202)
        Me.cmbGrubosci.Name = "cmbGrubosci"
        Me.cmbGrubosci.Size = New System.Drawing.Size(95, 28)
        Me.cmbGrubosci.TabIndex = 29
        '
        'lblGrubo
        '
        Me.lblGrubo.AutoSize = True
        Me.lblGrubo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblGrubo.ForeColor = System.Drawing.Color.Blue
        Me.lblGrubo.Location = New System.Drawing.Point(55, 205)
        Me.lblGrubo.Name = "lblGrubo"
        Me.lblGrubo.Size = New System.Drawing.Size(67, 18)
        Me.lblGrubo.TabIndex = 30
        Me.lblGrubo.Text = "Wskaż..."
        '
        'grbDodanw
        '
        Me.grbDodanw.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grbDodanw.Controls.Add(Me.rbt4)
        Me.grbDodanw.Controls.Add(Me.rbt3)
        Me.grbDodanw.Controls.Add(Me.rbt2)
        Me.grbDodanw.Controls.Add(Me.rbt1)
        Me.grbDodanw.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!)
        Me.grbDodanw.ForeColor = System.Drawing.Color.Blue
        Me.grbDodanw.Location = New System.Drawing.Point(153, 266)
        Me.grbDodanw.Margin = New System.Windows.Forms.Padding(10)
        Me.grbDodanw.Name = "grbDodanw"
        Me.grbDodanw.Size = New System.Drawing.Size(243, 56)
        Me.grbDodanw.TabIndex = 31
        Me.grbDodanw.TabStop = False
        Me.grbDodanw.Text = " "
        '
        'rbt4
        '
        Me.rbt4.ForeColor = System.Drawing.Color.Red
        Me.rbt4.Image = CType(resources.GetObject("rbt4.Image"), System.Drawing.Image)
        Me.rbt4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbt4.Location = New System.Drawing.Point(14, 110)
        Me.rbt4.Name = "rbt4"
        Me.rbt4.Size = New System.Drawing.Size(215, 28)
        Me.rbt4.TabIndex = 3
        Me.rbt4.TabStop = True
        Me.rbt4.UseVisualStyleBackColor = True
        Me.rbt4.Visible = False
        '
        'rbt3
        '
        Me.rbt3.ForeColor = System.Drawing.Color.Red
        Me.rbt3.Image = CType(resources.GetObject("rbt3.Image"), System.Drawing.Image)
        Me.rbt3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbt3.Location = New System.Drawing.Point(14, 85)
        Me.rbt3.Name = "rbt3"
        Me.rbt3.Size = New System.Drawing.Size(215, 28)
        Me.rbt3.TabIndex = 2
        Me.rbt3.TabStop = True
        Me.rbt3.UseVisualStyleBackColor = True
        Me.rbt3.Visible = False
        '
        'rbt2
        '
        Me.rbt2.ForeColor = System.Drawing.Color.Red
        Me.rbt2.Image = CType(resources.GetObject("rbt2.Image"), System.Drawing.Image)
        Me.rbt2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbt2.Location = New System.Drawing.Point(89, 51)
        Me.rbt2.Name = "rbt2"
        Me.rbt2.Size = New System.Drawing.Size(215, 28)
        Me.rbt2.TabIndex = 1
        Me.rbt2.TabStop = True
        Me.rbt2.UseVisualStyleBackColor = True
        Me.rbt2.Visible = False
        '
        'rbt1
        '
        Me.rbt1.Enabled = False
        Me.rbt1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbt1.ForeColor = System.Drawing.Color.Red
        Me.rbt1.Image = CType(resources.GetObject("rbt1.Image"), System.Drawing.Image)
        Me.rbt1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbt1.Location = New System.Drawing.Point(6, 17)
        Me.rbt1.Name = "rbt1"
        Me.rbt1.Size = New System.Drawing.Size(215, 28)
        Me.rbt1.TabIndex = 0
        Me.rbt1.TabStop = True
        Me.rbt1.UseVisualStyleBackColor = True
        Me.rbt1.Visible = False
        '
        'lblDetale
        '
        Me.lblDetale.AutoSize = True
        Me.lblDetale.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDetale.ForeColor = System.Drawing.Color.Blue
        Me.lblDetale.Location = New System.Drawing.Point(55, 244)
        Me.lblDetale.Name = "lblDetale"
        Me.lblDetale.Size = New System.Drawing.Size(67, 18)
        Me.lblDetale.TabIndex = 33
        Me.lblDetale.Text = "Wskaż..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(6, 130)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 25)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "1."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(11, 198)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 25)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "2."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(11, 244)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 25)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "3."
        '
        'BP7_WzmocPr
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(522, 341)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDetale)
        Me.Controls.Add(Me.grbDodanw)
        Me.Controls.Add(Me.lblGrubo)
        Me.Controls.Add(Me.cmbGrubosci)
        Me.Controls.Add(Me.lblIdent)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblNrprzes)
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.btnDalej)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "BP7_WzmocPr"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BP7_WzmocPr"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grbDodanw.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNrprzes As Label
    Friend WithEvents btnWroc As Button
    Friend WithEvents btnDalej As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents imlPrzyciski As ImageList
    Friend WithEvents rbtGrubsza As RadioButton
    Friend WithEvents rbtDruga As RadioButton
    Friend WithEvents lblIdent As Label
    Friend WithEvents cmbGrubosci As ComboBox
    Friend WithEvents lblGrubo As Label
    Friend WithEvents grbDodanw As GroupBox
    Friend WithEvents rbt4 As RadioButton
    Friend WithEvents rbt3 As RadioButton
    Friend WithEvents rbt2 As RadioButton
    Friend WithEvents rbt1 As RadioButton
    Friend WithEvents lblDetale As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
End Class
