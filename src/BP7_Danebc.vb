Public Class BP7_Danebc
  ''' <summary>
  ''' Resets Label9 and txtZ to their designer positions before the language switch, because the
  ''' Russian case moves them and a later load in another language must not keep that offset. Then
  ''' it sets the captions by Jezyk and copies the shared settings into the controls.
  ''' </summary>
  Private Sub BP7_Danebc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Label9.Left = 427
    txtZ.Left = 509
    Dane_Bp7 = 0
    Select Case Jezyk
      Case 0 ' POLISH
        Me.Text = "BP7 - Dane II"
        Label5.Text = "Szerokość podpory wewnętrznej"
        Label7.Text = "Położenie blachy"
        Label11.Text = "Stal"
        Label9.Text = "Zakłady"
        chkCiezWl.Text = "Dodaj ciężar blachy"
        rbtPozytyw.Text = "POZYTYW"
        rbtNegatyw.Text = "NEGATYW"
      Case 1 ' ENGLISH
        Me.Text = "BP7 - Data II"
        Label5.Text = "Internal support width"
        Label7.Text = "Sheet position"
        Label9.Text = "Overlaps"
        Label11.Text = "Steel"
        chkCiezWl.Text = "Add sheet self-weight"
        rbtPozytyw.Text = "POSITIVE"
        rbtNegatyw.Text = "NEGATIVE"
      Case 2 ' RUSSIAN
        Me.Text = "BP7 - Данные II"
        Label5.Text = "Ширина промежуточной опоры"
        Label7.Text = "Положение листов"
        Label11.Text = "Сталъ"
        Label9.Text = "Hаложение"
        chkCiezWl.Text = "Добави вес листа"
        rbtPozytyw.Text = "ПОЗИТИВ"
        rbtNegatyw.Text = "НЕГАТИВ"
        Label9.Left = 410
        txtZ.Left = 512
      Case 3 'HUNGARY
        Me.Text = "BP7 - Adatok II"
        Label5.Text = "Felfekvés széllessége"
        Label7.Text = "Lemez pozíció"
        Label11.Text = "Acél"
        Label9.Text = "Toldás"
        chkCiezWl.Text = "Add hozzá a lemez sulyát"
        rbtPozytyw.Text = "POZYTÍV"
        rbtNegatyw.Text = "NEGATÍV"
      Case 4  'CZECH
        Me.Text = "BP7 - Data II"
        Label5.Text = "Šířka vnítřní podpory"
        Label7.Text = "Orientace profilu"
        Label11.Text = "Ocel"
        Label9.Text = "Přesah plechu"
        chkCiezWl.Text = "Přčipočti vlastní hmotnost plechu"
        rbtPozytyw.Text = "POZYTIV"
        rbtNegatyw.Text = "NEGATIV"
    End Select
    ' The button images are indexed by Jezyk for btnDalej and by Jezyk plus 5 for btnExit, so each
    ' language takes one image from each half of the ten-entry list. For example, Jezyk 2 gives
    ' images 2 and 7.
    btnDalej.Image = imlPrzyciski.Images.Item(Jezyk)
    btnExit.Image = imlPrzyciski.Images.Item(Jezyk + 5)

    ' Int drops the fraction before display, so a stored b of 120.7 shows as "120".
    txbB.Text = Format(Int(b), "")


    ' The two orientation buttons share GroupBox3, so checking one clears the other. Checking also
    ' fires rbtPozytyw_CheckedChanged, which writes the same value back to Pozytyw.
    If Pozytyw = True Then rbtPozytyw.Checked = True Else rbtNegatyw.Checked = True
    If StalW(1) = 1 Then rbtS250.Checked = True
    If StalW(2) = 1 Then rbtS280.Checked = True
    If StalW(3) = 1 Then rbtS320.Checked = True
    If StalW(4) = 1 Then rbtS350.Checked = True
    ' Later checks win, and unless the S320 or S350 flag is set, the flags fall back to S320. For
    ' example, StalW(1..4) = 1,0,0,0 first checks the hidden rbtS250, then ends with rbtS320
    ' checked and StalW(3) = 1.
    If StalW(3) = 0 And StalW(4) = 0 Then
      StalW(1) = 0 : StalW(2) = 0 : StalW(3) = 1
      rbtS320.Checked = True
    End If
    frmGamma.Enabled = True
    ' The Single values are compared exactly. A GammaCwla other than 1.0, 1.15 or 1.35 leaves no
    ' factor checked, and btnDalej_Click then reads that as 1.35.
    Select Case GammaCwla
      Case Is = 1.0!
        rbt110.Checked = True
      Case Is = 1.15!
        rbt115.Checked = True
      Case Is = 1.35!
        rbt135.Checked = True
    End Select

    ' Setting chkCiezWl.Checked raises its CheckedChanged event only when the value changes, so
    ' the buttons are enabled explicitly here as well.
    If Uw_cwl = 0 Then
      chkCiezWl.Checked = False
      rbt110.Enabled = False
      rbt115.Enabled = False
      rbt135.Enabled = False
    Else
      chkCiezWl.Checked = True
      rbt110.Enabled = True
      rbt115.Enabled = True
      rbt135.Enabled = True
    End If

    Dim k As Integer
    Dim i As Integer
    ' The counters and the 7 by 10 Pc_nf table are cleared on every load of this dialog.
    Ile_qc = 0
    Ile_Pc = 0
    For k = 1 To 7
      For i = 1 To 10 : Pc_nf(k, i) = 0 : Next i
    Next k
    txtZ.Text = NaszFor(Z_Zak, "0.00")
    ' The lap-length box, its caption and its help icon are shown only when BP761 is True.
    Label9.Visible = BP761 : txtZ.Visible = BP761 : PictureBox1.Visible = BP761 : Label10.Visible = BP761


    ' zegare records which earlier form left its Timer1 running. That timer is stopped here and
    ' the flag is cleared, so the next load stops nothing.
    Select Case zegare
      Case 1
        BP7_PodpSkPr.Timer1.Stop()
        zegare = 0
      Case 2
        B7_Geom0.Timer1.Stop()
        zegare = 0
    End Select

  End Sub


  Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  Private Sub S_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub

  Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click
    Dim i As Integer

    ' Load always leaves one grade button checked, so after this reset exactly one StalW flag is
    ' set and fyb holds that grade's number.
    For i = 1 To 4
      StalW(i) = 0
    Next i
    b = CzytajSng(txbB.Text)
    If rbt110.Checked = True Then
      GammaCwla = 1.0!
    ElseIf rbt115.Checked = True Then
      GammaCwla = 1.15!
    Else
      GammaCwla = 1.35!
    End If

    If chkCiezWl.Checked = True Then Uw_cwl = 1 Else Uw_cwl = 0

    If rbtS250.Checked = True Then
      StalW(1) = 1
      fyb = 250
    End If

    If rbtS280.Checked = True Then
      StalW(2) = 1
      fyb = 280
    End If

    If rbtS320.Checked = True Then
      StalW(3) = 1
      fyb = 320
    End If
    If rbtS350.Checked = True Then
      StalW(4) = 1
      fyb = 350
    End If

    ' The previous lap length is kept both to restore an out-of-range entry and to detect a
    ' change. On rejection, b, GammaCwla, Uw_cwl and the steel flags are already stored, and
    ' nothing else runs.
    Dim CNowaZ As Single = Z_Zak
    Z_Zak = CzytajSng(txtZ.Text)
    Dim ActLine As String
    Dim Deff As String
    Dim SName() As String
    ReDim SName(20)

    ' The upper bound has a 0.001 tolerance, so a value typed equal to Zak_Ma still passes after
    ' Single rounding.
    If Z_Zak < Zak_Mi Or Z_Zak > Zak_Ma + 0.001 Then
      Z_Zak = CNowaZ : txtZ.Text = NaszFor(Z_Zak, "0.00")
      Exit Sub
    End If

    ' A new lap length clears Zakl_LP. It also rewrites Geo.cfg with the same layout: a header
    ' line, 8 lines, 9 pairs of support type and tag, then 8 more lines. The support types are
    ' re-read into TypPodp, and the tags are written again as P1 to P9.
    If Z_Zak <> CNowaZ Then
      ' --RESETY  --------------------------------------------
      For i = 1 To 9
        Zakl_LP(1, i) = 0
        Zakl_LP(2, i) = 0
      Next i
      ActLine = Application.StartupPath & "\Configs\Geo.cfg"

      FileOpen(1, ActLine, OpenMode.Input)
      SName(0) = LineInput(1)
      For i = 1 To 8 : SName(i) = LineInput(1) : Next i
      For i = 1 To 9 : Input(1, TypPodp(i)) : Input(1, Deff) : Next i
      For i = 1 To 8 : SName(i + 8) = LineInput(1) : Next i
      FileClose(1)


      FileOpen(1, Application.StartupPath + "\Configs\Geo.cfg", OpenMode.Output)
      Print(1, SName(0) & vbNewLine)
      For i = 1 To 8 : Print(1, SName(i) & vbNewLine) : Next i
      For i = 1 To 9 : Print(1, Format(TypPodp(i), ""), "P" & Format(i, "") & vbNewLine) : Next i
      For i = 1 To 8 : Print(1, SName(i + 8) & vbNewLine) : Next i
      FileClose(1)
    End If
    Zapisz_B7cfg()


    ' Ister_wyb is set before the modal dialog opens. After it returns, a Tryb_powrotu of 5 closes
    ' this form as well; otherwise the form stays open with Kontynuacja forced to True.
    Ister_wyb = 1 : BP7_Wybblachy.ShowDialog()
    If Tryb_powrotu = 5 Then Close()
    If Kontynuacja = False Then Kontynuacja = True

  End Sub

  ''' <summary>
  ''' The buttons are mutually exclusive, so this one handler covers both orientations.
  ''' </summary>
  Private Sub rbtPozytyw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtPozytyw.CheckedChanged
    If rbtPozytyw.Checked = True Then Pozytyw = True Else Pozytyw = False
  End Sub

  ''' <summary>
  ''' Only the three factor buttons are toggled; frmGamma itself stays enabled.
  ''' </summary>
  Private Sub chkCiezWl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCiezWl.CheckedChanged
    If chkCiezWl.Checked = True Then
      rbt110.Enabled = True
      rbt115.Enabled = True
      rbt135.Enabled = True
    Else
      rbt110.Enabled = False
      rbt115.Enabled = False
      rbt135.Enabled = False
    End If

  End Sub

 
  ''' <summary>
  ''' The back and exit buttons both close the form and differ only in the Kontynuacja value they
  ''' leave.
  ''' </summary>
  Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
    Kontynuacja = True : Me.Close()
  End Sub

  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    Kontynuacja = False : Me.Close()

  End Sub

  Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

  End Sub

  Private Sub GroupBox4_Enter_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter

  End Sub

  ''' <summary>
  ''' Shows an information box in the current language. For a Jezyk outside 0 to 4, both msg and
  ''' titleMessage stay Nothing.
  ''' </summary>
  Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    Dim ret As Integer
    Dim buttonsType As MsgBoxStyle
    Dim titleMessage As String = Nothing
    Dim msg As String = Nothing
    Select Case Jezyk
      Case 0 ' POLISH
        titleMessage = "Uwaga:"
        msg = "Dotyczy wyłącznie połączeń zakładkowych"
      Case 1 ' ENGLISH
        titleMessage = "Attention:"
        msg = "Applies only to overlapping connections"
      Case 2 ' RUSSIAN
        titleMessage = "Внимание:"
        msg = "Применяется только для соединений внахлестку"
      Case 3  'HUNGARY
        titleMessage = "Vidgyáz:"
        msg = "Csak könyvjelző linkekre vonatkozik"
      Case 4 'CZECH
        titleMessage = "Pozor:"
        msg = "Platí len pre kolenové spoje"
    End Select
    buttonsType = MsgBoxStyle.Information
    ret = MsgBox(msg, buttonsType, titleMessage)

  End Sub
End Class
