''' <summary>
''' Data of the typical task (Typowy): the static scheme Kod_przes, the number of spans
''' Liczba_przes, the span LKK in mm, the design and characteristic loads Obc_ob and Obc_ch in
''' kN/m2 and the deflection limit Ugie, all kept in BP7.cfg. Continue refuses a scheme whose sheet
''' Sprawdz_dlug finds longer than 14 m, saves BP7.cfg and opens the sheet choice in mode 2; after
''' a sheet is chosen the task goes on through the same geometry form, loads, statics and report as
''' the non-typical one, with the scheme's spans and one uniform load already in them.
''' </summary>
Public Class BP7_Dane
  ''' <summary>
  ''' The scheme buttons by Kod_przes 0 to 4: one, two and three spans, then the lapped schemes
  ''' whose sheet is 1.1 and 1.2 times the span (Sprawdz_dlug's factors).
  ''' </summary>
  Private Schemat() As RadioButton

  ''' <summary>
  ''' Sets the captions by Jezyk and copies the typical-task settings into the controls. Dane_Bp7 = 1
  ''' tells the sheet choice that the sheet's header needs no blSty lookup (BP7_Danebc sets 0).
  ''' </summary>
  Private Sub BP7_Dane_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dane_Bp7 = 1
    Schemat = {rbtSchemat0, rbtSchemat1, rbtSchemat2, rbtSchemat3, rbtSchemat4}
    Select Case Jezyk
      Case 0 ' POLISH
        Me.Text = "BP7 - Dane"
        Label5.Text = "Schemat statyczny"
        rbtSchemat0.Text = "1 przęsło"
        rbtSchemat1.Text = "2 przęsła"
        rbtSchemat2.Text = "3 przęsła"
        rbtSchemat3.Text = "zakład, 1.1 L"
        rbtSchemat4.Text = "zakład, 1.2 L"
        Label6.Text = "Liczba przęseł"
        Label7.Text = "Rozpiętość L"
        Label9.Text = "Obciążenie obliczeniowe"
        Label11.Text = "Obciążenie charakterystyczne"
        Label13.Text = "Ugięcie graniczne   L /"
      Case 1 ' ENGLISH
        Me.Text = "BP7 - Data"
        Label5.Text = "Static scheme"
        rbtSchemat0.Text = "1 span"
        rbtSchemat1.Text = "2 spans"
        rbtSchemat2.Text = "3 spans"
        rbtSchemat3.Text = "lapped, 1.1 L"
        rbtSchemat4.Text = "lapped, 1.2 L"
        Label6.Text = "Number of spans"
        Label7.Text = "Span L"
        Label9.Text = "Design load"
        Label11.Text = "Characteristic load"
        Label13.Text = "Deflection limit   L /"
      Case 2 ' RUSSIAN
        Me.Text = "BP7 - Данные"
        Label5.Text = "Статическая схема"
        rbtSchemat0.Text = "1 пролёт"
        rbtSchemat1.Text = "2 пролёта"
        rbtSchemat2.Text = "3 пролёта"
        rbtSchemat3.Text = "нахлёст, 1.1 L"
        rbtSchemat4.Text = "нахлёст, 1.2 L"
        Label6.Text = "Число пролётов"
        Label7.Text = "Пролёт L"
        Label9.Text = "Расчётная нагрузка"
        Label11.Text = "Нормативная нагрузка"
        Label13.Text = "Предельный прогиб   L /"
      Case 3 'HUNGARY
        Me.Text = "BP7 - Adatok"
        Label5.Text = "Statikai séma"
        rbtSchemat0.Text = "1 mező"
        rbtSchemat1.Text = "2 mező"
        rbtSchemat2.Text = "3 mező"
        rbtSchemat3.Text = "toldás, 1.1 L"
        rbtSchemat4.Text = "toldás, 1.2 L"
        Label6.Text = "Mezők száma"
        Label7.Text = "Fesztáv L"
        Label9.Text = "Mértékadó teher"
        Label11.Text = "Karakterisztikus teher"
        Label13.Text = "Lehajlási határ   L /"
      Case 4  'CZECH
        Me.Text = "BP7 - Data"
        Label5.Text = "Statické schéma"
        rbtSchemat0.Text = "1 pole"
        rbtSchemat1.Text = "2 pole"
        rbtSchemat2.Text = "3 pole"
        rbtSchemat3.Text = "přesah, 1.1 L"
        rbtSchemat4.Text = "přesah, 1.2 L"
        Label6.Text = "Počet polí"
        Label7.Text = "Rozpětí L"
        Label9.Text = "Návrhové zatížení"
        Label11.Text = "Charakteristické zatížení"
        Label13.Text = "Mezní průhyb   L /"
    End Select
    ' The same image halves as BP7_Danebc: Jezyk for btnDalej, Jezyk plus 5 for btnExit.
    btnDalej.Image = imlPrzyciski.Images.Item(Jezyk)
    btnExit.Image = imlPrzyciski.Images.Item(Jezyk + 5)

    ' The box holds 1 to 8 spans, as many as the geometry form has.
    nudPrzes.Minimum = 1
    nudPrzes.Value = Math.Min(8, Math.Max(1, Liczba_przes))
    ' Kod_przes 5 is three spans to Sprawdz_dlug and to the sheet choice alike, so it shows as 2.
    Select Case Kod_przes
      Case 0 To 4
        Schemat(Kod_przes).Checked = True
      Case 5
        rbtSchemat2.Checked = True
    End Select
    ' Checking a button that is already checked raises no event, so the span box is set here too.
    rbtSchemat_CheckedChanged(Nothing, Nothing)
    txbL.Text = Format(LKK, "")
    txbObcOb.Text = NaszFor(Obc_ob, "0.00")
    txbObcCh.Text = NaszFor(Obc_ch, "0.00")
    txbUgie.Text = Format(Ugie, "")

    ' As in BP7_Danebc: no point loads are carried into a new task.
    Dim k As Integer
    Dim i As Integer
    Ile_Pc = 0
    For k = 1 To 7
      For i = 1 To 10 : Pc_nf(k, i) = 0 : Next i
    Next k

    Select Case zegare
      Case 1
        BP7_PodpSkPr.Timer1.Stop()
        zegare = 0
      Case 2
        B7_Geom0.Timer1.Stop()
        zegare = 0
    End Select
  End Sub

  ''' <summary>
  ''' Schemes 0 to 2 have 1 to 3 spans, shown in the box and not editable; the lapped schemes 3 and
  ''' 4 take their number of spans from the box, at least 2 so that there is a lap.
  ''' </summary>
  Private Sub rbtSchemat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtSchemat0.CheckedChanged, rbtSchemat1.CheckedChanged, rbtSchemat2.CheckedChanged, rbtSchemat3.CheckedChanged, rbtSchemat4.CheckedChanged
    If rbtSchemat3.Checked Or rbtSchemat4.Checked Then
      nudPrzes.Minimum = 2
      nudPrzes.Enabled = True
    Else
      nudPrzes.Minimum = 1
      nudPrzes.Enabled = False
      For k As Integer = 0 To 2
        If Schemat(k).Checked Then nudPrzes.Value = k + 1
      Next k
    End If
  End Sub

  ''' <summary>
  ''' Stores the settings and lets Sprawdz_dlug check the sheet length; a sheet over 14 m is refused
  ''' with a message, the scheme and span are put back and the form stays. Otherwise BP7.cfg is saved
  ''' and the sheet choice opens in mode 2. When it returns with Kontynuacja True the scheme's
  ''' geometry and load are set up and the geometry form opens, handled as BP7_Wybblachy does in
  ''' mode 1: a Tryb_powrotu of 5 closes this form too, and Kontynuacja is True again afterwards.
  ''' </summary>
  Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click
    Dim KodStary As Integer = Kod_przes
    Dim LStary As Integer = LKK
    For k As Integer = 0 To 4
      If Schemat(k).Checked Then Kod_przes = k
    Next k
    Liczba_przes = CInt(nudPrzes.Value)
    LKK = CInt(CzytajSng(txbL.Text))
    Obc_ob = CzytajSng(txbObcOb.Text)
    Obc_ch = CzytajSng(txbObcCh.Text)
    Ugie = CInt(CzytajSng(txbUgie.Text))

    Sprawdz_dlug()
    If Kontynuacja = False Then
      Dim titleMessage As String = Nothing
      Dim msg As String = Nothing
      Select Case Jezyk
        Case 0 ' POLISH
          titleMessage = "Uwaga:"
          msg = "Długość blachy w tym schemacie przekracza 14 m"
        Case 1 ' ENGLISH
          titleMessage = "Attention:"
          msg = "The sheet length in this scheme exceeds 14 m"
        Case 2 ' RUSSIAN
          titleMessage = "Внимание:"
          msg = "Длина листа в этой схеме превышает 14 м"
        Case 3  'HUNGARY
          titleMessage = "Vigyázat:"
          msg = "A lemez hossza ebben a sémában meghaladja a 14 m-t"
        Case 4 'CZECH
          titleMessage = "Pozor:"
          msg = "Délka plechu v tomto schématu překračuje 14 m"
      End Select
      MsgBox(msg, MsgBoxStyle.Exclamation, titleMessage)
      Kod_przes = KodStary : LKK = LStary
      Kontynuacja = True
      Exit Sub
    End If
    Zapisz_B7cfg()

    Ister_wyb = 2 : BP7_Wybblachy.ShowDialog()
    If Kontynuacja Then
      Uklad_typowy()
      B7_Geom0.ShowDialog()
      If Tryb_powrotu = 5 Then Close()
    End If
    If Kontynuacja = False Then Kontynuacja = True
  End Sub

  ''' <summary>
  ''' The scheme's beam for the geometry form, which keeps these globals when Ile_L is not 0: spans
  ''' of LKK (1, 2 or 3 of them for schemes 0 to 2, Liczba_przes for the lapped schemes), plain
  ''' supports and sections, and for schemes 3 and 4 a lap at every inner support reaching 0.05 or
  ''' 0.10 of the span to each side, so that one sheet is 1.1 or 1.2 times the span as Sprawdz_dlug
  ''' counts it. The loads are one uniform load over the whole beam, Obc_ch characteristic and
  ''' Obc_ob design, as BP7_Belka_qc leaves a load it adds (the factor is their ratio); no point
  ''' loads.
  ''' </summary>
  Private Sub Uklad_typowy()
    Dim i As Integer
    Select Case Kod_przes
      Case 0, 1, 2
        Ile_L = Kod_przes + 1
      Case Else
        Ile_L = Liczba_przes
    End Select
    For i = 1 To 8
      L(i) = LKK
      TypPrzes(i) = 1 : Nr_plus(i) = 0 : Nr_doda(i) = 0 : TypSzcze(i) = 0
    Next i
    For i = 1 To 9
      TypPodp(i) = 1
      Zakl_LP(1, i) = 0 : Zakl_LP(2, i) = 0
    Next i
    If Kod_przes = 3 Or Kod_przes = 4 Then
      For i = 2 To Ile_L
        TypPodp(i) = 5
        Zakl_LP(1, i) = (Kod_przes - 2) * 0.05 * LKK
        Zakl_LP(2, i) = Zakl_LP(1, i)
        ' Marked on both neighbouring spans as BP7_DodajZ does: 20 left of the lap, 10 right, 30 both.
        If TypSzcze(i - 1) = 10 Then TypSzcze(i - 1) = 30 Else TypSzcze(i - 1) = 20
        If TypSzcze(i) = 20 Then TypSzcze(i) = 30 Else TypSzcze(i) = 10
      Next i
    End If

    Ile_qc = 1
    Ile_Pc = 0
    x1q(1) = 0 : x2q(1) = Ile_L * LKK
    q1c(1) = Obc_ch : q2c(1) = Obc_ch
    q1o(1) = Obc_ob : q2o(1) = Obc_ob
    If Obc_ch <> 0 Then Wspqc(1) = Obc_ob / Obc_ch Else Wspqc(1) = 1
    Typobc(1) = 1
  End Sub

  ''' <summary>
  ''' The back and exit buttons both close the form and differ only in the Kontynuacja value they
  ''' leave, as in BP7_Danebc.
  ''' </summary>
  Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
    Kontynuacja = True : Me.Close()
  End Sub

  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    Kontynuacja = False : Me.Close()
  End Sub
End Class
