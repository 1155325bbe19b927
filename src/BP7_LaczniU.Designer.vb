<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP7_LaczniU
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_LaczniU))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnDalej = New System.Windows.Forms.Button()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.lblNazwa = New System.Windows.Forms.Label()
        Me.txbNazwa = New System.Windows.Forms.TextBox()
        Me.lblNos = New System.Windows.Forms.Label()
        Me.txbNos = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblt = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'btnDalej
        '
        Me.btnDalej.Location = New System.Drawing.Point(369, 202)
        Me.btnDalej.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnDalej.Name = "btnDalej"
        Me.btnDalej.Size = New System.Drawing.Size(85, 30)
        Me.btnDalej.TabIndex = 3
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
        'btnWroc
        '
        Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
        Me.btnWroc.Location = New System.Drawing.Point(21, 202)
        Me.btnWroc.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(85, 30)
        Me.btnWroc.TabIndex = 4
        Me.btnWroc.UseVisualStyleBackColor = True
        '
        'lblNazwa
        '
        Me.lblNazwa.AutoSize = True
        Me.lblNazwa.Location = New System.Drawing.Point(24, 70)
        Me.lblNazwa.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNazwa.Name = "lblNazwa"
        Me.lblNazwa.Size = New System.Drawing.Size(50, 17)
        Me.lblNazwa.TabIndex = 5
        Me.lblNazwa.Text = "Nazwa"
        '
        'txbNazwa
        '
        Me.txbNazwa.Location = New System.Drawing.Point(160, 67)
        Me.txbNazwa.Name = "txbNazwa"
        Me.txbNazwa.Size = New System.Drawing.Size(294, 23)
        Me.txbNazwa.TabIndex = 1
        '
        'lblNos
        '
        Me.lblNos.AutoSize = True
        Me.lblNos.Location = New System.Drawing.Point(24, 112)
        Me.lblNos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNos.Name = "lblNos"
        Me.lblNos.Size = New System.Drawing.Size(60, 17)
        Me.lblNos.TabIndex = 6
        Me.lblNos.Text = "Nośność"
        '
        'txbNos
        '
        Me.txbNos.Location = New System.Drawing.Point(330, 109)
        Me.txbNos.Name = "txbNos"
        Me.txbNos.Size = New System.Drawing.Size(71, 23)
        Me.txbNos.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(405, 112)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "kN"
        '
        'lblt
        '
        Me.lblt.AutoSize = True
        Me.lblt.Location = New System.Drawing.Point(24, 150)
        Me.lblt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblt.Name = "lblt"
        Me.lblt.Size = New System.Drawing.Size(40, 17)
        Me.lblt.TabIndex = 8
        Me.lblt.Text = "t ="
        '
        'BP7_LaczniU
        '
        Me.AcceptButton = Me.btnDalej
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txbNos)
        Me.Controls.Add(Me.lblNos)
        Me.Controls.Add(Me.txbNazwa)
        Me.Controls.Add(Me.lblNazwa)
        Me.Controls.Add(Me.btnDalej)
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "BP7_LaczniU"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BP7_LaczniU"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents btnDalej As Button
    Friend WithEvents imlPrzyciski As ImageList
    Friend WithEvents btnWroc As Button
    Friend WithEvents lblNazwa As Label
    Friend WithEvents txbNazwa As TextBox
    Friend WithEvents lblNos As Label
    Friend WithEvents txbNos As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents lblt As Label
End Class
