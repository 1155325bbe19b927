<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP7_Wybblachy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_Wybblachy))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnDalej = New System.Windows.Forms.Button()
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.imlPrzyciski = New System.Windows.Forms.ImageList(Me.components)
        Me.cmbBlachy = New System.Windows.Forms.ComboBox()
        Me.cmbGrubosci = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(29, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Wskaż..."
        '
        'btnDalej
        '
        Me.btnDalej.Location = New System.Drawing.Point(422, 205)
        Me.btnDalej.Name = "btnDalej"
        Me.btnDalej.Size = New System.Drawing.Size(85, 30)
        Me.btnDalej.TabIndex = 12
        Me.btnDalej.UseVisualStyleBackColor = True
        '
        'btnWroc
        '
        Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
        Me.btnWroc.Location = New System.Drawing.Point(25, 205)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(85, 30)
        Me.btnWroc.TabIndex = 13
        Me.btnWroc.UseVisualStyleBackColor = True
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
        'cmbBlachy
        '
        Me.cmbBlachy.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmbBlachy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBlachy.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbBlachy.FormattingEnabled = True
        Me.cmbBlachy.Location = New System.Drawing.Point(131, 75)
        Me.cmbBlachy.Name = "cmbBlachy"
        Me.cmbBlachy.Size = New System.Drawing.Size(141, 28)
        Me.cmbBlachy.TabIndex = 14
        '
        'cmbGrubosci
        '
        Me.cmbGrubosci.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrubosci.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbGrubosci.FormattingEnabled = True
        Me.cmbGrubosci.Location = New System.Drawing.Point(297, 75)
        Me.cmbGrubosci.Name = "cmbGrubosci"
        Me.cmbGrubosci.Size = New System.Drawing.Size(95, 28)
        Me.cmbGrubosci.TabIndex = 15
        '
        'BP7_Wybblachy
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(533, 253)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbGrubosci)
        Me.Controls.Add(Me.cmbBlachy)
        Me.Controls.Add(Me.btnWroc)
        Me.Controls.Add(Me.btnDalej)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BP7_Wybblachy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "B7_Wybblachy"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents btnDalej As Button
    Friend WithEvents btnWroc As Button
    Friend WithEvents imlPrzyciski As ImageList
    Friend WithEvents cmbBlachy As ComboBox
    Friend WithEvents cmbGrubosci As ComboBox
End Class
