<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP7_DodajZ
    Inherits System.Windows.Forms.Form

    'Formularz przesłania metodę dispose, aby wyczyścić listę składników.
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

    'Wymagane przez Projektanta formularzy systemu Windows
    Private components As System.ComponentModel.IContainer

    'UWAGA: następująca procedura jest wymagana przez Projektanta formularzy systemu Windows
    'Możesz to modyfikować, używając Projektanta formularzy systemu Windows.  
    'Nie należy modyfikować za pomocą edytora kodu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_DodajZ))
        Me.btnDalej = New System.Windows.Forms.Button()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txbNr_podp_edy = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextZL = New System.Windows.Forms.TextBox()
        Me.TextZP = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnDalej
        '
        Me.btnDalej.Location = New System.Drawing.Point(369, 113)
        Me.btnDalej.Name = "btnDalej"
        Me.btnDalej.Size = New System.Drawing.Size(85, 30)
        Me.btnDalej.TabIndex = 12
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
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(119, 116)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(112, 36)
        Me.btnExit.TabIndex = 13
        Me.btnExit.UseVisualStyleBackColor = True
        Me.btnExit.Visible = False
        '
        'btnWroc
        '
        Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
        Me.btnWroc.Location = New System.Drawing.Point(12, 122)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(85, 30)
        Me.btnWroc.TabIndex = 14
        Me.btnWroc.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(100, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 25)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Nr podpory"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txbNr_podp_edy
        '
        Me.txbNr_podp_edy.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txbNr_podp_edy.Location = New System.Drawing.Point(273, 19)
        Me.txbNr_podp_edy.Name = "txbNr_podp_edy"
        Me.txbNr_podp_edy.Size = New System.Drawing.Size(52, 24)
        Me.txbNr_podp_edy.TabIndex = 16
        Me.txbNr_podp_edy.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(141, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 17)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Zakład_L"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(281, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "[mm]"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(384, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 17)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Zakład_P"
        '
        'TextZL
        '
        Me.TextZL.Location = New System.Drawing.Point(217, 55)
        Me.TextZL.Name = "TextZL"
        Me.TextZL.Size = New System.Drawing.Size(56, 23)
        Me.TextZL.TabIndex = 18
        '
        'TextZP
        '
        Me.TextZP.Location = New System.Drawing.Point(325, 55)
        Me.TextZP.Name = "TextZP"
        Me.TextZP.Size = New System.Drawing.Size(56, 23)
        Me.TextZP.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(205, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 17)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Label5"
        '
        'BP7_DodajZ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(481, 142)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextZP)
        Me.Controls.Add(Me.TextZL)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txbNr_podp_edy)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnDalej)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BP7_DodajZ"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dodaj zakład"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDalej As System.Windows.Forms.Button
    Friend WithEvents imlPrzyciski As System.Windows.Forms.ImageList
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnWroc As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txbNr_podp_edy As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextZL As System.Windows.Forms.TextBox
    Friend WithEvents TextZP As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As Label
End Class
