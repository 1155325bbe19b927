Imports System.IO

''' <summary>
''' Holds no settings of its own: it reads and writes shared variables such as Jezyk, JezykL, Perfo,
''' Zadan and App1, which the data-entry forms opened from here also use.
''' </summary>
Public Class BP7_Wita
  ''' <summary>
  ''' Full path of the PDF viewer, found once in the Load handler and reused by PictureBox1_Click;
  ''' the handler hides PictureBox1 when no usable path is found.
  ''' </summary>
  Private Run_Mgs As String
  '
  Private Sub BP7_Wita_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    '
    App1 = Application.StartupPath
    '
    Czytaj_cfg()
    '
    M_ce(1, 0) = "Styczeń" : M_ce(1, 1) = "January" : M_ce(1, 2) = "Январь" : M_ce(1, 3) = "január" : M_ce(1, 4) = "Leden"
    ' Month names by number (rows 1 to 12) and by language (columns 0 to 4, in the same order as
    ' Jezyk: Polish, English, Russian, Hungarian, Czech), so M_ce(Nr_m_ca, Jezyk) gives the month
    ' shown in the caption; row 0 stays unfilled.
    M_ce(2, 0) = "Luty" : M_ce(2, 1) = "February" : M_ce(2, 2) = "Феврал" : M_ce(2, 3) = "február" : M_ce(2, 4) = "Únor"
    M_ce(3, 0) = "Marzec" : M_ce(3, 1) = "March" : M_ce(3, 2) = "Март" : M_ce(3, 3) = "március" : M_ce(3, 4) = "Březen"
    M_ce(4, 0) = "Kwiecień" : M_ce(4, 1) = "April" : M_ce(4, 2) = "Апрель" : M_ce(4, 3) = "áprlis" : M_ce(4, 4) = "Duben"
    M_ce(5, 0) = "Maj" : M_ce(5, 1) = "May" : M_ce(5, 2) = "Май" : M_ce(5, 3) = "május" : M_ce(5, 4) = "Květen"
    M_ce(6, 0) = "Czerwiec" : M_ce(6, 1) = "June" : M_ce(6, 2) = "Июнь" : M_ce(6, 3) = "június" : M_ce(6, 4) = "Červen"
    M_ce(7, 0) = "Lipiec" : M_ce(7, 1) = "July" : M_ce(7, 2) = "Июль" : M_ce(7, 3) = "július" : M_ce(7, 4) = "Červenec"
    M_ce(8, 0) = "Sierpień" : M_ce(8, 1) = "August" : M_ce(8, 2) = "Август" : M_ce(8, 3) = "augusztus" : M_ce(8, 4) = "Srpen"
    M_ce(9, 0) = "Wrzesień" : M_ce(9, 1) = "September" : M_ce(9, 2) = "Сентябрь" : M_ce(9, 3) = "szeptember" : M_ce(9, 4) = "Září"
    M_ce(10, 0) = "Październik" : M_ce(10, 1) = "October" : M_ce(10, 2) = "Октябрь" : M_ce(10, 3) = "október" : M_ce(10, 4) = "Řírjen"
    M_ce(11, 0) = "Listopad" : M_ce(11, 1) = "November" : M_ce(11, 2) = "Ноябрь" : M_ce(11, 3) = "november" : M_ce(11, 4) = "Listopad"
    M_ce(12, 0) = "Grudzień" : M_ce(12, 1) = "December" : M_ce(12, 2) = "Декабрь" : M_ce(12, 3) = "december" : M_ce(12, 4) = "Prosinec"

    ' JezykL chooses the logo separately from the text language: 0 and 1 both show image 0, and 2
    ' to 4 show images 2 to 4, as pctLogo_Click does; any other value leaves the logo empty.
    Select Case JezykL
      Case 0, 1 : pctLogo.Image = imlLogo.Images(0)
      Case 2 : pctLogo.Image = imlLogo.Images(2)
      Case 3 : pctLogo.Image = imlLogo.Images(3)
      Case 4 : pctLogo.Image = imlLogo.Images(4)
    End Select

    '
    Adapta()

    ' Setting Checked raises the CheckedChanged handlers below, which write Perfo and Zadan back.
    ' For Perfo 2, rbt2a also forces the non-typical task and locks GroupBox2, the same as a user
    ' click on rbt2a.
    Select Case Perfo
      Case 0 : rbt1.Checked = True : GroupBox2.Enabled = True
      Case 1 : rbt2.Checked = True : GroupBox2.Enabled = True
      Case 2 : rbt2a.Checked = True : rbt4.Checked = True : GroupBox2.Enabled = False

    End Select
    '
    Select Case Zadan
      Case 0 : rbt3.Checked = True
      Case 1 : rbt4.Checked = True
    End Select
    '
    ' dla form Obciaz
    '
    Kont_Hi(1) = BP7_Obciaz.btnDodaj_obc.Top
    Kont_Hi(2) = BP7_Obciaz.btnModyf_obc.Top
    Kont_Hi(3) = BP7_Obciaz.btnUsun_obc.Top
    Kont_Hi(4) = BP7_Obciaz.btnWroc.Top
    Kont_Hi(5) = BP7_Obciaz.GroupBox7.Top
    Kont_Hi(6) = BP7_Obciaz.btnDalej.Top
    Kont_Hi(7) = BP7_Obciaz.PictureBox1.Top
    '
    podzia_kop = 0
    n_fald = 0

    ' GetValue returns "nie ma" when the value is missing and Nothing when the key is missing; VB
    ' treats Nothing = "" as True, so both cases move on to the Acrobat.exe key.
    Run_Mgs = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\AcroRd32.exe", "", "nie ma")
    If Run_Mgs = "" Or Not File.Exists(Run_Mgs) Then
      '
      Run_Mgs = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\Acrobat.exe", "", "nie ma")
      If Run_Mgs = "" Or Not File.Exists(Run_Mgs) Then PictureBox1.Visible = False
    End If
    '
    druk = False
    '
    If zegare <> 0 Then
      Select Case zegare
        Case 1
          BP7_PodpSkPr.Timer1.Stop()
          zegare = 0
        Case 2
          B7_Geom0.Timer1.Stop()
          zegare = 0
      End Select
    End If
  End Sub
  '
  '
  ' plik cfg
  Sub Czytaj_cfg()
    '
    Dim Merg As String = "", Kodimp As UInt32
    '
    FileOpen(1, App1 & "\Configs\BP7.cfg", OpenMode.Input)
    Input(1, Jezyk) ' Jezyk
    Input(1, JezykL) ' Jezyk logo
    Input(1, Merg) ' Odstep
    Input(1, Ile_blachzw) ' blachy_zwyk
    Input(1, Ile_blachzakl) ' blachy_zakl
    Input(1, Merg) ' Odstep
    Input(1, Perfo) ' perfor
    Input(1, Zadan) ' zadan
    Input(1, Merg) ' Odstep
    Input(1, Kod_przes) ' kod_forma
    Input(1, Liczba_przes) ' Ile_form
    Input(1, Merg) ' Odstep
    Input(1, LKK) ' Liczba_kot_sow
    Input(1, Merg) ' Odstep
    Input(1, b) ' Odstep blach sw
    Input(1, Z_Zak) ' Z_Zak
    Input(1, Merg) ' Odstep
    Input(1, Obc_ob) ' Obc obw.
    Input(1, Merg) ' Odstep
    Input(1, Obc_ch) ' Obc charak.
    Input(1, Merg) ' Odstep
    Input(1, Ugie) ' Ugięcia
    Input(1, Merg) ' Odstep
    Input(1, Kodimp) ' Obc punktowe
    Input(1, Merg) ' Odstep
    ' The file stores the point-load option as a number; only 1 turns Pozytyw on, and any other
    ' value turns it off.
    If Kodimp = 1 Then Pozytyw = True Else Pozytyw = False
    ' LineInput reads the whole line, commas included, so header texts are kept whole instead of
    ' being split into fields.
    Nagl4 = LineInput(1) ' Naglowki
    Nagl6 = LineInput(1)
    Input(1, Fireyes) ' DFire
    Input(1, Firelim) ' DFirelim
    Input(1, Merg) ' Odstep
    Input(1, Wybr_bla_nr) ' kod blach
    Input(1, Wybr_t_nr)
    Input(1, Merg) ' Odstep
    Input(1, StalW(1))
    Input(1, StalW(2))
    Input(1, StalW(3))
    Input(1, StalW(4))
    Input(1, Merg) ' Odstep
    Input(1, Uw_cwl) ' UwzglCwla
    Input(1, GammaCwla) ' Gamma Cw.La
    Input(1, Merg) ' Odstep
    Input(1, Norma) ' norma
    Input(1, Merg) ' Odstep
    Input(1, n_fald) ' Ile_fald
    Input(1, Merg) ' Odstep
    FileClose(1)
    '
  End Sub
  '
  '
  Public Sub Adapta()
    '
    Select Case Jezyk
      Case 0
        btnMBL.Text = "Katalog łączników"
        lblTytul1.Text = "PROGRAM DOBORU"
        lblTytul2.Text = "BLACH"
        lblTytul3.Text = "TRAPEZOWYCH"
        GroupBox1.Text = "Blachy:"
        GroupBox2.Text = "Układy:"
        rbt1.Text = "Pełne"
        rbt2.Text = "Perforowane"
        rbt2a.Text = "Podwójne"
        rbt3.Text = "Typowy"
        rbt4.Text = "Nietypowy"
        UwagaS = "UWAGA"
      Case 1
        btnMBL.Text = "Connectors library"
        lblTytul1.Text = "RESISTANCE CALCULATIONS"
        lblTytul2.Text = "OF TRAPEZOIDAL"
        lblTytul3.Text = "SHEETS"
        GroupBox1.Text = "Sheets:"
        GroupBox2.Text = "Arranngement:"
        rbt1.Text = "Plaine"
        rbt2.Text = "Perforated"
        rbt2a.Text = "Doubled"
        rbt3.Text = "Typical"
        rbt4.Text = "Particular"
        UwagaS = "ATTENTION"
      Case 2
        btnMBL.Text = "Библиотека соединителей"
        lblTytul1.Text = "ПРОГРАМMА ДЛЯ"
        lblTytul2.Text = "ПОДБОРА"
        lblTytul3.Text = "ПРОФНАСТЛОВ"
        GroupBox1.Text = "Листы:"
        GroupBox2.Text = "Система:"
        rbt1.Text = "Полные"
        rbt2.Text = "Перфорирован."
        rbt2a.Text = "Двойые"
        rbt3.Text = "Типовая"
        rbt4.Text = "Особая"
        UwagaS = "ВНИМАНИЕ"
      Case 3
        btnMBL.Text = "Connectors library"
        lblTytul1.Text = "PROGRAM A"
        lblTytul2.Text = "TRAPÉZELEMEZEK"
        lblTytul3.Text = "SZÁNITÁSÁNOZ"
        GroupBox1.Text = "Lemez:"
        GroupBox2.Text = "Rendszer:"
        rbt1.Text = "Teli"
        rbt2.Text = "Perforait"
        rbt2a.Text = "Doubled"
        rbt3.Text = "Tipikus"
        rbt4.Text = "Egyedi"
        UwagaS = "VIDGYÁZ"
      Case 4
        btnMBL.Text = "Connectors library"
        lblTytul1.Text = "PROGRAM PRO"
        lblTytul2.Text = "VÝPOČET UNOSNOSTÍ"
        lblTytul3.Text = "TRAPÉZOVÝCH PLECHŮ"
        GroupBox1.Text = "Plech:"
        GroupBox2.Text = "Zadání:"
        rbt1.Text = "Plný prářez"
        rbt2.Text = "Perforovaný"
        rbt2a.Text = "Doubled"
        rbt3.Text = "Typové"
        rbt4.Text = "Netypové"
        UwagaS = "POZOR"
    End Select
    '
    Dim Fnam As String
    '
    Select Case Jezyk
      Case 0 : Fnam = "BP7pl.txt"
      Case 1 : Fnam = "BP7gb.txt"
      Case 2 : Fnam = "BP7ru.txt"
      Case 3 : Fnam = "BP7hu.txt"
      Case 4 : Fnam = "BP7cz.txt"
    End Select
    '

    Fnam = App1 & "\Dict\" & Fnam
    ' Blank lines are moved out in place: each non-blank line is copied down to the next free
    ' slot, and the array keeps its length. For example, {"a","","b"} becomes {"a","b","b"}.
    ' Msgtxt indices therefore count non-blank lines only, and the slots at the end repeat earlier
    ' lines.
    Dim str() As String = File.ReadAllLines(Fnam)
    Dim str1 As Integer = 0

    For i = 0 To str.Length - 1
      If (str(i).Trim.Length > 0) Then
        str(str1) = str(i)
        str1 += 1
      End If
      '
    Next
    '
    Msgtxt = str
    '
    Fnam = App1 & "\Dict\BP7_BL.txt"
    ' BP7_BL.txt is the same for every language and is compacted the same way into MsgBl.
    Dim hbl() As String = File.ReadAllLines(Fnam)
    str1 = 0

    For i = 0 To hbl.Length - 1
      If (hbl(i).Trim.Length > 0) Then
        hbl(str1) = hbl(i)
        str1 += 1
      End If
      '
    Next

    MsgBl = hbl

    ' Reads version, month number, year and wsp_obc in this order. Without the file, fixed month,
    ' year and wsp_obc values are used, and wer keeps whatever value it already had.
    If File.Exists(App1 & "\Baza\Wera.txt") Then
      ' Odczytanie wersji i daty
      FileOpen(1, App1 & "\Baza\Wera.txt", OpenMode.Input)
      Input(1, wer)
      Input(1, Nr_m_ca)
      Input(1, Nr_Rok)
      Input(1, wsp_obc)
      FileClose(1)
      '
    Else
      '
      ' Nie ma pliku Wera.txt
      '
      Nr_m_ca = 5
      Nr_Rok = 2025
      wsp_obc = 2
    End If
    '

    If File.Exists(App1 & "\Strn\A.dan") Then
      ' BP761 only records whether A.dan exists; the file is not read here.
      BP761 = True
    Else
      BP761 = False

    End If

    ' The caption reads the month name with Nr_m_ca as the row, so a month outside 1 to 12 from
    ' Wera.txt would index row 0 or go out of range.
    Text = "BP       " & wer & "        " & M_ce(Nr_m_ca, Jezyk) + "  " & Nr_Rok                 '  Wersja programu

    ' imlPrzyciski holds the five continue images (0 to 4) and then the five exit images (5 to 9),
    ' in Jezyk order. For example, Jezyk 3 gives images 3 and 8.
    btnDalej.Image = imlPrzyciski.Images(Jezyk)
    btnExit.Image = imlPrzyciski.Images(Jezyk + 5)
    '
    ' Sort baz blach
    '
    wsz_bla = 0
    wsz_blaV = 0
    wsz_blaP = 0
    '
    If File.Exists(App1 & "\Baza\bl250.txt") Then
      ' The 250 and 280 databases are optional and get a count of 0 when their file is missing.
      ' The 320 and 350 files below are read without any check.
      Czytaj_bl(blstl, "bl250", wsz_bla, nbl250)
    Else
      nbl250 = 0
    End If
    '
    If File.Exists(App1 & "\Baza\bl280.txt") Then
      Czytaj_bl(blstl, "bl280", wsz_bla, nbl280)
    Else
      nbl280 = 0
    End If
    Czytaj_bl(blstl, "bl320", wsz_bla, nbl320)
    Czytaj_bl(blstl, "bl350", wsz_bla, nbl350)
    Czytaj_bl(blstlV, "blV320", wsz_blaV, nblV320)
    Czytaj_bl(blstlV, "blV350", wsz_blaV, nblV350)
    Czytaj_bl(blstlP, "blP320", wsz_blaP, nblP320)
    Czytaj_bl(blstlP, "blP350", wsz_blaP, nblP350)
    Czytaj_blSty()
  End Sub
  '
  '
  Private Sub pctLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pctLogo.Click
    ' Clicking the logo cycles JezykL 0, 2, 3, 4, 0 and skips 1; it changes only the image, not
    ' the text language.
    JezykL = JezykL + 1
    If JezykL = 1 Then JezykL = 2
    If JezykL = 5 Then JezykL = 0
    '
    pctLogo.Image = imlLogo.Images(JezykL)
    '
  End Sub
  '
  Private Sub btnPL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPL.Click
    ' Each flag button sets the text language and calls Adapta, which reloads the dictionaries,
    ' the version data and the sheet databases.
    Jezyk = 0
    Adapta()
  End Sub
  Private Sub btnGB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGB.Click
    Jezyk = 1
    Adapta()
  End Sub
  Private Sub btnRU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRU.Click
    Jezyk = 2
    Adapta()
  End Sub
  Private Sub btnHU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHU.Click
    Jezyk = 3
    Adapta()
  End Sub
  Private Sub btnCZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCZ.Click
    Jezyk = 4
    Adapta()
  End Sub
  '
  '
  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    '
    FileClose()
    End

  End Sub
  '
  '
  Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click
    '
    Kontynuacja = True
    '
    Select Case Perfo
      ' Only the typical task (Zadan 0) sets the six WspolCwla coefficients before its dialog; the
      ' non-typical dialogs get whatever values WspolCwla already holds. Perfo 2 matches no case,
      ' so no dialog opens for it.
      Case 0
        Select Case Zadan
          Case 0
            WspolCwla(0) = 1
            WspolCwla(1) = 1
            WspolCwla(2) = 1
            WspolCwla(3) = 1.1
            WspolCwla(4) = 1.13
            WspolCwla(5) = 1
            '
            BP7_Dane.ShowDialog()

          Case 1
            '
            BP7_Danebc.ShowDialog()

        End Select
        '
      Case 1
        Select Case Zadan
          Case 0
            WspolCwla(0) = 1
            WspolCwla(1) = 1
            WspolCwla(2) = 1
            WspolCwla(3) = 1.1
            WspolCwla(4) = 1.13
            WspolCwla(5) = 1
            '
            BP7_Dane.ShowDialog()

          Case 1
            '
            BP7_Danebc.ShowDialog()

        End Select
    End Select
    '
    If zegare <> 0 Then
      ' Same timer clean-up as in the Load handler, repeated because the dialog just closed may
      ' have started a timer.
      Select Case zegare
        Case 1
          BP7_PodpSkPr.Timer1.Stop()
          zegare = 0
        Case 2
          B7_Geom0.Timer1.Stop()
          zegare = 0
      End Select
    End If

    If Kontynuacja = False Then
      Me.Close()

    End If

  End Sub
  '
  Private Sub rbt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt1.CheckedChanged
    ' These handlers do not test Checked, so they also run when their button is unchecked; any new
    ' side effect here runs on both transitions.
    Perfo = 0 : GroupBox2.Enabled = True
  End Sub
  Private Sub rbt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt2.CheckedChanged
    Perfo = 1
    GroupBox2.Enabled = True

  End Sub
  Private Sub rbt2a_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt2a.CheckedChanged

    ' Choosing the double sheet always forces the non-typical task and locks GroupBox2, so Zadan
    ' cannot be changed back while rbt2a is selected.
    Perfo = 2
    Zadan = 1 : rbt4.Checked = True : GroupBox2.Enabled = False
  End Sub
  Private Sub rbt3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt3.CheckedChanged
    Zadan = 0
  End Sub
  Private Sub rbt4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt4.CheckedChanged
    Zadan = 1
  End Sub

  Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

  End Sub

  Private Sub btnMBL_Click(sender As Object, e As EventArgs) Handles btnMBL.Click
    Dim programname As Integer
    ' Shell with Wait set to True blocks this form until MBL.exe exits or 10000 ms pass.
    programname = Shell(App1 & "\Styki\MBL.exe", AppWinStyle.NormalFocus, True, 10000)

  End Sub

  Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
    '
    Dim App_prg As String
    ' The brochure is opened with the viewer path stored in Run_Mgs. Both paths are wrapped in
    ' quotes so that spaces in folder names do not split the arguments.
    App_prg = App1 & "\Opis\BroszuraBP-1_3.pdf"

    Dim programname As Integer
    programname = Shell("""" + Run_Mgs + """ """ + App_prg + """", AppWinStyle.NormalFocus, True, 0)

  End Sub
End Class
