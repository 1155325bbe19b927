<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP7_logo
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_logo))
        Me.rbtLogo0 = New System.Windows.Forms.RadioButton()
        Me.rbtLogo2 = New System.Windows.Forms.RadioButton()
        Me.rbtLogo3 = New System.Windows.Forms.RadioButton()
        Me.rbtLogo4 = New System.Windows.Forms.RadioButton()
        Me.pctLogo = New System.Windows.Forms.PictureBox()
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.btnDalej = New System.Windows.Forms.Button()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rbtLogo0
        '
        Me.rbtLogo0.AutoSize = True
        Me.rbtLogo0.Location = New System.Drawing.Point(12, 14)
        Me.rbtLogo0.Name = "rbtLogo0"
        Me.rbtLogo0.Size = New System.Drawing.Size(110, 21)
        Me.rbtLogo0.TabIndex = 0
        Me.rbtLogo0.Text = "BPlogon"
        Me.rbtLogo0.UseVisualStyleBackColor = True
        '
        'rbtLogo2
        '
        Me.rbtLogo2.AutoSize = True
        Me.rbtLogo2.Location = New System.Drawing.Point(12, 42)
        Me.rbtLogo2.Name = "rbtLogo2"
        Me.rbtLogo2.Size = New System.Drawing.Size(110, 21)
        Me.rbtLogo2.TabIndex = 1
        Me.rbtLogo2.Text = "BPlogoU"
        Me.rbtLogo2.UseVisualStyleBackColor = True
        '
        'rbtLogo3
        '
        Me.rbtLogo3.AutoSize = True
        Me.rbtLogo3.Location = New System.Drawing.Point(12, 70)
        Me.rbtLogo3.Name = "rbtLogo3"
        Me.rbtLogo3.Size = New System.Drawing.Size(110, 21)
        Me.rbtLogo3.TabIndex = 2
        Me.rbtLogo3.Text = "BPlogow"
        Me.rbtLogo3.UseVisualStyleBackColor = True
        '
        'rbtLogo4
        '
        Me.rbtLogo4.AutoSize = True
        Me.rbtLogo4.Location = New System.Drawing.Point(12, 98)
        Me.rbtLogo4.Name = "rbtLogo4"
        Me.rbtLogo4.Size = New System.Drawing.Size(110, 21)
        Me.rbtLogo4.TabIndex = 3
        Me.rbtLogo4.Text = "SATJAMPR4"
        Me.rbtLogo4.UseVisualStyleBackColor = True
        '
        'pctLogo
        '
        Me.pctLogo.BackColor = System.Drawing.Color.White
        Me.pctLogo.Location = New System.Drawing.Point(140, 14)
        Me.pctLogo.Name = "pctLogo"
        Me.pctLogo.Size = New System.Drawing.Size(259, 60)
        Me.pctLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctLogo.TabIndex = 4
        Me.pctLogo.TabStop = False
        '
        'btnWroc
        '
        Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
        Me.btnWroc.Location = New System.Drawing.Point(12, 132)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(64, 24)
        Me.btnWroc.TabIndex = 6
        Me.btnWroc.UseVisualStyleBackColor = True
        '
        'btnDalej
        '
        Me.btnDalej.AutoSize = True
        Me.btnDalej.Location = New System.Drawing.Point(324, 132)
        Me.btnDalej.Name = "btnDalej"
        Me.btnDalej.Size = New System.Drawing.Size(75, 24)
        Me.btnDalej.TabIndex = 5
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
        'BP7_logo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 168)
        Me.ControlBox = False
        Me.Controls.Add(Me.rbtLogo0)
        Me.Controls.Add(Me.rbtLogo2)
        Me.Controls.Add(Me.rbtLogo3)
        Me.Controls.Add(Me.rbtLogo4)
        Me.Controls.Add(Me.pctLogo)
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.btnDalej)
        Me.Name = "BP7_logo"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BP7_logo"
        CType(Me.pctLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbtLogo0 As RadioButton
    Friend WithEvents rbtLogo2 As RadioButton
    Friend WithEvents rbtLogo3 As RadioButton
    Friend WithEvents rbtLogo4 As RadioButton
    Friend WithEvents pctLogo As PictureBox
    Friend WithEvents btnWroc As Button
    Friend WithEvents btnDalej As Button
    Friend WithEvents imlPrzyciski As System.Windows.Forms.ImageList
End Class
