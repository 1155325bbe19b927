<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP7_F627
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_F627))
        Me.lblPrzeslo = New System.Windows.Forms.Label()
        Me.lblWzor = New System.Windows.Forms.Label()
        Me.lblPunkt = New System.Windows.Forms.Label()
        Me.lblMEd = New System.Windows.Forms.Label()
        Me.lblVEd = New System.Windows.Forms.Label()
        Me.lblMRd = New System.Windows.Forms.Label()
        Me.lblVRd = New System.Windows.Forms.Label()
        Me.lblWynik = New System.Windows.Forms.Label()
        Me.lblOcena = New System.Windows.Forms.Label()
        Me.btnWroc = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblPrzeslo
        '
        Me.lblPrzeslo.AutoSize = True
        Me.lblPrzeslo.Font = New System.Drawing.Font("Arial", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPrzeslo.ForeColor = System.Drawing.Color.Blue
        Me.lblPrzeslo.Location = New System.Drawing.Point(20, 14)
        Me.lblPrzeslo.Name = "lblPrzeslo"
        Me.lblPrzeslo.Size = New System.Drawing.Size(420, 26)
        Me.lblPrzeslo.TabIndex = 0
        Me.lblPrzeslo.Text = "lblPrzeslo"
        '
        'lblWzor
        '
        Me.lblWzor.AutoSize = True
        Me.lblWzor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWzor.Location = New System.Drawing.Point(20, 52)
        Me.lblWzor.Name = "lblWzor"
        Me.lblWzor.Size = New System.Drawing.Size(420, 20)
        Me.lblWzor.TabIndex = 1
        Me.lblWzor.Text = "lblWzor"
        '
        'lblPunkt
        '
        Me.lblPunkt.AutoSize = True
        Me.lblPunkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblPunkt.Location = New System.Drawing.Point(20, 84)
        Me.lblPunkt.Name = "lblPunkt"
        Me.lblPunkt.Size = New System.Drawing.Size(420, 20)
        Me.lblPunkt.TabIndex = 2
        Me.lblPunkt.Text = "lblPunkt"
        '
        'lblMEd
        '
        Me.lblMEd.AutoSize = True
        Me.lblMEd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMEd.Location = New System.Drawing.Point(40, 110)
        Me.lblMEd.Name = "lblMEd"
        Me.lblMEd.Size = New System.Drawing.Size(190, 20)
        Me.lblMEd.TabIndex = 3
        Me.lblMEd.Text = "lblMEd"
        '
        'lblVEd
        '
        Me.lblVEd.AutoSize = True
        Me.lblVEd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVEd.Location = New System.Drawing.Point(40, 134)
        Me.lblVEd.Name = "lblVEd"
        Me.lblVEd.Size = New System.Drawing.Size(190, 20)
        Me.lblVEd.TabIndex = 4
        Me.lblVEd.Text = "lblVEd"
        '
        'lblMRd
        '
        Me.lblMRd.AutoSize = True
        Me.lblMRd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblMRd.Location = New System.Drawing.Point(240, 110)
        Me.lblMRd.Name = "lblMRd"
        Me.lblMRd.Size = New System.Drawing.Size(190, 20)
        Me.lblMRd.TabIndex = 5
        Me.lblMRd.Text = "lblMRd"
        '
        'lblVRd
        '
        Me.lblVRd.AutoSize = True
        Me.lblVRd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVRd.Location = New System.Drawing.Point(240, 134)
        Me.lblVRd.Name = "lblVRd"
        Me.lblVRd.Size = New System.Drawing.Size(190, 20)
        Me.lblVRd.TabIndex = 6
        Me.lblVRd.Text = "lblVRd"
        '
        'lblWynik
        '
        Me.lblWynik.AutoSize = True
        Me.lblWynik.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblWynik.Location = New System.Drawing.Point(20, 166)
        Me.lblWynik.Name = "lblWynik"
        Me.lblWynik.Size = New System.Drawing.Size(420, 20)
        Me.lblWynik.TabIndex = 7
        Me.lblWynik.Text = "lblWynik"
        '
        'lblOcena
        '
        Me.lblOcena.AutoSize = True
        Me.lblOcena.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOcena.Location = New System.Drawing.Point(20, 192)
        Me.lblOcena.Name = "lblOcena"
        Me.lblOcena.Size = New System.Drawing.Size(420, 20)
        Me.lblOcena.TabIndex = 8
        Me.lblOcena.Text = "lblOcena"
        '
        'btnWroc
        '
        Me.btnWroc.Image = CType(resources.GetObject("btnWroc.Image"), System.Drawing.Image)
        Me.btnWroc.Location = New System.Drawing.Point(31, 228)
        Me.btnWroc.Margin = New System.Windows.Forms.Padding(2)
        Me.btnWroc.Name = "btnWroc"
        Me.btnWroc.Size = New System.Drawing.Size(64, 24)
        Me.btnWroc.TabIndex = 9
        Me.btnWroc.UseVisualStyleBackColor = True
        '
        'BP7_F627
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblPrzeslo)
        Me.Controls.Add(Me.lblWzor)
        Me.Controls.Add(Me.lblPunkt)
        Me.Controls.Add(Me.lblMEd)
        Me.Controls.Add(Me.lblVEd)
        Me.Controls.Add(Me.lblMRd)
        Me.Controls.Add(Me.lblVRd)
        Me.Controls.Add(Me.lblWynik)
        Me.Controls.Add(Me.lblOcena)
        Me.Controls.Add(Me.btnWroc)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "BP7_F627"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BP7_F627"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPrzeslo As System.Windows.Forms.Label
    Friend WithEvents lblWzor As System.Windows.Forms.Label
    Friend WithEvents lblPunkt As System.Windows.Forms.Label
    Friend WithEvents lblMEd As System.Windows.Forms.Label
    Friend WithEvents lblVEd As System.Windows.Forms.Label
    Friend WithEvents lblMRd As System.Windows.Forms.Label
    Friend WithEvents lblVRd As System.Windows.Forms.Label
    Friend WithEvents lblWynik As System.Windows.Forms.Label
    Friend WithEvents lblOcena As System.Windows.Forms.Label
    Friend WithEvents btnWroc As System.Windows.Forms.Button
End Class
