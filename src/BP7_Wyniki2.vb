Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Math
Imports Microsoft.Win32
Imports System.Drawing.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BP7_Wyniki2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only builds the designer controls; the result image, tooltips and title are all produced
    ''' later in the Load handler.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Dispose sits in Finally so it still runs if disposing the component container
        ' throws.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BP7_Wyniki2))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbPrint = New System.Windows.Forms.ToolStripButton()
        Me.tbPrintW = New System.Windows.Forms.ToolStripButton()
        Me.tbEMF = New System.Windows.Forms.ToolStripButton()
        Me.tbWroc = New System.Windows.Forms.ToolStripButton()
        Me.tbKoment = New System.Windows.Forms.ToolStripButton()
        Me.tbUciagl = New System.Windows.Forms.ToolStripButton()
        Me.tbZaklad = New System.Windows.Forms.ToolStripButton()
        Me.tb627 = New System.Windows.Forms.ToolStripButton()
        Me.tbLogo = New System.Windows.Forms.ToolStripButton()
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
        Me.ToolStrip1.CanOverflow = False
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(51, 60)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbPrint, Me.tbPrintW, Me.tbEMF, Me.tbWroc, Me.tbKoment, Me.tbUciagl, Me.tbZaklad, Me.tb627, Me.tbLogo, Me.tbExit})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(690, 68)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbPrint
        '
        Me.tbPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbPrint.Image = CType(resources.GetObject("tbPrint.Image"), System.Drawing.Image)
        Me.tbPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPrint.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tbPrint.MergeIndex = 0
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Size = New System.Drawing.Size(55, 64)
        Me.tbPrint.Text = "tbPrinter"
        Me.tbPrint.ToolTipText = "Drukuj"
        '
        'tbPrintW
        '
        Me.tbPrintW.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbPrintW.Image = CType(resources.GetObject("tbPrintW.Image"), System.Drawing.Image)
        Me.tbPrintW.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPrintW.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tbPrintW.Name = "tbPrintW"
        Me.tbPrintW.Size = New System.Drawing.Size(55, 64)
        Me.tbPrintW.Text = "tbPrintW"
        Me.tbPrintW.ToolTipText = "Drukuj z wyborem urządzenia"
        '
        'tbEMF
        '
        Me.tbEMF.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbEMF.Image = CType(resources.GetObject("tbEMF.Image"), System.Drawing.Image)
        Me.tbEMF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbEMF.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tbEMF.Name = "tbEMF"
        Me.tbEMF.Size = New System.Drawing.Size(55, 64)
        Me.tbEMF.Text = "tbEMF"
        Me.tbEMF.ToolTipText = "Zapisz w formacie EMF"
        '
        'tbWroc
        '
        Me.tbWroc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbWroc.Image = CType(resources.GetObject("tbWroc.Image"), System.Drawing.Image)
        Me.tbWroc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbWroc.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tbWroc.Name = "tbWroc"
        Me.tbWroc.Size = New System.Drawing.Size(55, 64)
        Me.tbWroc.Text = "ToolStripButton1"
        Me.tbWroc.ToolTipText = "Cofnij"
        '
        'tbKoment
        '
        Me.tbKoment.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbKoment.Image = CType(resources.GetObject("tbKoment.Image"), System.Drawing.Image)
        Me.tbKoment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbKoment.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tbKoment.Name = "tbKoment"
        Me.tbKoment.Size = New System.Drawing.Size(55, 64)
        Me.tbKoment.Text = "tbKoment"
        Me.tbKoment.ToolTipText = "Komentarz"
        '
        'tbUciagl
        '
        Me.tbUciagl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbUciagl.Image = CType(resources.GetObject("tbUciagl.Image"), System.Drawing.Image)
        Me.tbUciagl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbUciagl.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tbUciagl.Name = "tbUciagl"
        Me.tbUciagl.Size = New System.Drawing.Size(55, 64)
        Me.tbUciagl.Text = "Uciaglenie"
        Me.tbUciagl.ToolTipText = "Uciąglenie"
        '
        'tbZaklad
        '
        Me.tbZaklad.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbZaklad.Image = CType(resources.GetObject("tbZaklad.Image"), System.Drawing.Image)
        Me.tbZaklad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbZaklad.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tbZaklad.Name = "tbZaklad"
        Me.tbZaklad.Size = New System.Drawing.Size(55, 64)
        Me.tbZaklad.Text = "Zaklad"
        '
        'tb627
        '
        Me.tb627.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tb627.Image = CType(resources.GetObject("tb627.Image"), System.Drawing.Image)
        Me.tb627.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb627.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tb627.Name = "tb627"
        Me.tb627.Size = New System.Drawing.Size(55, 64)
        Me.tb627.Text = "627"
        '
        'tbLogo
        '
        Me.tbLogo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbLogo.Image = CType(resources.GetObject("tbLogo.Image"), System.Drawing.Image)
        Me.tbLogo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbLogo.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tbLogo.Name = "tbLogo"
        Me.tbLogo.Size = New System.Drawing.Size(55, 64)
        Me.tbLogo.Text = "tbLogo"
        Me.tbLogo.ToolTipText = "Wybierz LOGO"
        '
        'tbExit
        '
        Me.tbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbExit.Image = CType(resources.GetObject("tbExit.Image"), System.Drawing.Image)
        Me.tbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbExit.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.tbExit.Name = "tbExit"
        Me.tbExit.Size = New System.Drawing.Size(55, 64)
        Me.tbExit.Text = "tbExit"
        Me.tbExit.ToolTipText = "Zakończ"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 50
        Me.VScrollBar1.Location = New System.Drawing.Point(668, 62)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(13, 637)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 2
        Me.VScrollBar1.Value = 62
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.ImageLocation = "0;0"
        Me.Picture1.Location = New System.Drawing.Point(0, 62)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(690, 700)
        Me.Picture1.TabIndex = 3
        Me.Picture1.TabStop = False
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.White
        Me.Picture2.Location = New System.Drawing.Point(0, 63)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(675, 1219)
        Me.Picture2.TabIndex = 4
        Me.Picture2.TabStop = False
        '
        'BP7_Wyniki2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(692, 725)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.VScrollBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BP7_Wyniki2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "BP7_Wyniki2"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Declared WithEvents so that Handles clauses on this form can bind to these controls' events.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbPrintW As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbEMF As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbWroc As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbKoment As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbLogo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture2 As System.Windows.Forms.PictureBox
    Friend WithEvents tbUciagl As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb627 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbZaklad As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Of these, Load only uses i, as the loop counter over supports.
    ''' </summary>
    Dim dod, i, Ile_rek, j As Integer

    Dim DrukKK As Integer = 0

    Dim drukb, VVR, drukS As Boolean
    Dim pdp_skr As Boolean = False
    Dim Numer, Sciezka, prEN, oppo As String
    Dim MaksWyk, MaksWyk_S, R_Rd, R2_Rd, RB_Rd As Single
    Dim Mp_Rd, M_Rd, V_Rd As Single
    Dim R1, R2, R3, M1, M2, V1, V2 As Single
    Dim R_Rdw, R2_Rdw, RB_Rdw As Single
    Dim Mp_Rdw, M_Rdw, V_Rdw As Single
    ''' <summary>
    ''' Each dimension runs from 0 to 20, giving 21 elements, so Mom_Z holds 3 by 21 values.
    ''' </summary>
    Private VRd(20), Mom_Z(2, 20), Ra_Z(20), Va_Z(20) As Single
    Dim Podp_wsp, liza, NRK, NumerKK As Integer
    Dim K1lok As Single

    ''' <summary>
    ''' Localises tooltips and title, sorts supports into two lists that enable buttons, then runs
    ''' the external renderer twice through a control file and shows the metafile from the first
    ''' run.
    ''' </summary>
    Private Sub BP7_Wyniki2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tbPrint.ToolTipText = Msgtxt(98)
        tbPrintW.ToolTipText = Msgtxt(99)
        tbEMF.ToolTipText = Msgtxt(100)
        tbWroc.ToolTipText = Msgtxt(101)
        tbKoment.ToolTipText = Msgtxt(102)
        tbUciagl.ToolTipText = Msgtxt(103)
        tbZaklad.ToolTipText = Msgtxt(104)
        tb627.ToolTipText = Msgtxt(105)
        tbLogo.ToolTipText = Msgtxt(106)
        tbExit.ToolTipText = Msgtxt(107)

        Tryb_powrotu = 0

        MaksWyk = 0 : liza = 0
        DrukKK = 0

        Zapis_W2_dlaW98()

        ' Height grows four pixels per Akty plus a 50 margin; with Akty = 300 it is 1250, so the
        ' scroll maximum becomes 1250 - 700 = 550.
        Picture2.Height = CInt(Akty * 4 + 50)
        VScrollBar1.Minimum = -ToolStrip1.Height
        VScrollBar1.Maximum = Picture2.Height - Picture1.Height

        tbUciagl.Enabled = False

        Ile_Z = 0 : Ile_St = 0

        ' Support 1 is never classified; with Ile_L of 1 or less both counts stay 0 and both
        ' buttons below are disabled.
        If Ile_L > 1 Then
            For i = 2 To Ile_L
                ' Type 5 goes to ListaPZ, type 6 is skipped, and every other type goes to
                ' ListaPSt.
                If TypPodp(i) = 5 Then
                    Ile_Z = Ile_Z + 1 : ListaPZ(Ile_Z) = i
                Else
                    If Not (TypPodp(i) = 6) Then Ile_St = Ile_St + 1 : ListaPSt(Ile_St) = i
                End If
            Next
        End If

        If Ile_Z > 0 Then tbZaklad.Enabled = True Else tbZaklad.Enabled = False
        If Ile_St > 0 Then tbUciagl.Enabled = True Else tbUciagl.Enabled = False

        ' A Jezyk outside 0 to 4 leaves the designer title "BP7_Wyniki2".
        Select Case Jezyk
            Case 0
                Me.Text = "Wyniki II"
            Case 1
                Me.Text = "Results II"
            Case 2
                Me.Text = "Результаты II"
            Case 3
                Me.Text = "Eredmenyek II"
            Case 4
                Me.Text = "Výsledky II"
        End Select

        ' The control file has a line of four numbers followed by the paths of the two .wyd input
        ' files; the renderer reads it from the path passed on its command line.
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-20, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath & "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbCrLf)

        FileClose(1)

        ' Wait is True, so this blocks until the renderer exits, which lets the metafile be opened
        ' right after.
        Dim rc As Integer = Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), vbHide, True)

        ' Reading $a2.emf throws if the renderer did not create it, and Load stops here.
        Picture2.Image = System.Drawing.Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath & "\$a2.emf")))

        ' The control file is rewritten with only the first value changed from -20 to 3, then the
        ' renderer runs again.
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "3, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath & "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbCrLf)

        FileClose(1)

        Dim rc2 As Integer = Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), vbHide, True, 0)

        ' Places the scrollbar at Picture1's right edge (0 + 690) and resets Minimum to 0,
        ' replacing the toolbar-based minimum set earlier.
        VScrollBar1.Left = Picture1.Left + Picture1.Width
        VScrollBar1.Minimum = 0
        VScrollBar1.Maximum = Picture2.Height - Picture1.Height

    End Sub

End Class
