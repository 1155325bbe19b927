<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BP71_WynikiP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP71_WynikiP))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tbPrintW = New System.Windows.Forms.ToolStripButton()
        Me.tbEMF = New System.Windows.Forms.ToolStripButton()
        Me.tbWroc = New System.Windows.Forms.ToolStripButton()
        Me.tbKoment = New System.Windows.Forms.ToolStripButton()
        Me.tbExit = New System.Windows.Forms.ToolStripButton()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Picture2 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(41, 38)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbPrint, Me.tbPrintW, Me.tbEMF, Me.tbWroc, Me.tbKoment, Me.tbExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(717, 45)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbPrint
        '
        Me.tbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbPrint.Image = CType(resources.GetObject("tbPrint.Image"), System.Drawing.Image)
        Me.tbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Size = New System.Drawing.Size(45, 42)
        Me.tbPrint.Text = "tbPrinter"
        Me.tbPrint.ToolTipText = "Drukuj"
        '
        'tbPrintW
        '
        Me.tbPrintW.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbPrintW.Image = CType(resources.GetObject("tbPrintW.Image"), System.Drawing.Image)
        Me.tbPrintW.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPrintW.Name = "tbPrintW"
        Me.tbPrintW.Size = New System.Drawing.Size(45, 42)
        Me.tbPrintW.Text = "tbPrintW"
        Me.tbPrintW.ToolTipText = "Drukuj z wyborem urządzenia"
        '
        'tbEMF
        '
        Me.tbEMF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbEMF.Image = CType(resources.GetObject("tbEMF.Image"), System.Drawing.Image)
        Me.tbEMF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbEMF.Name = "tbEMF"
        Me.tbEMF.Size = New System.Drawing.Size(45, 42)
        Me.tbEMF.Text = "tbEMF"
        Me.tbEMF.ToolTipText = "Zapisz w formacie EMF"
        '
        'tbWroc
        '
        Me.tbWroc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbWroc.Image = CType(resources.GetObject("tbWroc.Image"), System.Drawing.Image)
        Me.tbWroc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbWroc.Name = "tbWroc"
        Me.tbWroc.Size = New System.Drawing.Size(45, 42)
        Me.tbWroc.Text = "ToolStripButton1"
        Me.tbWroc.ToolTipText = "Cofnij"
        '
        'tbKoment
        '
        Me.tbKoment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbKoment.Image = CType(resources.GetObject("tbKoment.Image"), System.Drawing.Image)
        Me.tbKoment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbKoment.Name = "tbKoment"
        Me.tbKoment.Size = New System.Drawing.Size(45, 42)
        Me.tbKoment.Text = "tbKoment"
        Me.tbKoment.ToolTipText = "Komentarz"
        '
        'tbExit
        '
        Me.tbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbExit.Image = CType(resources.GetObject("tbExit.Image"), System.Drawing.Image)
        Me.tbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbExit.Name = "tbExit"
        Me.tbExit.Size = New System.Drawing.Size(45, 42)
        Me.tbExit.Text = "tbExit"
        Me.tbExit.ToolTipText = "Zakończ"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 50
        Me.VScrollBar1.Location = New System.Drawing.Point(695, 54)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(22, 604)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 3
        Me.VScrollBar1.Value = 54
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.Location = New System.Drawing.Point(0, 54)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(690, 700)
        Me.Picture1.TabIndex = 4
        Me.Picture1.TabStop = False
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.White
        Me.Picture2.Location = New System.Drawing.Point(0, 48)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(690, 1219)
        Me.Picture2.TabIndex = 6
        Me.Picture2.TabStop = False
        '
        'BP71_WynikiP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(692, 725)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.VScrollBar1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BP71_WynikiP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "BP71_WynikiP"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbPrintW As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbEMF As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbWroc As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbKoment As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture2 As System.Windows.Forms.PictureBox
End Class
