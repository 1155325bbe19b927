Imports System.IO.StreamWriter    'Pliki
Module BP7_Moddule
    Public Podwoj As Integer
    Public PodwojS As String
    Public App1 As String
    Public Jezyk As Integer
    Public JezykL As Integer
    Public Liczba_przes As Integer
    Public LKK As Integer
    Public Const Ctrl As String = vbCrLf
    Public Const rad As Double = 57.29577951301523
    Public Nr_Rok As Integer
    Public Szuka As Integer
    Public Kod_przes As Integer
    Public kan As System.IO.StreamWriter
    Public Ile_blach As Integer 'liczba wystąpień tablicy blacha
    Public Ile_blachzw As Integer 'liczba wystąpień tablicy blacha2
    Public Ile_blachzakl As Integer   'liczba wystąpien blach zakladanych
    Public Nr_m_ca As Integer
    Public b_poza(100) As Boolean
    Public Ile_L As Integer
    Public Fireyes As Integer
    Public Norma As Integer
    Public Perfo As Integer
    Public Zadan As Integer
    Public L(18) As Integer
    Public L_old(18) As Integer
    Public Nr_doda(18) As Integer
    Public Nr_plus(18) As Integer
    Public StalW(4) As Integer
    Public Stal(4) As String
    Public TypW(23) As Integer
    Public Ile_t As Integer
    Public Ile_St As Integer
    Public Ile_Z As Integer
    Public TypDodaW(9) As Integer   '0-BP7 inne
    Public Infol(100) As Integer   ' inf. o lacz. 0-można 1-nie można 2-można ale wychodzi wyjscie poziemne 
    Public Ister As Integer
    Public Ister_ob As Integer
    Public Ister_wyb As Integer
    Public fyb As Integer
    Public Msgtxt() As String
    Public Nr_podp_edy As UShort
    Public Nr_obc_edy As Integer
    Public Nr_prze_edy As Integer 'numer przebiegu bieżącego edytowanej stalej lub obciążenia
    Public AktPZ As Integer 'obciazen skupionych
    Public AktPU As Integer 'obciazen rozlozonych
    Public AktPUuz As Integer 'uzytk.obciazen rozlozonych
    Public Ile_qc As Integer 'liczba obciążeń rozloż. (bez trójkątnych)


    Public StalWyb As Integer 'numer Wybranego gatunku stali
    Public nrL As Object 'numer Wybranej lini na Combobox
    Public Ugie As Integer 'Ugiecie wyrazone w stopniach (=100*180/rad)
    Public Uw_cwl As Integer
    Public Firelim As Single
    Public GammaCwla As Single
    Public Wybr_bla_nr As Integer 'numer bloku danych wybranej blachy
    Public Wybr_t_nr As Integer 'numer bloku danych wybranej grubosci
    Public Wybr_bla134 As Integer 'numer bloku danych B7CBLEA1-A4
    Public Wybr_bla117 As Integer 'numer bloku danych B7CBLEA1-17
    Public Nos_lacz As Single 'noszenie lacznej
    Public Nos_lacz1 As Single
    Public Nos_lacz2 As Single
    Public Nos_lacz3 As Single
    Public Muc As Single
    Public Quc As Single
    Public t_do_lacz As Single
    Public t_do_lacz2 As Single
    Public t1A As Single
    Public t2B As Single
    Public t3P As Single
    Public t3L As Single
    Public MomZak As Single
    Public SipZak1 As Single
    Public SipZak2 As Single
    Public NrParam As Integer
    Public Licz_podp As Integer 'licznik podparc 
    Public Categ As Integer
    Public Podpar As Integer
    Public Dane_Bp7 As Integer 'tryb pracy programu   1-zerowanie
    Public bz As Single
    Public hw As Single
    Public l_end As Single
    Public l_bl As Single
    Public l_sb As Single
    Public po As Single
    Public t_supp As Single
    Public R_wRd2022 As Single
    Public Z_Zak As Single
    Public NP As Integer ' liczba podparc wewnetrznych
    Public NL As Integer
    Public NR As Integer
    Public Nr_prze_edy1 As Integer
    Public Zak_Mi As Single = 0.05
    Public Zak_Ma As Single = 0.15
    Public A_ram As Integer
    Public Nr_podp_Uc As Integer
    Public Ile_wkr As Integer
    Public Ile_wkr2 As Integer
    Public PrzypadZakl As Integer
    Public PrzypadZak2 As Integer
    Public PrzypadUciag As Integer
    Public PrzypadUci2 As Integer
    Public Zlok As Integer
    Public ZlokL As Integer
    Public ZlokP As Integer
    Public Zopt As Integer
    Public Zmax As Integer
    Public Zmin As Integer
    Public NazwaWkr As String
    Public LPLP As String 'wybor cwla Lewa przod lub prawa przod
    Public BP761 As Boolean = True 'powinien byc true
    Public ListaPZ(7) As Integer 'czy w zakladce Normy jest zaznaczony wydruk 0-nie jest 1- jest
    Public PW(9) As Integer 'przypadki z regionu
    Public ListaPSt(9) As Object
    Public StalBla(100) As Integer
    Public nrOK As Integer
    Public nrOK2 As Integer
    Public nrOK3 As Integer
    Public Kontynuacja As Boolean
    Public Akty As Single
    Public b As Single
    Public Obc_ob As Single
    Public Obc_ch As Single
    Public TotalL1 As Single
    ''' <summary>
    ''' Writes the same report header twice: first to BP1.wyd, which is closed at the end of that
    ''' pass, then to BP.wyd, which stays open in kan so that later writers (IndexL, IndexG,
    ''' Wykladnik, Nozka) append the report body to it. Both files are overwritten, not appended,
    ''' and written as Unicode. Each pass adds 80 to Akty, so one call raises Akty by 160.
    ''' </summary>
    Public Sub Glowka()
        ' No local i is declared here, so this loop runs on the module-level i and leaves it at 3
        ' when the header is done.
        For i = 1 To 2
            If i = 1 Then
                kan = New System.IO.StreamWriter(App1 & "\BP1.wyd", False, System.Text.Encoding.Unicode)
            Else : kan = New System.IO.StreamWriter(App1 & "\BP.wyd", False, System.Text.Encoding.Unicode)
            End If
            kan.WriteLine("1,181.,0.,0,1")
            kan.WriteLine("1,181.,0.1,1")
            kan.WriteLine("1,0.,0.,0")
            kan.WriteLine("1,180.,0.,1")
            kan.WriteLine("1,180.,15.,1")
            kan.WriteLine("1,0.,15.,1")
            kan.WriteLine("1,0.,0.,1")
            ' This local L hides the module array L(18) inside Glowka. The length of the current
            ' load-case name, taken from M_ce by Nr_m_ca and Jezyk, picks the x position used here
            ' and again for the version line.
            Dim L = Len(M_ce(Nr_m_ca, Jezyk))    'nazwa ukladu obc.
            If L > 6 Then kan.WriteLine("1,143.,15.,0") : kan.WriteLine("1,143.,0.,1") Else Kan.WriteLine("1,146.,15.,0") : Kan.WriteLine("1,146.,0.,1") 'FramewyrKosDestru
            Kan.WriteLine("5,2.,2.,47.6,12.0")
            Dim wt As String 'juz nie jest niezbędna lmoze miec rózna wartosc dla poszczególnych wyjsc
            ' JezykL picks the logo bitmap under the Logos folder. For any value outside 0 to 4,
            ' wt stays Nothing and only the folder path is written.
            Select Case JezykL
                Case 0, 1
                    wt = "BPlogon.bmp"
                Case 2
                    wt = "BPlogoU.bmp"
                Case 3
                    wt = "BPlogow.bmp"
                Case 4 : wt = "SATJAMPR4.bmp"
                    'nie ma innych
            End Select
            Kan.WriteLine(App1 & "\Logos\" & wt)
            ' The trimmed titles are stored back into the module fields, so Zapisz_B7cfg later
            ' saves the trimmed text.
            Nagl4 = Nagl4.Trim()
            Nagl6 = Nagl6.Trim()
            Dim l4 = Len(Nagl4)
            Dim l6 = Len(Nagl6)
            ' The second title line is cut to at most 47 characters in every layout.
            If l6 > 47 Then l6 = 47
            Dim w As String
            ' Titles under 38 characters get one line in the larger text record. Titles of 38 to
            ' 42 characters get one line in a smaller record. Longer titles are split over two
            ' lines.
            Select Case l4
                Case Is < 38
                    Kan.WriteLine("3,52.,6.,7,2.4,4.5,1.,0.,0,0,0,700,5")
                    Kan.WriteLine(Nagl4)
                    Kan.WriteLine("3,52.,12.,7,1.8,4.0,1.,0.,0,0,0,700,5")
                    Kan.WriteLine(Mid(Nagl6, 1, l6))
                Case Is < 43
                    Kan.WriteLine("3,52.,5.0,7,2.0,3.5,1.,0.,0,0,0,700,5")
                    w = Mid(Nagl4, 1, l4)
                    Kan.WriteLine(w)
                    Kan.WriteLine("3,52.,12.0,7,1.8,4.0,1.,0.,0,0,0,700,5")
                    Kan.WriteLine(Mid(Nagl6, 1, l6))
                ' Breaks at the last space within the first 42 characters, keeping that space, or
                ' at 42 if there is none. Example: a 60-character title whose last such space is
                ' at 35 prints characters 1 to 35, then the remaining 25 characters.
                Case Else
                    w = Mid(Nagl4, 1, 42)
                    Dim l10 = InStrRev(w, " ") 'jesli zmiescil sie tytul 1 linia to mozna w druga linie wpisac 42 znaki jesli nie to trzeba napisac resztę w 23 linii
                    If l10 = 0 Then l10 = 42
                    Kan.WriteLine("3,52.,4.0,7,2.0,3.5,1.,0.,0,0,0,700,5")
                    w = Mid(Nagl4, 1, l10)
                    Kan.WriteLine(w)
                    Dim l12 = l4 - l10  'czy dluzsz od 42
                    Dim w1 = Mid(Nagl4, l10 + 1, l12)
                    ' A remainder over 42 characters is cut to 42 and then back to its last space,
                    ' so anything beyond two lines is dropped.
                    If l12 > 42 Then
                        w1 = Mid(w1, 1, 42) : l12 = InStrRev(w1, " ")
                        If l12 = 0 Then l12 = 42
                        w1 = Mid(w1, 1, l12)
                    End If
                    Kan.WriteLine("3,52.,8.5,7,2.0,3.5,1.,0.,0,0,0,700,5")
                    Kan.WriteLine(w1)
                    Kan.WriteLine("3,52.,13.0,7,1.8,4.0,1.,0.,0,0,0,700,5")
                    Kan.WriteLine(Mid(Nagl6, 1, l6))
            End Select

            Kan.WriteLine("3,146.5,7.5,1,1.7,3.5,1.,0.,0,0,0,400,5")
            ' TimeString has the form HH:mm:ss, so removing its last three characters leaves
            ' HH:mm. The revision text rew follows the time.
            Kan.WriteLine(Format(Now, "dd/MM/yy") + " " + Mid(TimeString, 1, Len(TimeString) - 3) + " " + rew)
            'drukuje date wydruku rewizja
            If Jezyk = 2 Then Kan.WriteLine("8,1")
            If L > 6 Then kan.WriteLine("3,143.5,12.0,1,1.7,3.5,1.,0.,0,0,0,400,5") Else Kan.WriteLine("3,146.5,12.0,1,1.7,3.5,1.,0.,0,0,0,400,5")
            If BP761 Then
                ' When BP761 is set, the version is followed by "(" and the load-case name. Names
                ' over 8 characters get no closing parenthesis.
                If L > 8 Then
                    Kan.WriteLine(wer + "(" + M_ce(Nr_m_ca, Jezyk)) ' wersja programu i nazwa obciazenia

                Else : Kan.WriteLine(wer + "(" + M_ce(Nr_m_ca, Jezyk) + ")") ' wersja programu i nazwa obciazenia
                End If
            Else : Kan.WriteLine(wer)
            End If
            Kan.WriteLine("3,1.,20.0,1,1.7,3.5,1.,0.,0,0,0,400,5")
            Kan.WriteLine(".")
            Akty = Akty + 80
            If i = 1 Then Kan.Close()
        Next i
    End Sub
    ''' <summary>
    ''' Writes Litera in a small text record placed between two offset records of opposite sign,
    ''' +1.0 then -1. IndexG and Wykladnik write the same pair with the signs swapped and produce
    ''' identical output. All three need kan already open, which in this module happens only in
    ''' Glowka.
    ''' </summary>
    Public Sub IndexL(ByVal Litera As String)
        Kan.WriteLine("3,,@1.0,1,1.37,2.6,1.,0.,0,0,0,400,5")
        Kan.WriteLine(Litera)
        Kan.WriteLine("3,,@-1.,1,0.5,2.6,1.,0.,0,0,0,400,5")
        Kan.WriteLine(" ")
    End Sub
    Public Sub IndexG(ByVal Litera As String)
        Kan.WriteLine("3,,@-1.0,1,1.37,2.6,1.,0.,0,0,0,400,5")
        Kan.WriteLine(Litera)
        Kan.WriteLine("3,,@1.,1,0.5,2.6,1.,0.,0,0,0,400,5")
        Kan.WriteLine(" ")
    End Sub
    ''' <summary>
    ''' Formats liczba with the pattern ASt, then turns every comma into a dot, so report and config
    ''' numbers use a dot whatever the locale. Example: on a comma-decimal system, Format(12.34,
    ''' "##0.0") gives "12,3", which becomes "12.3". Patterns with grouping commas would have those
    ''' replaced too.
    ''' </summary>
    Public Function NaszFor(ByVal liczba, Optional ByRef ASt = "##0.0") As String
        Dim x As String = Format(liczba, ASt) 'tworzy string
        NaszFor = Replace(x, ",", ".") 'zamienia przecinki dziesietne na kropki
    End Function

    ''' <summary>
    ''' Moves Akty down by 4 and writes the footer text Msgtxt(24) there. The five records that
    ''' follow use x values 2 and 175 and y values Akty-4 and Akty+2, ending on their starting
    ''' point. Example: with Akty at 100 on entry, the text sits at 104.0, the corners at 100.0 and
    ''' 106.0, and the closing blank at 116.0.
    ''' </summary>
    Public Sub Nozka()
        Akty = Akty + 4.0
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.4,3.,1.,0.,0,0,0,400,5")
        If Norma = 2010 Then
            Kan.WriteLine(Msgtxt(24)) 'Norma02
        Else : Kan.WriteLine(Msgtxt(24))
        End If

        Kan.WriteLine("1,2.," & NaszFor(Akty - 4.0, "###0.0") & ",0,1")
        Kan.WriteLine("1,175.," & NaszFor(Akty - 4.0, "###0.0") & ",1,1")
        Kan.WriteLine("1,175.," & NaszFor(Akty + 2.0, "###0.0") & ",1,1")
        Kan.WriteLine("1,2.," & NaszFor(Akty + 2.0, "###0.0") & ",1,1")
        Kan.WriteLine("1,2.," & NaszFor(Akty - 4.0, "###0.0") & ",1,1")
        Kan.WriteLine("3,10.," & NaszFor(Akty + 12.0, "##0.0") & ",1,1.5,3.5,1.,0.,0,0,0,400,5")
        Kan.WriteLine(" ")
    End Sub
    ''' <summary>
    ''' Returns the larger of Z_Zak times the longer of L1 and L2, rounded up, and a floor of
    ''' max(100, 1.5*hbl rounded up). Adding 0.99 before Int rounds up unless the fraction is under
    ''' 0.01. Example: Z_Zak 0.10, L1 3000, L2 4500 gives 450; hbl 135 gives a floor of 203; the
    ''' result is 450.
    ''' </summary>
    Public Function Opty_Z(ByVal hbl, ByVal L1, ByVal L2) As Integer

        Dim x = Z_Zak * Math.Max(L1, L2)        'liczba kostek
        Dim z As Integer = Int(x + 0.99)                   'w gore
        Dim f As Integer = Math.Max(100, Int(1.5 * hbl + 0.99)) 'min w kostkach
        Return Math.Max(z, f)
    End Function
    ''' <summary>
    ''' Reads the module field Zopt, so Zopt must be set before this is called. Example: Zopt 450
    ''' gives Int(518.49) = 518.
    ''' </summary>
    Public Function Maxi_Z() As Integer
        Return Int(1.15 * Zopt + 0.99)
    End Function
    ''' <summary>
    ''' Takes 90% of Zopt rounded up, capped at 1000, then applies the same hbl-based floor as
    ''' Opty_Z. Example: Zopt 450 and hbl 135 give max(405, 203) = 405.
    ''' </summary>
    Public Function Mini_Z(ByVal hbl) As Integer
        Dim z As Integer = Math.Min(Int(0.9 * Zopt + 0.99), 1000)
        Dim f As Integer = Math.Max(100, Int(1.5 * hbl + 0.99)) 'min w kostkach
        Return Math.Max(z, f)
    End Function
    ''' <summary>
    ''' Reads and discards Ile_rek lines from file number 1, which must already be open for input.
    ''' </summary>
    Public Sub Przewin(ByVal Ile_rek)
        For k As Integer = 1 To Ile_rek
            Dim Buf As String = LineInput(1)
        Next k
    End Sub
    ''' <summary>
    ''' An unlisted Kod_przes leaves przes at 0, so Kontynuacja stays True. The test is strictly
    ''' greater: Kod_przes 0 with LKK 14000 gives 14 and passes, while Kod_przes 2 with LKK 5000
    ''' gives 15 and sets Kontynuacja to False.
    ''' </summary>
    Public Sub Sprawdz_dlug() 'sprawdza czy rozstaw podparc planowany nie przekracza 14m
        Kontynuacja = True
        Dim przes As Single
        Select Case Kod_przes
            Case 0
                przes = 0.001
            Case 1
                przes = 0.002
            Case 2, 5
                przes = 0.003
            Case 3
                przes = 0.0011
            Case 4
                przes = 0.0012
        End Select
        If CDec(przes) * LKK > 14 Then Kontynuacja = False
    End Sub
    Public Sub Wykladnik(ByVal Litera As String)
        Kan.WriteLine("3,,@-1.0,1,1.37,2.6,1.,0.,0,0,0,400,5")
        Kan.WriteLine(Litera)
        Kan.WriteLine("3,,@1.,1,0.5,2.6,1.,0.,0,0,0,400,5")
        Kan.WriteLine(" ")
    End Sub
    'cząstka po pierwszej spacji to nie znaczy ze ogłoszono to bez perfo(dotychczasowe rozp. )
    Public nSty As Integer
    ''' <summary>
    ''' Filled by Czytaj_blSty for indexes 1 to nSty. Columns 1 to 4 of oSty are copied by Wyroznik
    ''' into po, fi, hbl and n_fald.
    ''' </summary>
    Public blaSty(50) As String, oSty(4, 50) As Single
    ''' <summary>
    ''' Looks up the sheet identifier in the blSty table and returns its pitch, fi and height
    ''' through the ByRef arguments, also setting n_fald, podzia_kop, j_nf, j_nf_kop and s_fald. The
    ''' parameter po hides the module field po, and the local i hides the module i.
    ''' </summary>
    Public Sub Wyroznik(ByVal Ident, ByRef po, ByRef fi, ByRef hbl)
        Dim RaBuf(10) As Single
        Dim Kasws As Integer
        Dim LiczbaL As Integer
        Dim i As Integer
        Dim Waf As Single
        Dim sfi As String
        Dim s As Integer
        'czesc1 poczatkowe cyfry niekoniecznie jest to wyznaczenie rozstawu cieciwy
        s = InStr(Ident, " ") - 1
        ' Ident is expected to contain a space. The key is the text before the first one; without
        ' a space, Mid receives a length of -1.
        sfi = Mid(Ident, 1, s)
        ' With Perfo = 1, entries are matched on the first number Liczby finds, not on the text.
        ' Because Liczby starts scanning after the first "=", a key without "=" is scanned from
        ' its start.
        If Perfo = 1 Then 'czesc2 w poprzedniej sa ostatnie cyfry wysokosci blachy tu wyszukiwanie z nich liczby
            Liczby(Kasws, sfi, RaBuf)
            Waf = RaBuf(1)
        End If
        For i = 1 To nSty
            If Perfo = 1 Then
                Liczby(LiczbaL, blaSty(i), RaBuf)
                If RaBuf(1) = Waf Then GoTo asty
            Else
                If sfi = blaSty(i) Then GoTo asty
            End If
        Next i
        ' When nothing matches, any earlier pitch and fold count, both above zero, are kept and
        ' the ByRef arguments are left unchanged. Otherwise BP7_Podz is shown modally and its
        ' podzia_kop and w_hbl are taken as the result.
        If (podzia_kop > 0 And n_fald > 0) Then
            Exit Sub
        Else
            j_hbl = 1
            BP7_Podz.ShowDialog()
            'Posobne nazwy, ale najwazniejsze parameterypo i hbl
            If podzia_kop < 0 Then
                po = podzia_kop
                Exit Sub
            End If

            po = podzia_kop
            j_nf = po
            j_nf_kop = j_nf 'wydaje sie to zbedne ale przed wejsciem do podziatek drukarki j_nf jest zmieniane
            s_fald = po * 1000.0
            hbl = w_hbl
            Exit Sub
        End If
' Reached only from the loop, so i is the index of the matching table entry.
asty: 'ze skierowania na poczatku nasze nowe oznaczenie nbl
        po = oSty(1, i) 'pozniejsz potencjalna blache pro- wysokosc
        fi = oSty(2, i)   'wiezowa 
        hbl = oSty(3, i)
        n_fald = oSty(4, i)
        podzia_kop = po
        If Perfo > 0 Then 'rozstaw cieciwy
            j_nf = po
            j_nf_kop = j_nf 'wydaje sie to zbedne ale przed wejsciem do podziatek drukarki j_nf jest zmieniane
            s_fald = po * 1000.0
        End If
    End Sub
    ''' <summary>
    ''' Overwrites Configs\BP7.cfg through file number 1, one setting group per line. Print adds no
    ''' line end, so Ctrl is appended to the last item of each line. Real values go through NaszFor
    ''' so they are always written with a dot. The order of the Print calls is the order of lines in
    ''' the file.
    ''' </summary>
    Public Sub Zapisz_B7cfg()
        FileOpen(1, App1 & "\Configs\BP7.cfg", OpenMode.Output)
        Print(1, Jezyk, JezykL, "jezyki" & Ctrl)
        Print(1, Ile_blachzw, Ile_blachzakl, "Ileblachzw/zakl" & Ctrl)
        Print(1, Perfo, Zadan, "Perfo/Zadan" & Ctrl)
        Print(1, Kod_przes, Liczba_przes, "Kod_przes|Liczba_prxes" & Ctrl)
        Print(1, LKK, "L" & Ctrl)
        Print(1, NaszFor(b, "##0.") & "   " & NaszFor(Z_Zak, "0.00") & "   b Z_Zak" & Ctrl)
        Print(1, NaszFor(Obc_ob, "###0.00"), "Obci_obl" & Ctrl)
        Print(1, NaszFor(Obc_ch, "###0.00"), "Obci_chr" & Ctrl)
        Print(1, Int(Ugie), "Ugie" & Ctrl)
        If Pozytyw Then Print(1, "1", "Pozytyw" & Ctrl) Else Print(1, "0", "Negatyw" & Ctrl)
        Print(1, Nagl4 + Ctrl)
        Print(1, Nagl6 + Ctrl)
        Print(1, Fireyes, NaszFor(Firelim, "###0.0"), "Fire" & Ctrl)
        Print(1, Int(Wybr_bla_nr), Int(Wybr_t_nr), "Wybrana_blacha&grub" & Ctrl)
        Print(1, Int(StalW(1)), Int(StalW(2)), Int(StalW(3)), Int(StalW(4)), "Stal" & Ctrl)
        Print(1, Int(Uw_cwl), NaszFor(GammaCwla, "0.00"), "Ciezar_wla" & Ctrl)
        Print(1, Int(Norma), "Norma" & Ctrl)
        Print(1, Int(n_fald), "Fałdy" & Ctrl)
        FileClose(1)
    End Sub

    ''' <summary>
    ''' True when the sheet comes from the perforated catalogue blstlP and its report is BP71_WynikiP:
    ''' Perfo = 1, but for the typical task's lapped schemes 3 and 4, whose sheets are the full
    ''' sheets' BPZ tables.
    ''' </summary>
    Public Function Blacha_perfor() As Boolean
        Return Perfo = 1 And (Ister_wyb = 1 Or (Kod_przes <> 3 And Kod_przes <> 4))
    End Function

    ''' <summary>
    ''' Appends the non-empty fields of Baza\&lt;blname&gt;.txt to blstl starting after wsz_bla.
    ''' wsz_bla is not reset, so several catalogues can be stacked in one array. i_bla counts only
    ''' this file. Example: wsz_bla 12 and a file with 5 names fill entries 13 to 17 and leave
    ''' wsz_bla 17 and i_bla 5. blstl must be large enough for the total.
    ''' </summary>
    Public Sub Czytaj_bl(ByRef blstl() As String, ByVal blname As String, ByRef wsz_bla As Integer, ByRef i_bla As Integer)
        FileOpen(1, App1 & "\Baza\" & blname & ".txt", OpenMode.Input)
        Dim wst As String
        i_bla = 0
        Do While Not EOF(1)
            Input(1, wst)
            If wst <> "" Then wsz_bla = wsz_bla + 1 : i_bla = i_bla + 1 : blstl(wsz_bla) = wst
        Loop
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Each record in blSty.txt is a name followed by four numbers, read into blaSty and oSty at
    ''' the same index. nSty restarts at 0 on every call, and the arrays hold at most 50 records.
    ''' </summary>
    Public Sub Czytaj_blSty()
        FileOpen(1, App1 & "\Baza\blSty.txt", OpenMode.Input)
        Dim wst As String
        nSty = 0
        Do While Not EOF(1)
            Input(1, wst)
            If wst <> "" Then
                nSty = nSty + 1
                blaSty(nSty) = wst : Input(1, oSty(1, nSty)) 'blisko skraji rozstaw: proS, EscS, VSP wieksze w stopach j.imp stopa=305
                Input(1, oSty(2, nSty))
                Input(1, oSty(3, nSty))
                Input(1, oSty(4, nSty)) 'ile fald
            End If
        Loop
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Finds the system decimal separator by formatting 1.2 with "#.#": if the second character is
    ''' a dot, g is 0, otherwise g is 1. Every dot or comma in Txt is then converted to that
    ''' separator before CSng. Example: on a comma system, "2.5" becomes "2,5" and then 2.5.
    ''' WyjscieSng ends True only on a successful conversion.
    ''' </summary>
    Public Function CzytajSng(ByVal Txt) As Single
        WyjscieSng = True
        On Error GoTo Blad
        Dim f As String = Format(1.2, "#.#")
        Dim g As Integer
        If Mid(f, 2, 1) = "." Then
            g = 0
        Else
            g = 1
        End If
        ' An empty string, or one of only one or two spaces, returns 0 with WyjscieSng False and
        ' no message.
        If Txt = "" Or Txt = " " Or Txt = "  " Then
            CzytajSng = 0
            WyjscieSng = False
        Else
            Dim m As Integer = Len(Txt)
            For h = 1 To m
                Select Case g
                    Case 0
                        If Mid(Txt, h, 1) = "," Then Mid(Txt, h, 1) = "."
                    Case 1
                        If Mid(Txt, h, 1) = "." Then Mid(Txt, h, 1) = ","
                End Select
            Next h
            Return CSng(Txt)
        End If
        Exit Function
Blad:
        ' Error 13 is a type mismatch from CSng on text that is not a number. It shows a warning
        ' naming the input and returns 0. Other errors show only the error text.
        If Err.Number = 13 Then
            f = "Decimal Sign Error-" & Txt & "-"
            MsgBox(f, MsgBoxStyle.Exclamation, "Warning!")
            CzytajSng = 0
        Else
            MsgBox("Some error " & Format(Err, ""), MsgBoxStyle.Exclamation, "Warning!")
        End If
        WyjscieSng = False
    End Function
    ''' <summary>
    ''' Collects runs of digits, dots and minus signs after the first "=" in Buf into Tab(1..k),
    ''' converting each with Val. A space or comma ends a number, and any other character is skipped
    ''' without ending it. Example: "h=135, t=0.75" gives Tab(1)=135, Tab(2)=0.75, k=2, while "12a3"
    ''' gives 123. Tab must have room for k+1 elements.
    ''' </summary>
    Public Sub Liczby(ByRef k As Integer, ByRef Buf As String, ByRef Tab() As Single)
        'wyszukuje liczby w tekscie po znaku "=" i wpisuje je kolejno do Tab
        Dim Ile As Integer = 0   'ile znakow ma biezaca liczba
        Dim Koniec As Integer = 0
        Dim Dl As Integer = Len(Buf)
        Dim Poz As Integer = InStr(1, Buf, "=")
        Dim Znak As String
        k = 0
        Dim Cyfry As String = ""
        Do
            Poz = Poz + 1
            ' Past the end of the text, a pending number is stored once more through Koniec before
            ' leaving the loop; if no number is pending, the loop just ends.
            If Poz > Dl Then
                If Ile = 0 Then Exit Do
                Koniec = 1
            Else
                Znak = Mid(Buf, Poz, 1)
                If Znak = "." Or Znak = "-" Or (Znak >= "0" And Znak <= "9") Then
                    Cyfry = Cyfry & Znak
                    Ile = Ile + 1
                    Continue Do
                ElseIf Znak <> " " And Znak <> "," Then
                    Continue Do
                End If
            End If
            If Ile = 0 Then Continue Do
            k = k + 1
            Tab(k) = Val(Cyfry)
            If Koniec = 1 Then Exit Do
            Cyfry = ""
            Ile = 0
        Loop
    End Sub
    Public MsgBl() As String
    Public Mext_F As String
    Public Mext_1 As String
    Public Mext_2 As String
    Public Mext_3 As String = "1.35"

    Public S_all As Integer = -1
    Public zegare As Integer = 0 ' 0 nie uzywa zegarow 1 uzywa
    Public Jstat(22) As Single
    Public TypPodp(9) As Integer 'podparcie pionowe 1-wsp. 3-wsp2(wspolp.przep.) zutylizowane?
    Public TypSzcze(18) As Integer    '0-szczelina ogolna 1-uchylnosc poziom. 3 przydzielona przez BC 4,0-stale a nie perfo
    Public L_przes(18) As Integer
    Public Ile_wars(9) As Integer    'ile pudel na skraju laczonej

    Public TypPrzes(9) As Integer  'rodzaj przesuniecia 0-1-dst 2-3-2dst

    Public wsz_bla As Integer
    Public wsz_blaV As Integer
    Public wsz_blaP As Integer
    Public nbl250 As Integer
    Public nbl280 As Integer
    Public nbl320 As Integer
    Public nbl350 As Integer
    Public nblV320 As Integer
    Public nblV350 As Integer
    Public nblP320 As Integer
    Public nblP350 As Integer
    Public DrukdodL1(100) As Integer
    Public DrukdodL2(100) As Integer
    Public DrukdodL3(100) As Integer
    Public ZnalW(100) As Integer  'ZnalW znaleziono wstecz 0-nie 1-tak
    Public ZnalW2(100) As Integer
    Public ZnalW3(100) As Integer
    Public bmax(100) As Single
    Public bmax1(100) As Single
    Public bmax2(100) As Single
    Public bmax3(100) As Single
    Public JminOK(100) As Single
    Public JmaxOK(100) As Single
    Public JminOK2(100) As Single
    Public JmaxOK2(100) As Single
    Public JminOK3(100) As Single
    Public JmaxOK3(100) As Single
    Public tOK(43) As Single
    Public tOK2(43) As Single
    Public tOK3(43) As Single
    Public NazOKS(100) As String  'nazwa okreslajaca blache minimalno lub maksymlanie wykorzystana
    Public NazOK2S(100) As String
    Public NazOK3S(100) As String
    Public gk(100) As Single
    Public GOK(100) As Single
    Public GOK2(100) As Single
    Public GOK3(100) As Single
    Public Jk(15) As Single
    Public Jy(15) As Single 'Jy - record
    Public tt(15) As Single
    Public WykorzU(100) As Single
    Public WykorzU2(100) As Single
    Public WykorzU3(100) As Single
    Public WykorzW(100) As Single
    Public WykorzW2(100) As Single
    Public WykorzW3(100) As Single
    ''' <summary>
    ''' Full load-case names, indexed by case number Nr_m_ca and language Jezyk, as read by Glowka.
    ''' </summary>
    Public M_ce(12, 4) As String 'rodzaje obc.(całe nazwy)
    Public Z(7) As Single
    Public Zakl_LP(2, 9) As Single
    Public DoW2Z(8) As Single
    Public WspolCwla(5) As Single
    Public Tryb_powrotu As Integer
    ''' <summary>
    ''' In VB.NET all six names here are Integer. This i is the one Glowka's header loop uses.
    ''' </summary>
    Public i, j, k, ilekka, ilekka2, ilekka3 As Integer
    Public DL14Styl As Integer
    Public Fire_obl As Single
    Public Ident As String
    Public IdentGr As String
    ''' <summary>
    ''' Version and revision text printed in every report header by Glowka.
    ''' </summary>
    Public wer As String = "ver.7.6.3"
    Public rew As String = "r3"
    ''' <summary>
    ''' Header title lines printed by Glowka and saved to the config by Zapisz_B7cfg.
    ''' </summary>
    Public Nagl4 As String
    Public Nagl6 As String
    Public P1S As String, P2S As String, P22S As String, P2SB As String
    Public Nr_plikuS As String
    Public Nr_plikuV As String
    Public Nazwarob As String
    Public UwagaS As String
    Public Typobc(30) As Integer 'Typ obc 7-MK A8 wieniec 3-nie uzywane 5-nie uzywane  6-obc. ukryte  
    Public Ile_Pc As Integer 'ilesz PC do wydruku rozstawu
    Public tk(14) As Single 'czas poszczegolnych przypadkow przychodzi
    Public Wspol_W(23) As Single
    Public ML(25) As Integer
    Public Wspqc(30) As Single 'stosunki udzialow w obc. rozlozonych calka campbella
    Public Wspqcb(30) As Single
    Public q1c(30) As Single 'oblasze wlasciwe rozpatrywane w campbell
    Public q2c(30) As Single 'czasz oddzialywanie str
    Public q1o(30) As Single 'oblasze niewlasciwe rozpatrywane w campbell
    Public q2o(30) As Single 'czasz oddzialywanie strefy
    Public x1q(30) As Single   'odleglosc od obciazenia q1co nie liczona w campbell
    Public x2q(30) As Single  'odleglosc od obciazenia q2co nie liczona w campbell
    Public nPc_nf(7) As Integer 'bardziej przejrzysty zapis jak ile pcqopqo
    Public Pc_Num(7, 15) As Integer
    'podzialka ciagla
    Public dwa As Integer
    Public jj_f As Integer 'nr. faldy jj_f=1 ,...
    Public s_fald, Aktx As Single
    ''' <summary>
    ''' podzia_kop together with n_fald keeps the last chosen pitch, which Wyroznik reuses when an
    ''' identifier is not in the table.
    ''' </summary>
    Public skraja, podzia, podzia_kop, w_hbl As Single
    Public faldo(7) As Integer 'ile faldy optymalnie
    Public obc_P(7, 15) As Single 'w wzorze wykladnik Pc=(1/L)^(obc_P/bz)
    Public Pc_nf(7, 15) As Single  'p_edy pc przy n fald(lacza pelna)
    Public Px_nf(7, 15) As Single   'pominiete
    Public Pc_xod(7, 15) As Single 'tanny(x)
    Public Pc_nf_0(7, 15) As Single 'przed skrajna
    Public Pc_nf_1(7, 15) As Single 'po skrajnej
    Public falda_skr(7) As Boolean
    Public skrajna, Ope92, druk As Boolean, dlug As Boolean
    Public j_hbl As Integer
    Public j_nf, j_nf_kop As Double
    Public byla_P As Boolean 'była już operacja P
    Public qq As Boolean
    Public blstl(100) As String
    Public blstlV(50) As String
    Public blstlP(50) As String
    ''' <summary>
    ''' Set by CzytajSng: True after a successful conversion, False after blank input or an error.
    ''' </summary>
    Public WyjscieSng As Boolean 'blad funkcji Sng gdoptedy sie wychodzi bezpiecznie
    Public Nuc(3) As Single
    Public Kont_Hi(7) As Integer
    Public Wyjscie_Czytaj_ekr As Boolean 'gdy uzytkownik wyjdzie z funkcji czytaj_ekr na przycisk esc to true
    Public MG_SW(29, 6) As Single 'Sw Ile, sw-Tr,.t3ph-Th. ds...c2, koron. wnetrz.90deg
    Public MG_DS(25, 3) As Single
    Public MG_MP(25) As Single
    Public MG_RE(50, 3) As Single
    Public MG_UG(50, 2) As Single 'u ugiecie w ostac load G
    Public MG_UGP(50, 76, 2) As Single 'u ugiecie w ostac load reakcje x0 ....
    Public MG_MPP(25, 111, 3) As Single
    Public MG_RR(50) As Integer
    Public Pozytyw As Boolean
    Public Gwyb As Single
    Public Gwyb2 As Single
    Public Gwyb3 As Single
    Public wsp_obc As Single
    Public n_fald As Integer
End Module
