Imports System.IO
Imports System.Math

''' <summary>
''' Checks the double lap joint at one support of a continuous beam. The support is valid only if
''' its type is 5. Zmiana_podpZ reads the two adjacent spans, the stored or optimal overlaps and the
''' sheet thicknesses from shared arrays, sorts the joint into a case (PrzypadZak2, plus a drawing
''' key in robS) and draws the sketch into an off-screen bitmap that the PictureBox Paint handler
''' copies. It then fills the fastener list from Laczni1.txt. Confirm unlocks the list and the
''' continue button. btnDalej reads capacities from Laczni2.txt, sizes the screw counts, may write
''' the overlaps back to Geo.cfg and opens the results dialog, so Zmiana_podpZ must have run for the
''' current support first.
''' </summary>
Public Class BP7_Zaklad2
    ''' <summary>
    ''' robS carries the drawing key ("w1" to "w8", "w51", "w71") that Zmiana_podpZ picks and
    ''' Rysowanko branches on; robSU is the localized caption of the last combo item, the one that
    ''' routes btnDalej to the user-defined fastener dialog.
    ''' </summary>
    Dim robS, robSU As String
    ''' <summary>
    ''' Text and caption of the invalid-support message, set per language in Load; btnDalej declares
    ''' its own local TextS, which hides this one there.
    ''' </summary>
    Dim TextS, TextS1 As String
    ''' <summary>
    ''' Joint group worked out from the section types on both sides: 0 when neither side is type 3
    ''' or 5, 1 when exactly one side is type 3, 2 when either side is type 5 or both are type 3, 3
    ''' for left 2 with right 3, 4 for left 3 with right 2.
    ''' </summary>
    Dim GrupZ As Integer = 0
    ''' <summary>
    ''' Wybr_lacz is the 1-based position of the chosen combo item, the same index used in the
    ''' accepted-fastener arrays below, where index 0 is never filled.
    ''' </summary>
    Dim NrPl, Wybr_lacz As Integer
    ''' <summary>
    ''' Count of fasteners accepted from Laczni1.txt; each accepted record is stored at this index,
    ''' so the arrays run from 1 to Licznik_wczyt.
    ''' </summary>
    Dim Licznik_wczyt As Integer
    ''' <summary>
    ''' Values used after each Wyroznik call: hbl feeds Opty_Z and Mini_Z, po scales the design
    ''' force, and fi is an angle in degrees whose sine divides the capacity.
    ''' </summary>
    Dim po, fi, hbl As Single
    ''' <summary>
    ''' Parallel arrays with room for indices 1 to 110; Numer_zaakcept keeps each accepted record's
    ''' number from the file, which btnDalej uses to find the matching record in Laczni2.txt.
    ''' </summary>
    Dim Numer_zaakcept(110) As Integer
    ''' <summary>
    ''' Minimum and maximum sheet thickness of each accepted fastener; btnDalej looks up the minimum
    ''' in its standard thickness table to find the first capacity column.
    ''' </summary>
    Dim t1(110), t2(110) As Single
    ''' <summary>
    ''' Number of thickness columns for which the fastener's capacities are listed, counted from the
    ''' column of its minimum thickness.
    ''' </summary>
    Dim Ile_t_laczz(110) As Single
    ''' <summary>
    ''' Display text "name     (maker)" of each accepted fastener, passed on as NazwaWkr.
    ''' </summary>
    Dim Nazwaz(110) As String
    Dim Zmi_Z As String

    ''' <summary>
    ''' Sets the language texts, picks the yield strength from the steel grade, starts on the first
    ''' listed support and runs the joint analysis; the fastener combo stays locked until Confirm.
    ''' </summary>
    Private Sub BP7_Zaklad2_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Image keys 0 to 4 are the continue-button pictures, one per language, so Jezyk selects
        ' the picture directly.
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        Label1.Text = Msgtxt(39)
        Label2.Text = Ident & "   t = " & IdentGr & " mm"
        ' Jezyk 0 to 4 selects Polish, English, Russian, Hungarian or Czech texts; any other value
        ' leaves these strings unset.
        Select Case Jezyk
            Case 0
                Me.Text = "Połączenie zakładkowe II"
                robSU = "Łącznik użytkownika"
                TextS = "Nieprawidłowy numer podpory!"   '(124)
                TextS1 = "Uwaga:"
                btnAkcept.Text = "Potwierdź"
                btnZ.Text = "Zmień Z"
                Zmi_Z = "Uwzględnić zmieniony zakład w analizie statycznej?"
            Case 1
                Me.Text = "Doubly overlapping joint II"
                robSU = "User's connector"
                TextS = "Invalid support number!"   '(124)
                TextS1 = "Warning:"
                btnAkcept.Text = "Confirm"
                btnZ.Text = "Modify Z"
                Zmi_Z = "Include the modified overlap in the structural analysis?"
            Case 2
                Me.Text = "Нахлёстка  II"
                robSU = "Другой сoeдинитель"
                TextS = "Неправильный номер опоры!"  '(124
                TextS1 = "Внимание:"
                btnAkcept.Text = "Подтверди"
                btnZ.Text = "Измени Z"
                Zmi_Z = "Включить пересмотренную установку в статический анализ?"
            Case 3
                Me.Text = "Toldásos kötés II"
                robSU = "Felhasználó kötőeleme"
                TextS = "Rossz támaszték száma!"    '(124)
                TextS1 = "Vidgyáz:"
                btnAkcept.Text = "Jóváhagyást"
                btnZ.Text = "Változtásd Z-t"
                Zmi_Z = "Vigyelembe vegyünk megváltoztatot toldást a statikus elemzésbe?"
            Case 4
                Me.Text = "Přesahový spoj II"
                robSU = "Uživatelský spoj"
                TextS = "Neplatné číslo podpory!"    '(124)
                TextS1 = "Pozor:"
                btnAkcept.Text = "Potvrdit"
                btnZ.Text = "Změnit Z"
                Zmi_Z = "Zohlednit změněný přesah ve statickém výpočtu?"
        End Select

        '=============typ nastroju spawania-dla nastroju
        Select Case StalWyb
            ' fyb is compared with each fastener's fybmin when the list is filtered. A StalWyb
            ' outside 1 to 4 keeps the earlier fyb, which is 0 on a first load, so every fastener
            ' whose fybmin is positive would be rejected.
            Case 1
                fyb = 250
            Case 2
                fyb = 280
            Case 3
                fyb = 320
            Case 4
                fyb = 350
        End Select

        '====Opty Z======
        AktPZ_old = ListaPZ(1)
        ' AktPZ_old is the fallback written back into the text box when a typed support number is
        ' refused.
        AktPZ = AktPZ_old
        ' Setting Text raises TextChanged, which already runs Zmiana_podpZ for this support, so
        ' the explicit call below builds the sketch and the list a second time.
        TextBox1.Text = Format(ListaPZ(1), "#0")
        ' The text is converted to the Integer support number; the "#0" format keeps it free of
        ' decimals.
        AktPZ = TextBox1.Text
        Zmiana_podpZ()

        lblb.Text = Format(b, "###0") & " mm"

        '==============================
        cmbLaczniki.Enabled = False
    End Sub

    Private Sub btnMBL_Click(sender As Object, e As EventArgs)
        Dim Wynik3 As Integer
        Wynik3 = Shell(Application.StartupPath & "\Styki\MBL.exe", AppWinStyle.NormalFocus, True, 10000)
    End Sub

    Dim AktPZ_old As Integer
    Dim fs As FileStream
    Dim Ile_prop_lacz, Ile_t_lacz, fybmin, fyb, i, Numer As Integer
    Dim tmin, tmax As Single
    Dim Nazlacz, Producent, Robident As String
    Dim AkceptL As Boolean

    ''' <summary>
    ''' Runs on every keystroke. An empty box is ignored so the user can clear it before typing. Any
    ''' other text is converted to an Integer; text that is not a number or not a valid support index
    ''' puts the last accepted support back and shows the support message.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text = "" Then Exit Sub
        Dim nrPodp As Integer
        If Not Integer.TryParse(TextBox1.Text, nrPodp) OrElse nrPodp < 1 OrElse nrPodp > UBound(TypPodp) Then
            TextBox1.Text = Format(AktPZ_old, "0")
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
            Exit Sub
        End If
        AktPZ = nrPodp
        Zmiana_podpZ()
    End Sub

    ''' <summary>
    ''' Validates AktPZ, shows the adjacent spans and overlaps, works out the sheet thicknesses and
    ''' the joint case, draws the sketch and rebuilds the fastener list. It sets the shared values
    ''' t1A, t2B, t3L, t3P, t_do_lacz, Zlok, ZlokL, ZlokP and PrzypadZak2, which btnDalej reads.
    ''' </summary>
    Private Sub Zmiana_podpZ()
        ' Ttoczn(1) to Ttoczn(4) collect the thicknesses in the order Rysowanko takes them: left
        ' sheet, right sheet, then the added parts. Slots that no case fills stay 0, and index 0
        ' is never used.
        Dim Ttoczn(4) As Single
        ' Only a support of type 5 is handled. Restoring the old number raises TextChanged again,
        ' so the analysis runs once more for the previous support. Kontynuacja is cleared to
        ' signal the failure.
        If TypPodp(AktPZ) <> 5 Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            TextBox1.Text = Format(AktPZ_old, "0")
            Kontynuacja = False
            Exit Sub
        End If
        ' The fallback is updated only after validation succeeds, so it always holds the last
        ' support of type 5.
        AktPZ_old = AktPZ

        ' Support k sits between span k-1 and span k: for AktPZ = 3 the left span is 2 and the
        ' right span is 3, and those numbers appear as subscripts in the labels and the sketch.
        Np_l = AktPZ - 1
        Np_p = AktPZ
        lblL1.Text = Format(L(AktPZ - 1), "#####0") & " mm"
        lblIndex1.Text = Np_l
        lblL2.Text = Format(L(AktPZ), "#####0") & " mm"
        lblIndex2.Text = Np_p

        ' Whenever podzia is below 0.999, po is forced to 1, whatever Wyroznik gave.
        Wyroznik(Ident, po, fi, hbl)
        If podzia < 0.999 Then
            po = 1
        End If

        ' Zopt is the overlap shown and kept when no overlap is stored for this support; btnDalej
        ' compares the chosen overlaps against it.
        Zopt = Opty_Z(hbl, L(AktPZ - 1), L(AktPZ))
        Zmin = Mini_Z(hbl)
        Zmax = Maxi_Z()

        ' These limits replace the ones from Mini_Z and Maxi_Z and scale the longer adjacent span:
        ' with spans 6000 and 5000 mm and Zak_Ma = 0.15, Zmax = 6000 × 0.15 = 900 mm.
        Zmax = Math.Max(L(AktPZ - 1), L(AktPZ)) * Zak_Ma
        Zmin = Math.Max(L(AktPZ - 1), L(AktPZ)) * Zak_Mi

        ' A positive left entry in Zakl_LP marks a stored pair of overlaps. Zlok takes the shorter
        ' one and LPLP names its side: 400 and 350 give Zlok = 350 and "(P)", while equal values
        ' give an empty LPLP.
        If Zakl_LP(1, AktPZ) > 0 Then 'byl juz opt
            lblZ.Text = Format(Zakl_LP(1, AktPZ), "###0") & " mm"
            lblZp.Text = Format(Zakl_LP(2, AktPZ), "###0") & " mm"
            ZlokL = Zakl_LP(1, AktPZ)
            ZlokP = Zakl_LP(2, AktPZ)
            Zlok = ZlokL
            LPLP = "(L)"
            If ZlokP < Zlok Then
                Zlok = ZlokP
                LPLP = "(P)"
            End If
            If ZlokL = ZlokP Then LPLP = ""
        Else
            ' With nothing stored, both sides and the governing overlap Zlok start at Zopt.
            lblZ.Text = Format(Zopt, "###0") & " mm"
            lblZp.Text = Format(Zopt, "###0") & " mm"
            ZlokL = Zopt
            Zlok = Zopt
            ZlokP = Zopt
            LPLP = ""
        End If
        ' Resets the thickness rows to the base layout (t2 shown, t3 and t4 hidden) and clears
        ' t3P, t3L and GrupZ, so that values from a previously chosen support cannot carry into
        ' this one.
        lblt2.Visible = True
        Label8.Visible = True
        lblIndex4.Visible = True
        lblIndex3.Visible = True
        lblt3.Visible = False
        Label10.Visible = False
        Label11.Visible = False
        lblt4.Visible = False
        Label12.Visible = False
        Label13.Visible = False
        t3P = 0
        t3L = 0
        GrupZ = 0
        ' The left span's section type chooses where t1A comes from: tt(Wybr_t_nr) for types 1 and
        ' 3, tt(Nr_plus) for types 2 and 5. Types 3 and 5 also give the left added thickness t3L.
        ' Type 4 assigns nothing, so t1A keeps its earlier value.
        Select Case TypPrzes(AktPZ - 1) 'L
            Case 1  'przetłoczone na PN
                t1A = tt(Wybr_t_nr)
            Case 2  'przetłoczone na PN
                t1A = tt(Nr_plus(AktPZ - 1))
            Case 3 'ceowniki L 
                t1A = tt(Wybr_t_nr)
                t3L = tt(Nr_doda(AktPZ - 1))
                GrupZ = 1
            Case 4 'plas
            Case 5 'z szczęką
                t1A = tt(Nr_plus(AktPZ - 1))
                t3L = tt(Nr_doda(AktPZ - 1))
                GrupZ = 2
        End Select
        ' Mirrors the left block for the right span into t2B and t3P. A type 3 here raises GrupZ
        ' to 1 only when the left side has not already set 2.
        Select Case TypPrzes(AktPZ) 'P
            Case 1  'przetłoczone na PN
                t2B = tt(Wybr_t_nr)
            Case 2  'przetłoczone na PN
                t2B = tt(Nr_plus(AktPZ))
            Case 3 'ceowniki L 
                t2B = tt(Wybr_t_nr)
                t3P = tt(Nr_doda(AktPZ))
                If GrupZ < 2 Then GrupZ = 1
            Case 4 'plas
            Case 5 'z szczęką
                t2B = tt(Nr_plus(AktPZ))
                t3P = tt(Nr_doda(AktPZ))
                GrupZ = 2
        End Select

        'ceownik+płaskownik
        If TypPrzes(AktPZ - 1) = 2 And TypPrzes(AktPZ) = 3 Then GrupZ = 3
        ' Left type 2 with right type 3 has just become group 3, and the mirror pair becomes group
        ' 4. Both checks run after the two Select blocks, so they override the group set there.
        If TypPrzes(AktPZ - 1) = 3 And TypPrzes(AktPZ) = 2 Then GrupZ = 4

        ' With type 3 on both sides the joint has two added parts, so group 1 is promoted to 2.
        If GrupZ = 1 Then
            ' ceownik 
            If TypPrzes(AktPZ - 1) = 3 And TypPrzes(AktPZ) = 3 Then GrupZ = 2
        End If

        'wstawić grubości
        lblt1.Text = Format(t1A, "#0.00") & " mm"
        Ttoczn(1) = t1A
        lblt2.Text = Format(t2B, "#0.00") & " mm"
        Ttoczn(2) = t2B
        ' t_do_lacz is the thickness the fasteners must fit. It starts as the thinner main sheet
        ' and the cases below narrow or replace it.
        t_do_lacz = Min(t1A, t2B)

        ' A 0.01 mm tolerance decides the plain-sheet case: t1A = 0.70 and t2B = 0.75 give −0.05,
        ' so case 3; within ±0.01 the sheets count as equal, case 1, and the second thickness row
        ' is hidden.
        Select Case GrupZ
            Case 0  ' dwa plask (lub brak)
                If t1A - t2B < -0.01 Then
                    robS = "w3"
                    PrzypadZak2 = 3
                    lblt2.Visible = True
                    Label8.Visible = True
                    lblIndex4.Visible = True
                    lblIndex3.Visible = True
                ElseIf t1A - t2B > 0.01 Then  'p1>pot2: 1
                    robS = "w2"
                    PrzypadZak2 = 2
                    lblt2.Visible = True
                    Label8.Visible = True
                    lblIndex4.Visible = True
                    lblIndex3.Visible = True
                Else 'P1=P2
                    robS = "w1"
                    PrzypadZak2 = 1
                    lblt2.Visible = False
                    Label8.Visible = False
                    lblIndex4.Visible = False
                    lblIndex3.Visible = False
                End If
                lblt3.Visible = False
                Label10.Visible = False
                Label11.Visible = False
                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False

            ' Group 1: exactly one side has an added part, shown in the t3 row, while the t4 row
            ' stays hidden.
            Case 1  ' L I jdn + I lub Brak
                lblt3.Visible = True
                Label10.Visible = True
                Label11.Visible = True
                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False
                ' A zero t3L means the added part is on the right span, so the left span type
                ' selects case 4 or 5 and t3P is shown. The next block mirrors this with cases 6
                ' and 7. A type matching neither Case leaves PrzypadZak2 and robS as they were
                ' before.
                If t3L < 0.01 Then  'brak
                    Select Case TypPrzes(AktPZ - 1) 'L
                        Case 1  'przetłoczone na PN
                            PrzypadZak2 = 4
                            robS = "w4"
                        Case 2  'przetłoczone na PN
                            PrzypadZak2 = 5
                            robS = "w5"
                    End Select
                    lblt3.Text = Format(t3P, "#0.00") & " mm"
                    Ttoczn(3) = t3P
                    t_do_lacz = Min(t_do_lacz, t3P) 'jdn
                End If
                If t3P < 0.01 Then  'brak
                    Select Case TypPrzes(AktPZ) 'P
                        Case 1  'przetłoczone na PN
                            PrzypadZak2 = 6
                            robS = "w6"
                        Case 2  'przetłoczone na PN
                            PrzypadZak2 = 7
                            robS = "w7"
                    End Select
                    lblt3.Text = Format(t3L, "#0.00") & " mm"
                    Ttoczn(3) = t3L
                    t_do_lacz = Min(t_do_lacz, t3L) 'jdn
                End If
                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False
            ' Group 2 is case 8 when both added parts exist, and both fill the t3 and t4 rows. A
            ' missing left part gives key "w71" with case 51, a missing right part gives "w51"
            ' with case 71, and if both are missing the second assignment wins.
            Case 2  'dwa jedn lub jedn z jedn  (przyp 5 = 7)
                PrzypadZak2 = 8
                robS = "w8"
                If t3L > 0.01 And t3P > 0.01 Then ' nie ma braków
                    lblt3.Text = Format(t3L, "#0.00") & " mm"
                    Ttoczn(3) = t3L
                    lblt4.Text = Format(t3P, "#0.00") & " mm"
                    Ttoczn(4) = t3P
                    t_do_lacz = Min(t_do_lacz, t3P) 'jdn
                    t_do_lacz = Min(t_do_lacz, t3L) 'jdn
                    lblt3.Visible = True
                    Label10.Visible = True
                    Label11.Visible = True
                    lblt4.Visible = True
                    Label12.Visible = True
                    Label13.Visible = True
                Else
                    If t3L < 0.01 Then 'brak ceownika L
                        t3L = 0
                        robS = "w71"
                        PrzypadZak2 = 51
                    Else 'opcja chyba nie istotna-akceptacja brakow
                        lblt3.Text = Format(t3L, "#0.00") & " mm"
                        Ttoczn(3) = t3L
                        lblt3.Visible = True
                        Label10.Visible = True
                        Label11.Visible = True
                        t_do_lacz = Min(t_do_lacz, t3L) 'jdn
                    End If

                    ' When the right added part exists but the left one does not, its thickness
                    ' goes into Ttoczn(3), the slot Rysowanko reads as the third sheet.
                    If t3P < 0.01 Then 'brak ceownika P
                        t3P = 0
                        robS = "w51"
                        PrzypadZak2 = 71
                    Else 'opcja chyba nie istotna-akceptacja brakow
                        lblt4.Text = Format(t3P, "#0.00") & " mm"
                        Ttoczn(3) = t3P
                        lblt4.Visible = True
                        Label12.Visible = True
                        Label13.Visible = True
                        t_do_lacz = Min(t_do_lacz, t3P) 'jdn
                    End If
                End If

            ' Group 3: the right added part can lower t_do_lacz.
            Case 3  'płask do samego pręta - ceow do płask
                PrzypadZak2 = 5
                robS = "w5"
                lblt3.Text = Format(t3P, "#0.00") & " mm"
                Ttoczn(3) = t3P
                t_do_lacz = Min(t_do_lacz, t3P)
                lblt3.Visible = True
                Label10.Visible = True
                Label11.Visible = True
                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False
            ' Group 4 mirrors group 3 with the left added part t3L.
            Case 4  'ceownik na nasadki - do samego pręta
                PrzypadZak2 = 7
                robS = "w7"
                lblt3.Text = Format(t3L, "#0.00") & " mm"
                Ttoczn(3) = t3L
                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False

                t_do_lacz = Min(t_do_lacz, t3L)
                lblt3.Visible = True
                Label10.Visible = True
                Label11.Visible = True
                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False

        End Select

        ' Must come after the case is chosen, because the key in robS selects the sketch layout
        ' and Ttoczn holds the thicknesses it draws.
        Rysowanko(Ttoczn(1), Ttoczn(2), Ttoczn(3), Ttoczn(4), robS)
        '---------------Wczytanie łączników użytkownika
        Licznik_wczyt = 0
        cmbLaczniki.Items.Clear()
        ' Laczni1.txt holds a record count, then for each record a number, a name read as a whole
        ' line with LineInput (so it may contain separators), the thickness range, the minimum
        ' yield strength, the number of thickness columns and the maker.
        NrPl = FreeFile()
        FileOpen(NrPl, Application.StartupPath & "\Styki\Laczni1.txt", OpenMode.Input)
        Input(NrPl, Ile_prop_lacz)
        For i = 1 To Ile_prop_lacz
            AkceptL = True
            Input(NrPl, Numer)
            Nazlacz = LineInput(NrPl)
            Input(NrPl, tmin)
            Input(NrPl, tmax)
            Input(NrPl, fybmin)
            Input(NrPl, Ile_t_lacz)
            Input(NrPl, Producent)
            ' A record is kept only if fyb ≥ fybmin and tmin ≤ t_do_lacz ≤ tmax: with fyb 280 and
            ' t_do_lacz 0.75, a record with 250, 0.5 and 1.25 passes, while one with tmin 0.8
            ' fails.
            If fyb < fybmin Then
                AkceptL = False
            End If
            If t_do_lacz < tmin Then
                AkceptL = False
            End If
            If t_do_lacz > tmax Then
                AkceptL = False
            End If
            ' Accepted records fill the parallel arrays at Licznik_wczyt in the same order as the
            ' combo items, so combo position plus 1 is the array index.
            If AkceptL = True Then
                Robident = Nazlacz & "     (" & Producent & ")"
                cmbLaczniki.Items.Add(Robident)
                Licznik_wczyt = Licznik_wczyt + 1
                Numer_zaakcept(Licznik_wczyt) = Numer
                t1(Licznik_wczyt) = tmin
                t2(Licznik_wczyt) = tmax
                Ile_t_laczz(Licznik_wczyt) = Ile_t_lacz
                Nazwaz(Licznik_wczyt) = Robident
            End If
        Next i
        FileClose(NrPl)
        ' The user-connector item is always added last, even when no record passes, and btnDalej
        ' recognises it by its position equal to Items.Count. Selecting item 0 therefore selects
        ' this entry when the list is otherwise empty.
        cmbLaczniki.Items.Add(robSU)
        cmbLaczniki.Text = cmbLaczniki.Items(0).ToString
        ' Every recompute locks the continue button again, so a change of support has to be
        ' confirmed before a new calculation.
        btnDalej.Enabled = False
    End Sub

    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Close()
    End Sub

    ''' <summary>
    ''' While True, the Paint handler draws nothing because no bitmap exists yet; Rysowanko clears
    ''' it once the first sketch is ready.
    ''' </summary>
    Dim no As Boolean = True
    ''' <summary>
    ''' Finds the chosen fastener's capacity, computes the design forces and screw counts for the
    ''' current case, refuses counts above 4, optionally saves changed overlaps, then opens the
    ''' results dialog and closes this one.
    ''' </summary>
    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        ' This local Producent is an Integer filled from Laczni2.txt and hides the String field of
        ' the same name.
        Dim Nrprob, Nrkonw2, ito, Producent As Integer
        Dim t_do_lacz_zap As Single = t_do_lacz
        Dim TextS, Nazwap As String
        Dim K, i, Mbox As Integer
        Dim NosLi(16) As Single
        Dim Trozn(16) As Single
        Dim Zak As Boolean = True

        Select Case Jezyk
            Case 0
                TextS = "Liczba wkrętów > 4 !" 'Number of screws # 4
            Case 1
                TextS = "Connectors number > 4 !"
            Case 2
                TextS = "Число винтов > 4 !"
            Case 3
                TextS = "Összekötök száma > 4 !"
            Case 4
                TextS = "Počet spojovací prvků > 4 !"
        End Select

        AktPZ = TextBox1.Text
        ' The 16 standard sheet thicknesses in mm, in ascending order. A position here is also the
        ' column position of a capacity in Laczni2.txt and the index into NosLi.
        Trozn(1) = 0.4
        Trozn(2) = 0.5
        Trozn(3) = 0.55
        Trozn(4) = 0.6
        Trozn(5) = 0.63
        Trozn(6) = 0.7
        Trozn(7) = 0.75
        Trozn(8) = 0.8
        Trozn(9) = 0.88
        Trozn(10) = 0.9
        Trozn(11) = 1.0
        Trozn(12) = 1.1
        Trozn(13) = 1.13
        Trozn(14) = 1.15
        Trozn(15) = 1.25
        Trozn(16) = 1.5

        Wyroznik(Ident, po, fi, hbl)
        If podzia < 0.999 Then po = 1

        AktPZ = TextBox1.Text

        ' SelectedIndex −1 (nothing selected) becomes position 1. With three accepted fasteners
        ' Count is 4: SelectedIndex 2 gives 3, a library fastener, while SelectedIndex 3 gives 4,
        ' the user item, which goes to the user-fastener dialog.
        Wybr_lacz = cmbLaczniki.SelectedIndex + 1
        If Wybr_lacz = 0 Then Wybr_lacz = 1
        If Wybr_lacz < cmbLaczniki.Items.Count Then ' rozne od ostatniego łcznika - ze stacji
            ' Finds the table position of the fastener's minimum thickness by exact Single
            ' equality: tmin 0.5 gives Nrprob 2, and six thickness columns give Nrkonw2 = 2 + 6 −
            ' 1 = 7, so its capacities cover 0.5 to 0.75 mm.
            For K = 1 To 16
                If t1(Wybr_lacz) = Trozn(K) Then
                    Nrprob = K
                    Exit For
                End If
            Next K
            Nrkonw2 = Nrprob + Ile_t_laczz(Wybr_lacz) - 1

            '------------ odczytanie nośności wybranego łącznika-----------------
            FileOpen(1, Application.StartupPath & "\Styki\Laczni2.txt", OpenMode.Input)
            ' Skips Numer − 1 lines, reads the maker field and then exactly Ile_t_laczz capacity
            ' values, stored at NosLi(Nrprob) to NosLi(Nrkonw2) to match the Trozn positions.
            For i = 1 To Numer_zaakcept(Wybr_lacz) - 1
                LineInput(1)
            Next i
            Input(1, Producent)
            For i = Nrprob To Nrkonw2
                Input(1, NosLi(i))
            Next i
            FileClose(1)

            ' A thickness of exactly 1.2 has no place in Trozn, so it is sent to position 14; any
            ' other thickness must equal one of the fastener's own columns.
            If t_do_lacz = 1.2F Then  'do ustalenia prawdziwa nośność - przyjeto 1.5
                ito = 14
            Else
                For i = Nrprob To Nrkonw2
                    If t_do_lacz = Trozn(i) Then
                        ito = i
                        Exit For
                    End If
                Next i
            End If
            ' Capacity of one fastener in the connected thickness; this is the value the group
            ' cases below refine.
            Nos_lacz = NosLi(ito)
            NazwaWkr = Nazwaz(Wybr_lacz)
        Else 'łacznik uzytkownika
            ' For the user item, the capacity used below is whatever Nos_lacz holds after this
            ' dialog closes.
            BP7_LaczniU.ShowDialog()
            If Not Kontynuacja Then Exit Sub
            ' Its capacity, given for t_do_lacz, stands for every thickness below.
            For i = 0 To 16 : NosLi(i) = Nos_lacz : Next i
        End If
        ' First pass uses the lever arm Zlok − 30. The force Nuc(1) = |MomZak| / (0.002 × A_ram) +
        ' SipZak1: with MomZak 1.2, Zlok 400 (A_ram 370) and SipZak1 0.5, Nuc(1) = 1.2 / 0.74 +
        ' 0.5 ≈ 2.12.
        A_ram = Zlok - 30
        MomZak = MG_SW(PW(AktPZ), 5)
        SipZak1 = Math.Max(Math.Abs(MG_SW(PW(AktPZ) - 1, 3)), Math.Abs(MG_SW(PW(AktPZ), 4)))
        Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
        Dim Sina As Single
        ' 57.29577951301523 is 180/π, turning fi from degrees into radians; fi = 90 gives Sina =
        ' 1, and smaller angles raise the screw count.
        Sina = Math.Sin(fi / 57.29577951301523)
        Select Case PrzypadZak2
            Case 1, 2, 3
                ' Int(0.99 + x) rounds x up unless its fraction is below 0.01: with Nuc(1) 2.12,
                ' po 1, Nos_lacz 0.9 and Sina 1, x = 2.12 / 1.8 ≈ 1.18, so Int(2.17) = 2; x =
                ' 2.005 gives 2.
                Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * Sina)))
                If Ile_wkr = 0 Then Ile_wkr = 1
                ' After the floor of 1 this test always passes in cases 1 to 3, so the count is
                ' recomputed with the shorter arm Zlok − 55 and then held at no fewer than 2.
                If Ile_wkr >= 1 Then
                    A_ram = Zlok - 55
                    Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                    Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * Sina)))
                    If Ile_wkr < 2 Then Ile_wkr = 2
                End If
                ' |min(|a|, |b|) − 0.5(|a| + |b|)| equals half the difference of the two
                ' magnitudes: a = 3 and b = 5 give |3 − 4| = 1 = (5 − 3) / 2. Ile_wkr2 is at least
                ' 1.
                Nuc(2) = Math.Abs(Math.Min(Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), Math.Abs(MG_SW(PW(AktPZ), 3))) _
                         - 0.5 * (Math.Abs(MG_SW(PW(AktPZ) - 1, 4)) + Math.Abs(MG_SW(PW(AktPZ), 3))))
                Ile_wkr2 = Int(0.99 + Nuc(2) * po / (Nos_lacz * 2 * Sina))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1
            ' Cases 4 and 6 look up the capacity for t1A. A t1A at or above the fastener's last
            ' column uses that column: with Nrkonw2 = 7 (0.75 mm) and t1A = 1.0, ito = 7. Only a
            ' library fastener takes the new value.
            Case 4, 6
                A_ram = Zlok - 30
                Nos_lacz2 = Nos_lacz
                If t1A = 1.2F Then  'do ustalenia prawdziwa nośność - przyjeto 1.5
                    ito = 14
                ElseIf Trozn(Nrkonw2) <= t1A Then
                    ito = Nrkonw2
                Else
                    For i = 1 To 16
                        If Trozn(i) = t1A Then
                            ito = i
                            Exit For
                        End If
                    Next i
                End If
                If Wybr_lacz < cmbLaczniki.Items.Count Then ' rozne od ostatniego łącznika - ze stacji
                    Nos_lacz = NosLi(ito)
                End If
                If PrzypadZak2 = 4 Then
                    Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                Else
                    Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                End If

                ' Unlike cases 1 to 3, there is no floor of 1 here, so when the first estimate
                ' rounds to 0 the test below fails and Ile_wkr stays 0; otherwise it is recomputed
                ' with Zlok − 55 and held at least at 2.
                Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * Sina)))
                If Ile_wkr >= 1 Then
                    A_ram = Zlok - 55
                    If PrzypadZak2 = 4 Then
                        Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                    Else
                        Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                    End If
                    Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * Sina)))
                    If Ile_wkr < 2 Then Ile_wkr = 2
                End If
                Nuc(2) = Math.Abs(Math.Min(Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), Math.Abs(MG_SW(PW(AktPZ), 3))) _
                         - 0.5 * (Math.Abs(MG_SW(PW(AktPZ) - 1, 4)) + Math.Abs(MG_SW(PW(AktPZ), 3))))
                Ile_wkr2 = Int(0.99 + Nuc(2) * po / (Nos_lacz * 2 * Sina))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1
            ' Case 5 looks up the capacity for t1A into Nos_lacz1 and for t2B into Nos_lacz2,
            ' keeps the selected thickness's capacity in Nos_lacz3, and sizes both counts with
            ' Nos_lacz.
            Case 5
                A_ram = Zlok - 30
                Nos_lacz3 = Nos_lacz
                If t1A = 1.2F Then  'do ustalenia prawdziwa nośność - przyjeto 1.5
                    ito = 14
                ElseIf Trozn(Nrkonw2) <= t1A Then
                    ito = Nrkonw2
                Else
                    For i = 1 To 16
                        If Trozn(i) = t1A Then
                            ito = i
                            Exit For
                        End If
                    Next i
                End If
                Nos_lacz1 = NosLi(ito)
                If t2B = 1.2F Then  'do ustalenia prawdziwa nośność - przyjeto 1.5
                    ito = 14
                ElseIf Trozn(Nrkonw2) <= t2B Then
                    ito = Nrkonw2
                Else
                    For i = 1 To 16
                        If Trozn(i) = t2B Then
                            ito = i
                            Exit For
                        End If
                    Next i
                End If
                Nos_lacz2 = NosLi(ito)
                Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1

                Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * Sina)))
                If Ile_wkr = 0 Then Ile_wkr = 1
                If Ile_wkr >= 1 Then
                    A_ram = Zlok - 55
                    Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                    Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * Sina)))
                    If Ile_wkr < 2 Then Ile_wkr = 2
                End If
                Nuc(2) = Math.Abs(Math.Min(Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), Math.Abs(MG_SW(PW(AktPZ), 3))) _
                         - 0.5 * (Math.Abs(MG_SW(PW(AktPZ) - 1, 4)) + Math.Abs(MG_SW(PW(AktPZ), 3))))
                Ile_wkr2 = Int(0.99 + Nuc(2) * po / (Nos_lacz * 2 * Sina))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1
            ' Case 7 stores the t1A capacity in Nos_lacz2 and the t2B capacity in Nos_lacz1, the
            ' reverse of case 5, then uses the smaller of the t2B capacity and the sum of the
            ' other two.
            Case 7
                A_ram = Zlok - 30
                Nos_lacz3 = Nos_lacz
                If t1A = 1.2F Then  'do ustalenia prawdziwa nośność - przyjeto 1.5
                    ito = 14
                ElseIf Trozn(Nrkonw2) <= t1A Then
                    ito = Nrkonw2
                Else
                    For i = 1 To 16
                        If Trozn(i) = t1A Then
                            ito = i
                            Exit For
                        End If
                    Next i
                End If
                Nos_lacz2 = NosLi(ito)
                If t2B = 1.2F Then  'do ustalenia prawdziwa nośność - przyjeto 1.5
                    ito = 14
                ElseIf Trozn(Nrkonw2) <= t2B Then
                    ito = Nrkonw2
                Else
                    For i = 1 To 16
                        If Trozn(i) = t2B Then
                            ito = i
                            Exit For
                        End If
                    Next i
                End If
                Nos_lacz1 = NosLi(ito)
                Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                ' With 0.9 for t2B, 0.6 for t1A and 0.5 from the selection, Nos_lacz = min(0.9,
                ' 0.6 + 0.5) = 0.9.
                Nos_lacz = Math.Min(Nos_lacz1, Nos_lacz2 + Nos_lacz3)

                Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * Sina)))
                If Ile_wkr >= 1 Then
                    A_ram = Zlok - 55
                    Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                    Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * Sina)))
                    If Ile_wkr < 2 Then Ile_wkr = 2
                End If
                Nuc(2) = Math.Abs(Math.Min(Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), Math.Abs(MG_SW(PW(AktPZ), 3))) _
                         - 0.5 * (Math.Abs(MG_SW(PW(AktPZ) - 1, 4)) + Math.Abs(MG_SW(PW(AktPZ), 3))))
                Ile_wkr2 = Int(0.99 + Nuc(2) * po / (Nos_lacz * 2 * Sina))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1

            ' Cases with added parts look up three capacities: the thinner added part, ignoring a
            ' missing one of zero thickness, into Nos_lacz3, the thicker into Nos_lacz2, and t1A
            ' into Nos_lacz1. Shared t_do_lacz is overwritten here and keeps the thicker added
            ' part afterwards, unless a count above 4 puts it back.
            Case 8, 51, 71
                A_ram = Zlok - 30
                t_do_lacz = Math.Min(t3L, t3P)
                If t3L < 0.01 Then
                    t_do_lacz = t3P
                End If
                If t3P < 0.01 Then
                    t_do_lacz = t3L
                End If
                If t_do_lacz = 1.2F Then  'do ustalenia prawdziwa nośność - przyjeto 1.5
                    ito = 14
                ElseIf Trozn(Nrkonw2) <= t_do_lacz Then
                    ito = Nrkonw2
                Else
                    For i = 1 To 16
                        If Trozn(i) = t_do_lacz Then
                            ito = i
                            Exit For
                        End If
                    Next i
                End If
                Nos_lacz3 = NosLi(ito)

                t_do_lacz = Math.Max(t3L, t3P)
                If t_do_lacz = 1.2F Then  'do ustalenia prawdziwa nośność - przyjeto 1.5
                    ito = 14
                ElseIf Trozn(Nrkonw2) <= t_do_lacz Then
                    ito = Nrkonw2
                Else
                    For i = 1 To 16
                        If Trozn(i) = t_do_lacz Then
                            ito = i
                            Exit For
                        End If
                    Next i
                End If
                Nos_lacz2 = NosLi(ito)
                If t1A = 1.2F Then  'do ustalenia prawdziwa nośność - przyjeto 1.5
                    ito = 14
                ElseIf Trozn(Nrkonw2) <= t1A Then
                    ito = Nrkonw2
                Else
                    For i = 1 To 16
                        If Trozn(i) = t1A Then
                            ito = i
                            Exit For
                        End If
                    Next i
                End If
                Nos_lacz1 = NosLi(ito)
                ' min(N1 + N2, N1 + N3) is N1 plus the smaller added-part capacity: 0.8 with 0.5
                ' and 0.6 gives 1.3.
                Nos_lacz = Math.Min(Nos_lacz1 + Nos_lacz2, Nos_lacz1 + Nos_lacz3)
                Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * Sina)))
                If Ile_wkr >= 1 Then
                    A_ram = Zlok - 55
                    Nuc(1) = Math.Abs(MomZak) / (0.002 * A_ram) + SipZak1
                    Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * Sina)))
                    If Ile_wkr < 2 Then Ile_wkr = 2
                End If
                Nuc(2) = Math.Abs(Math.Min(Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), Math.Abs(MG_SW(PW(AktPZ), 3))) _
                         - 0.5 * (Math.Abs(MG_SW(PW(AktPZ) - 1, 4)) + Math.Abs(MG_SW(PW(AktPZ), 3))))
                Ile_wkr2 = Int(0.99 + Nuc(2) * po / (Nos_lacz * 2 * Sina))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1
            Case Else
        End Select
        ' More than four screws in either count stops here: nothing is saved and the dialog stays
        ' open for another fastener or overlap.
        If Ile_wkr > 4 Or Ile_wkr2 > 4 Then
            t_do_lacz = t_do_lacz_zap
            MsgBox(TextS, MsgBoxStyle.Critical, UwagaS)
            Exit Sub
        End If

        ' Set only when the user agrees to keep a changed overlap, and it is the only trigger for
        ' rewriting Geo.cfg.
        Dim Zopta As Boolean = False
        ' With a stored pair, a prompt appears only if the current overlaps differ from it. A Yes
        ' that brings both back to Zopt clears the pair, so the support again falls back to the
        ' optimum. Without a stored pair, any difference from Zopt prompts and a Yes stores both
        ' values.
        If BP761 = True Then
            'Wyłącznik - w calym badaniu BP761
            If Zakl_LP(1, AktPZ) > 0 Then
                If ZlokL <> Zakl_LP(1, AktPZ) Or ZlokP <> Zakl_LP(2, AktPZ) Then
                    Mbox = MsgBox(Zmi_Z, MsgBoxStyle.YesNo + MsgBoxStyle.Information, TextS1)
                    If Mbox = vbYes Then
                        Zopta = True
                        If ZlokL = Zopt And ZlokP = Zopt Then
                            Zakl_LP(1, AktPZ) = 0
                            Zakl_LP(2, AktPZ) = 0
                        Else
                            Zakl_LP(1, AktPZ) = ZlokL
                            Zakl_LP(2, AktPZ) = ZlokP
                        End If
                    End If
                End If
            ElseIf ZlokL <> Zopt Or ZlokP <> Zopt Then
                Mbox = MsgBox(Zmi_Z, MsgBoxStyle.YesNo + MsgBoxStyle.Information, TextS1)
                If Mbox = vbYes Then
                    Zopta = True
                    Zakl_LP(1, AktPZ) = ZlokL
                    Zakl_LP(2, AktPZ) = ZlokP
                End If
            End If
        End If
        'zapis zmienionego Z
        If Zopta = True Then
            ' Rewrites the whole Geo.cfg: a span count line, then always 8 span lines (length,
            ' section type, Jy), 9 support lines (the type followed by both overlaps when one is
            ' stored, otherwise the type alone), and 8 lines of Nr_plus, Nr_doda and TypSzcze.
            FileOpen(1, (Application.StartupPath & "\Configs\Geo.cfg"), OpenMode.Output)
            Print(1, Format(Ile_L, ""), "Liczba_pretow" & vbCrLf)
            For i = 1 To 8
                Print(1, Format(L(i), ""), Format(TypPrzes(i), ""), Format(Jy(i), "####0.00"), "L" & Format(i, "") & vbCrLf)
            Next i
            For i = 1 To 9
                If Zakl_LP(1, i) > 0 Then
                    Print(1, Format(TypPodp(i), "") & "   " & Format(Zakl_LP(1, i), "0") & "    " & Format(Zakl_LP(2, i), "0") & "    " & "P" & Format(i, "") & vbCrLf)
                Else
                    Print(1, Format(TypPodp(i), ""), "P" & Format(i, "") & vbCrLf)
                End If
            Next i
            For i = 1 To 8
                Print(1, Format(Nr_plus(i), ""), Format(Nr_doda(i), ""), Format(TypSzcze(i), "") & vbCrLf)
            Next i
            FileClose(1)
        End If
        ' Hands the second force and the support number to the results dialog through shared
        ' variables; ShowDialog blocks, so this form closes only after the results dialog is
        ' dismissed.
        SipZak2 = Nuc(2)
        Nr_podp_Uc = AktPZ
        BP7_Wyniki_Za2.ShowDialog()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Leaving the box repeats the validation and rebuild that TextChanged already ran; an empty
    ''' box only shows the message and clears Kontynuacja.
    ''' </summary>
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        If TextBox1.Text = "" Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
        Else
            AktPZ = TextBox1.Text
            Zmiana_podpZ()
        End If
    End Sub

    ''' <summary>
    ''' Same handling as leaving the text box: an empty box reports an error, otherwise the support
    ''' is reanalysed.
    ''' </summary>
    Private Sub btnOdswiez_MouseWheel(sender As Object, e As MouseEventArgs)
        If TextBox1.Text = "" Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
        Else
            AktPZ = TextBox1.Text
            Zmiana_podpZ()
        End If
    End Sub

    ''' <summary>
    ''' Confirm recomputes nothing and only unlocks the fastener list and the continue button for
    ''' the support already analysed.
    ''' </summary>
    Private Sub btnAkcept_Click(sender As Object, e As EventArgs) Handles btnAkcept.Click
        If TextBox1.Text = "" Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
        Else
            AktPZ = TextBox1.Text
            btnDalej.Enabled = True
            cmbLaczniki.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The change dialog is expected to leave new values in ZlokL and ZlokP. They are shown here in
    ''' general format, without the "###0" rounding used elsewhere.
    ''' </summary>
    Private Sub btnZ_Click(sender As Object, e As EventArgs) Handles btnZ.Click
        BP7_ZmianaZZ.ShowDialog()
        lblZ.Text = Format(ZlokL, "") & " mm"
        lblZp.Text = Format(ZlokP, "") & " mm"
    End Sub

    ''' <summary>
    ''' Widths of these pens are changed while drawing. Because each name in a VB "Dim a, b As New
    ''' Pen" gets its own instance, PC21 to PC24 can carry separate widths, one per sheet.
    ''' </summary>
    Dim PC1 As New Pen(Color.Black)                    'Pioro ramki
    Dim PC11 As New Pen(Color.Black)                    'Pioro dla wymiarowania linie pomocnicze
    Dim PC2, PC21 As New Pen(Color.Brown)            'Pioro obrysu
    Dim PC22, PC23, PC24 As New Pen(Color.Brown)            'Pioro obrysu
    ''' <summary>
    ''' Shared by Rysowanko, wym and wym_t, it is valid only while Rysowanko runs, since it is
    ''' disposed at the end of that method.
    ''' </summary>
    Dim objGrafika As Graphics                       'Bieżący egzemplarz grafiki
    Dim rectGranice As Rectangle
    Dim objCzcionka As Font                         'Czcionka opisow wymiarow
    Dim objCzcionkam As Font                         'Czcionka opisow wymiarow
    ''' <summary>
    ''' Replaced by a new bitmap on every Rysowanko call; the Paint handler copies it onto the
    ''' picture box.
    ''' </summary>
    Dim m_objObszarRysowania As Bitmap
    Dim drawBrush1 As New System.Drawing.SolidBrush(System.Drawing.Color.DodgerBlue)
    Dim drawBrush2 As New System.Drawing.SolidBrush(System.Drawing.Color.LightGray)
    Dim rectProstokat As New Rectangle

    ''' <summary>
    ''' Span numbers left and right of the support, set in Zmiana_podpZ before the sketch is drawn
    ''' and shown as subscripts of L.
    ''' </summary>
    Dim Np_l, Np_p As Integer
    ''' <summary>
    ''' Draws the support block, the Z dimension and the sheets into a fresh bitmap. Positions are
    ''' in units of Prodx, one sixty-fifth of the picture width. DrawLine receives the y-named
    ''' variables as horizontal and the x-named ones as vertical coordinates.
    ''' </summary>
    Private Sub Rysowanko(ByVal t1 As Single, ByVal t2 As Single, ByVal t3 As Single, ByVal t4 As Single, ByVal ww As String)

        Dim ImageW, ImageH As Integer
        Dim Prodx, Prody As Single
        Dim Jm(4) As Single
        Dim szer(4) As Single
        Dim odl(4) As Single
        Dim Nury(4) As Integer

        ImageW = PictureBox1.Width
        ImageH = PictureBox1.Height
        If m_objObszarRysowania IsNot Nothing Then m_objObszarRysowania.Dispose()
        m_objObszarRysowania = New Bitmap(ImageW, ImageH, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim Blad As Boolean
        Dim Margines As Integer = 6
        Dim rogiW(4) As Single

        If objCzcionka IsNot Nothing Then objCzcionka.Dispose()
        If objCzcionkam IsNot Nothing Then objCzcionkam.Dispose()
        objCzcionka = New Font("Times New Roman", 18, FontStyle.Bold)
        objCzcionkam = New Font("Times New Roman", 14, FontStyle.Bold)
        ' Rank-indexed line widths and spacings: sorts gives the thinnest sheet width 4 and
        ' spacing 1.5, and each thicker rank the next entries.
        szer(1) = 4
        szer(2) = 6
        szer(3) = 8
        szer(4) = 10
        odl(1) = 1.5
        odl(2) = 1.5
        odl(3) = 2
        odl(4) = 2
        objGrafika = Graphics.FromImage(m_objObszarRysowania)
        objGrafika.Clear(SystemColors.ButtonHighlight)
        rectGranice = New Rectangle(0, 0, m_objObszarRysowania.Width, m_objObszarRysowania.Height)
        rectGranice.Inflate(-2, -2)
        objGrafika.DrawRectangle(Pens.Orange, rectGranice)
        objGrafika.Dispose()
        objGrafika = Graphics.FromImage(m_objObszarRysowania)
        ' Sciegi rysowania - w osobnych plikach  
        Dim filPath As String = Application.StartupPath

        ' With the 380-pixel picture box one unit is 380 / 65 ≈ 5.85 px; conversions to Integer
        ' below round to the nearest pixel.
        Prodx = ImageW / 65
        ' Every key Zmiana_podpZ produces starts with "w", so the shared Z dimension below is
        ' drawn for all of them; "u" keys draw their own.
        Blad = (Mid(ww, 1, 1) = "w")

        Dim polex As Single 'odl.ramki od x

        '+++++++++++++rysowanie zakładki
        PC1.Width = 3
        ' polex is the vertical base of the sheet stack, 21 units ≈ 123 px from the top; stacked
        ' sheets move upward by lowering it.
        polex = 21

        Dim x1t, x3t, y3t, x2t, y2t As Integer
        x1t = polex * Prodx
        y2t = Prodx * 30
        x2t = x1t
        y3t = Prodx * 35
        x3t = x1t
        ' The grey block spans units 30 to 35 horizontally and 4 units down from the base, with
        ' the thick line on its top edge and the two short sides down to unit 25.
        objGrafika.FillRectangle(drawBrush2, New Rectangle(y2t, x1t, Prodx * 5, Prodx * 4))
        objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)

        y2t = Prodx * 30
        x2t = x1t : y3t = y2t : x3t = Prodx * 25
        objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)

        y2t = Prodx * 35
        x2t = x1t : y3t = y2t : x3t = Prodx * 25
        objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)

        PC1.Width = 2
        PC11.Width = 2
        y2t = 29 * Prodx
        x2t = 32 * Prodx
        y3t = 36 * Prodx : x3t = x2t
        objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)

        ' Tick marks at the block edges (30 and 35) and at 32.4 under the base line.
        wym(30, 29.5, Prodx)
        wym(35, 29.5, Prodx)
        wym(32.4, 34.5, Prodx)


        ' Horizontal axis across the whole sketch at height 37, from 2.5 to 62.5.
        y2t = 2.5 * Prodx
        x2t = 37 * Prodx : y3t = 62.5 * Prodx : x3t = 37 * Prodx
        objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)

        y2t = 31 * Prodx
        x2t = 27.5 * Prodx
        objGrafika.DrawString("b", objCzcionka, drawBrush1, y2t, x2t)

        y2t = 5 * Prodx
        x2t = 32 * Prodx
        objGrafika.DrawString("L", objCzcionka, drawBrush1, y2t, x2t)

        y2t = 8 * Prodx
        x2t = 33 * Prodx
        objGrafika.DrawString(Format(Np_l, "0"), objCzcionkam, drawBrush1, y2t, x2t)

        y2t = 55 * Prodx
        x2t = 32 * Prodx
        objGrafika.DrawString("L", objCzcionka, drawBrush1, y2t, x2t)

        y2t = 58 * Prodx
        x2t = 33 * Prodx
        objGrafika.DrawString(Format(Np_p, "0"), objCzcionkam, drawBrush1, y2t, x2t)


        ' Height of the Z dimension line for each key; "w8" uses 10 to leave room for four stacked
        ' sheets.
        Dim o3t, o3s, Org0, Org1 As Single
        Select Case ww
            Case "w1", "w2", "w3"
                o3t = 13
            Case "w4", "w5"
                o3t = 12
            Case "w6", "w7"
                o3t = 12
            Case "w51", "w71"
                o3t = 12
            Case "w8"
                o3t = 10
            Case "u1", "u2", "u3"
                o3t = 13
            Case "u4", "u7"
                o3t = 12
            Case "u8", "u9"
                o3t = 10
        End Select
        ' Ticks at 15, 50 (65 − 15) and 32.5 mark the overlaps. Org0 and Org1 then fix where the
        ' sheets end: the left one runs from 2.5 to Org1 and the right one from Org0 to 62.5, so
        ' they overlap between 15 and 50.
        If Blad Then
            o3s = 15
            Org0 = o3s
            wym(Org0, o3t - 2.25, Prodx)
            Org1 = 65 - o3s
            wym(Org1, o3t - 2.25, Prodx)
            wym(32.5, o3t - 2.25, Prodx)
            PC1.Width = 2
            '---lewa
            y2t = (o3s - 2) * Prodx
            x2t = (o3t) * Prodx
            y3t = (65 - o3s + 2) * Prodx
            x3t = (o3t) * Prodx
            objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)

            'podpis Z
            y2t = 21 * Prodx
            x2t = (o3t - 5) * Prodx
            objGrafika.DrawString("Z", objCzcionka, drawBrush1, y2t, x2t)

            'podpis Zp
            y2t = 39 * Prodx
            x2t = (o3t - 5) * Prodx
            objGrafika.DrawString("Z", objCzcionka, drawBrush1, y2t, x2t)

            'podpis L
            y2t = 24 * Prodx
            x2t = (o3t - 3.5) * Prodx
            objGrafika.DrawString("L", objCzcionkam, drawBrush1, y2t, x2t)
            'podpis P
            y2t = 41.5 * Prodx
            x2t = (o3t - 3.5) * Prodx
            objGrafika.DrawString("P", objCzcionkam, drawBrush1, y2t, x2t)
        End If

        '+++++++++++++Rysowanie podziału
        Select Case ww
            ' Equal sheets at width 4: the left at height 20 and the right at 18.5, so the right
            ' sheet appears above it, both labelled plain t.
            Case "w1"
                PC21.Width = 4
                y2t = 2.5 * Prodx
                x2t = (polex - 1) * Prodx
                y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)

                y2t = Org0 * Prodx : x2t = (polex - 2.5) * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)

                wym_t(4.5, polex - 1, Prodx, 1, "t", "")
                wym_t(53, polex - 2.5, Prodx, 1, "t", "")

            Case "w2"
                ' The thicker sheet gets width 6 and the other 4; the equal branch does not occur
                ' for "w2", since that key requires a gap over 0.01 mm.
                If t1 > t2 Then
                    PC21.Width = 6
                    PC22.Width = 4
                Else
                    PC21.Width = 4
                    PC22.Width = 6
                End If
                If t1 = t2 Then
                    PC21.Width = 4
                    PC22.Width = 4
                End If
                y2t = 2.5 * Prodx
                x2t = (polex - 1) * Prodx
                y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex - 1, Prodx, 1, "t", "1")

                y2t = Org0 * Prodx : x2t = (polex - 2.5) * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(53, polex - 2.5, Prodx, 1, "t", "2")

            ' Same widths as "w2", but the vertical positions swap: the left sheet at 18.5 and the
            ' right at 20.
            Case "w3"
                If t1 > t2 Then
                    PC21.Width = 6
                    PC22.Width = 4
                Else
                    PC21.Width = 4
                    PC22.Width = 6
                End If
                If t1 = t2 Then
                    PC21.Width = 4
                    PC22.Width = 4
                End If
                y2t = 2.5 * Prodx
                x2t = (polex - 2.5) * Prodx
                y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex - 2.5, Prodx, 1, "t", "1")

                y2t = Org0 * Prodx : x2t = (polex - 1) * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(53, polex - 1, Prodx, 1, "t", "2")

            ' sorts sets the widths and spacings by thickness rank; the right sheet goes o1 above
            ' the left one and the right added part o2 above that. If the left sheet is thinnest,
            ' o1 = 1.5 and the right sheet sits at 21 − 1 − 1.5 = 18.5.
            Case "w4", "w5"
                Jm(1) = t1
                Jm(2) = t2
                Jm(3) = t3
                Nury(1) = 1
                Nury(2) = 2
                Nury(3) = 3
                sorts(Jm, Nury, 3, szer, odl)
                y2t = 2.5 * Prodx
                x2t = (polex - 1) * Prodx
                y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex - 1, Prodx, 1, "t", "1")

                polex = polex - 1 - o1
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(53, polex, Prodx, 1, "t", "2")
                polex = polex - o2
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC23, y2t, x2t, y3t, x3t)
                wym_t(53, polex, Prodx, 2, "t", "3")

            ' Mirror of the previous layout: the right sheet lowest, then the left sheet o2 above
            ' it and the left added part o1 higher still.
            Case "w6", "w7"
                Jm(1) = t1
                Jm(2) = t2
                Jm(3) = t3
                Nury(1) = 1
                Nury(2) = 2
                Nury(3) = 3
                sorts(Jm, Nury, 3, szer, odl)
                y2t = Org0 * Prodx : x2t = (polex - 1) * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(53, polex - 1, Prodx, 1, "t", "2")

                polex = polex - 1 - o2
                y2t = 2.5 * Prodx : x2t = polex * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex, Prodx, 1, "t", "1")

                polex = polex - o1
                y2t = 2.5 * Prodx : x2t = polex * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC23, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex, Prodx, 3, "t", "3")

            ' The left sheet lowest, the right sheet above it and the third sheet on the left side
            ' on top.
            Case "w51"
                Jm(1) = t1
                Jm(2) = t2
                Jm(3) = t3
                Nury(1) = 1
                Nury(2) = 2
                Nury(3) = 3
                sorts(Jm, Nury, 3, szer, odl)
                y2t = 2.5 * Prodx
                x2t = (polex - 1) * Prodx
                y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex - 1, Prodx, 1, "t", "1")

                polex = polex - 1 - o1
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(53, polex, Prodx, 1, "t", "2")

                polex = polex - o2
                y2t = 2.5 * Prodx : x2t = polex * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC23, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex, Prodx, 3, "t", "3")

            ' The right sheet lowest, the left sheet above it and the third sheet back on the
            ' right side, labelled as sheet 4.
            Case "w71"
                Jm(1) = t1
                Jm(2) = t2
                Jm(3) = t3
                Nury(1) = 1
                Nury(2) = 2
                Nury(3) = 3
                sorts(Jm, Nury, 3, szer, odl)
                y2t = Org0 * Prodx : x2t = (polex - 1) * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(53, polex - 1, Prodx, 1, "t", "2")

                polex = polex - 1 - o2
                y2t = 2.5 * Prodx : x2t = polex * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex, Prodx, 1, "t", "1")

                polex = polex - o1
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC23, y2t, x2t, y3t, x3t)
                wym_t(55, polex, Prodx, 4, "t", "4")

            ' Four sheets stacked upward: left, left added part, right, right added part, spaced
            ' by o1, o3 and o2.
            Case "w8"
                Jm(1) = t1
                Jm(2) = t2
                Jm(3) = t3
                Jm(4) = t4
                Nury(1) = 1
                Nury(2) = 2
                Nury(3) = 3
                Nury(4) = 4
                sorts(Jm, Nury, 4, szer, odl)
                y2t = 2.5 * Prodx
                x2t = (polex - 1) * Prodx
                y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex - 1, Prodx, 1, "t", "1")

                polex = polex - 1 - o1
                y2t = 2.5 * Prodx : x2t = polex * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC23, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex, Prodx, 2, "t", "3")

                polex = polex - o3
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(50.5, polex, Prodx, 1, "t", "2")

                polex = polex - o2
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC24, y2t, x2t, y3t, x3t)
                wym_t(50.5, polex, Prodx, 2, "t", "4")

            ' The "u" keys are never produced by Zmiana_podpZ. Each draws a single Z dimension
            ' between Org0 and Org1 instead of the left and right pair.
            Case "u1", "u2"
                o3s = 30
                Org0 = o3s
                wym(Org0, o3t - 2.25, Prodx)
                Org1 = 53
                wym(Org1, o3t - 2.25, Prodx)
                PC1.Width = 2
                '---lewa
                y2t = (o3s - 2) * Prodx
                x2t = (o3t) * Prodx
                y3t = (Org1 + 2) * Prodx
                x3t = (o3t) * Prodx
                objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)
                'podpis Z
                y2t = (o3s + 10) * Prodx
                x2t = (o3t - 4.5) * Prodx
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, y2t, x2t)

                If ww = "u1" Then
                    PC21.Width = 4
                    PC22.Width = 4
                    wym_t(4.5, polex - 1, Prodx, 1, "t", "")
                    wym_t(53, polex - 2.5, Prodx, 1, "t", "")
                Else
                    If t1 > t2 Then
                        PC21.Width = 6
                        PC22.Width = 4
                    Else
                        PC21.Width = 4
                        PC22.Width = 6
                    End If
                    If t1 = t2 Then
                        PC21.Width = 4
                        PC22.Width = 4
                    End If
                    wym_t(4.5, polex - 1, Prodx, 1, "t", "1")
                    wym_t(53, polex - 2.5, Prodx, 1, "t", "2")
                End If
                y2t = 2.5 * Prodx
                x2t = (polex - 1) * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                y2t = Org0 * Prodx : x2t = (polex - 2.5) * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)

            Case "u3"
                o3s = 12
                Org0 = o3s
                wym(Org0, o3t - 2.25, Prodx)
                Org1 = 35
                wym(Org1, o3t - 2.25, Prodx)
                PC1.Width = 2
                '---lewa
                y2t = (o3s - 2) * Prodx
                x2t = (o3t) * Prodx
                y3t = (Org1 + 2) * Prodx
                x3t = (o3t) * Prodx
                objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)

                'podpis Z
                y2t = (o3s + 10) * Prodx
                x2t = (o3t - 4.5) * Prodx
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, y2t, x2t)
                If t1 > t2 Then
                    PC21.Width = 6
                    PC22.Width = 4
                Else
                    PC21.Width = 4
                    PC22.Width = 6
                End If
                If t1 = t2 Then
                    PC21.Width = 4
                    PC22.Width = 4
                End If

                wym_t(4.5, polex - 2.5, Prodx, 1, "t", "1")
                wym_t(53, polex - 1, Prodx, 1, "t", "2")

                y2t = Org0 * Prodx
                x2t = (polex - 1) * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)

                y2t = 2.5 * Prodx
                x2t = (polex - 2.5) * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)

            Case "u4"
                o3s = 12
                Org0 = o3s
                wym(Org0, o3t - 2.25, Prodx)
                Org1 = 35
                wym(Org1, o3t - 2.25, Prodx)
                PC1.Width = 2
                '---lewa
                y2t = (o3s - 2) * Prodx
                x2t = (o3t) * Prodx
                y3t = (Org1 + 2) * Prodx
                x3t = (o3t) * Prodx
                objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)
                'podpis Z
                y2t = (o3s + 10) * Prodx
                x2t = (o3t - 4.5) * Prodx
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, y2t, x2t)

                Jm(1) = t1
                Jm(2) = t2
                Jm(3) = t3
                Nury(1) = 1
                Nury(2) = 2
                Nury(3) = 3
                sorts(Jm, Nury, 3, szer, odl)

                y2t = Org0 * Prodx
                x2t = (polex - 1) * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(53, polex - 1, Prodx, 1, "t", "2")
                polex = polex - 1 - o2
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC23, y2t, x2t, y3t, x3t)
                wym_t(53, polex, Prodx, 2, "t", "3")

                polex = polex - o3
                y2t = 2.5 * Prodx : x2t = polex * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(2.5, polex, Prodx, 1, "t", "1")

            Case "u7"
                o3s = 30
                Org0 = o3s
                wym(Org0, o3t - 2.25, Prodx)
                Org1 = 53
                wym(Org1, o3t - 2.25, Prodx)
                PC1.Width = 2
                '---lewa
                y2t = (o3s - 2) * Prodx
                x2t = (o3t) * Prodx
                y3t = (Org1 + 2) * Prodx
                x3t = (o3t) * Prodx
                objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)
                'podpis Z
                y2t = (o3s + 10) * Prodx
                x2t = (o3t - 4.5) * Prodx
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, y2t, x2t)

                Jm(1) = t1
                Jm(2) = t2
                Jm(3) = t3
                Nury(1) = 1
                Nury(2) = 2
                Nury(3) = 3
                sorts(Jm, Nury, 3, szer, odl)
                y2t = 2.5 * Prodx : x2t = (polex - 1) * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex - 1, Prodx, 1, "t", "1")
                polex = polex - 1 - o1
                y2t = 2.5 * Prodx : x2t = polex * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC23, y2t, x2t, y3t, x3t)
                wym_t(10, polex, Prodx, 2, "t", "3")

                polex = polex - o3
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(53, polex, Prodx, 2, "t", "2")

            Case "u8"
                o3s = 12
                Org0 = o3s
                wym(Org0, o3t - 2.25, Prodx)
                Org1 = 35
                wym(Org1, o3t - 2.25, Prodx)
                PC1.Width = 2
                '---lewa
                y2t = (o3s - 2) * Prodx
                x2t = (o3t) * Prodx
                y3t = (Org1 + 2) * Prodx
                x3t = (o3t) * Prodx
                objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)
                'podpis Z
                y2t = (o3s + 10) * Prodx
                x2t = (o3t - 4.5) * Prodx
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, y2t, x2t)

                Jm(1) = t1
                Jm(2) = t2
                Jm(3) = t3
                Jm(4) = t4
                Nury(1) = 1
                Nury(2) = 2
                Nury(3) = 3
                Nury(4) = 4
                sorts(Jm, Nury, 4, szer, odl)
                y2t = Org0 * Prodx : x2t = (polex - 1) * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(53, polex - 1, Prodx, 1, "t", "2")
                polex = polex - 1 - o2
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC24, y2t, x2t, y3t, x3t)
                wym_t(53, polex, Prodx, 2, "t", "4")

                polex = polex - o4
                y2t = 2.5 * Prodx : x2t = polex * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(2.5, polex, Prodx, 1, "t", "1")
                polex = polex - o1
                y2t = 2.5 * Prodx : x2t = polex * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC23, y2t, x2t, y3t, x3t)
                wym_t(2.5, polex, Prodx, 2, "t", "3")

            Case "u9"
                o3s = 30
                Org0 = o3s
                wym(Org0, o3t - 2.25, Prodx)
                Org1 = 53
                wym(Org1, o3t - 2.25, Prodx)
                PC1.Width = 2
                '---lewa
                y2t = (o3s - 2) * Prodx
                x2t = (o3t) * Prodx
                y3t = (Org1 + 2) * Prodx
                x3t = (o3t) * Prodx
                objGrafika.DrawLine(PC1, y2t, x2t, y3t, x3t)

                'podpis Z
                y2t = (o3s + 10) * Prodx
                x2t = (o3t - 4.5) * Prodx
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, y2t, x2t)

                Jm(1) = t1
                Jm(2) = t2
                Jm(3) = t3
                Jm(4) = t4
                Nury(1) = 1
                Nury(2) = 2
                Nury(3) = 3
                Nury(4) = 4
                sorts(Jm, Nury, 4, szer, odl)
                y2t = 2.5 * Prodx : x2t = (polex - 1) * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC21, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex - 1, Prodx, 1, "t", "1")
                polex = polex - 1 - o1
                y2t = 2.5 * Prodx : x2t = polex * Prodx : y3t = Org1 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC23, y2t, x2t, y3t, x3t)
                wym_t(4.5, polex, Prodx, 2, "t", "3")

                polex = polex - o3
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC22, y2t, x2t, y3t, x3t)
                wym_t(53, polex, Prodx, 1, "t", "2")
                polex = polex - o2
                y2t = Org0 * Prodx : x2t = polex * Prodx : y3t = 62.5 * Prodx : x3t = x2t
                objGrafika.DrawLine(PC24, y2t, x2t, y3t, x3t)
                wym_t(53, polex, Prodx, 2, "t", "4")
        End Select
        ' Lets the Paint handler draw the new bitmap, and Invalidate queues the repaint.
        no = False
        objGrafika.Dispose()
        no = False
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Vertical spacings for sheets 1 to 4, set by sorts and read by the layout cases; they keep
    ''' their values between sketches.
    ''' </summary>
    Dim o1, o2, o3, o4 As Single
    ''' <summary>
    ''' Arrays are reference types, so although passed ByVal, tt and nury are sorted in the caller's
    ''' Jm and Nury. Equal thicknesses share a rank: 0.75, 0.6, 0.75 sort to sheet 2 (rank 1, width
    ''' 4), then sheets 1 and 3 (both rank 2, width 6).
    ''' </summary>
    Sub sorts(ByVal tt() As Single, ByVal nury() As Integer, ByVal kk As Integer, ByVal grubos() As Single, ByVal odl() As Single)
        Dim elm As Single
        Dim game As Integer
        Dim i, j As Integer

        'Szeregowanie tab rosnąco metodą wstawiania
        For i = 2 To kk
            elm = tt(i)
            game = nury(i)
            j = i - 1
            ' The strict > keeps equal thicknesses in their original order, so their sheet numbers
            ' stay ascending.
            While j >= 1 AndAlso tt(j) > elm
                tt(j + 1) = tt(j)
                nury(j + 1) = nury(j)
                j = j - 1
            End While
            tt(j + 1) = elm
            nury(j + 1) = game
        Next i
        i = 1
        Select Case nury(1)
            Case 1
                PC21.Width = grubos(i)
                o1 = odl(i)
            Case 2
                PC22.Width = grubos(i)
                o2 = odl(i)
            Case 3
                PC23.Width = grubos(i)
                o3 = odl(i)
            Case 4
                PC24.Width = grubos(i)
                o4 = odl(i)
        End Select
        ' The rank advances only on a strictly larger thickness, which is what lets equal sheets
        ' share a width and spacing.
        If tt(2) > tt(1) Then
            i = i + 1
        Else
            i = i
        End If
        Select Case nury(2)
            Case 1
                PC21.Width = grubos(i)
                o1 = odl(i)
            Case 2
                PC22.Width = grubos(i)
                o2 = odl(i)
            Case 3
                PC23.Width = grubos(i)
                o3 = odl(i)
            Case 4
                PC24.Width = grubos(i)
                o4 = odl(i)
        End Select

        If tt(3) > tt(2) Then
            i = i + 1
        Else
            i = i
        End If
        Select Case nury(3)
            Case 1
                PC21.Width = grubos(i)
                o1 = odl(i)
            Case 2
                PC22.Width = grubos(i)
                o2 = odl(i)
            Case 3
                PC23.Width = grubos(i)
                o3 = odl(i)
            Case 4
                PC24.Width = grubos(i)
                o4 = odl(i)
        End Select

        ' The fourth sheet is ranked only for four-sheet layouts; otherwise tt(4) and nury(4) are
        ' never read.
        If kk > 3 Then
            If tt(4) > tt(3) Then
                i = i + 1
            Else
                i = i
            End If
            Select Case nury(4)
                Case 1
                    PC21.Width = grubos(i)
                    o1 = odl(i)
                Case 2
                    PC22.Width = grubos(i)
                    o2 = odl(i)
                Case 3
                    PC23.Width = grubos(i)
                    o3 = odl(i)
                Case 4
                    PC24.Width = grubos(i)
                    o4 = odl(i)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Draws a 4-unit vertical tick down from (x, y) and a 0.8-unit square from x − 0.35 at y +
    ''' 1.9; at 5.85 px per unit the square is about 5 px wide.
    ''' </summary>
    Sub wym(ByVal x As Single, ByVal y As Single, ByVal ska As Single) 'kreska pionowa

        Dim x1, y1, x2, y2 As Integer

        x1 = x * ska
        y1 = y * ska
        x2 = x * ska
        y2 = ((y + 4) * ska)

        objGrafika.DrawLine(PC1, x1, y1, x2, y2)

        x1 = ((x + 0.25) - (0.6)) * ska
        y1 = ((y + 1.9)) * ska
        x2 = ((0.8) * ska)
        y2 = ((0.8) * ska)
        rectProstokat.X = x1
        rectProstokat.Y = y1
        rectProstokat.Width = x2
        rectProstokat.Height = y2

        objGrafika.DrawRectangle(PC11, rectProstokat)

    End Sub
    ''' <summary>
    ''' Draws a thickness leader and its label. Type 1 goes 5 units diagonally down-right, then 3
    ''' units across, with the label just below the start. Type 2 goes up-right with the label 10
    ''' units above. Types 3 and 4 run across first and then slant back to y. The label t1 is drawn
    ''' only when not empty.
    ''' </summary>
    Sub wym_t(ByVal x As Single, ByVal y As Single, ByVal ska As Single, ByVal typ As Integer, ByVal t As String, ByVal t1 As String) 'wym kat + opis  typ 1 - od góry , 2 - od dołu, 4 - od dołu plaskownik

        Dim x1, y1, x2, y2 As Integer

        Select Case typ
            Case 1
                x1 = x * ska
                y1 = y * ska
                x2 = (x + 5) * ska
                y2 = ((y + 5) * ska)
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 'x2t
                y1 = y2 'y2t
                x2 = (x + 8) * ska
                y2 = y1 'y2t
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = ((x + 5)) * ska
                y1 = ((y + 0.5)) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)
                If t1 <> "" Then
                    x1 = ((x + 6.5)) * ska
                    y1 = ((y + 1.5)) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)

                End If
            Case 2
                x1 = x * ska
                y1 = y * ska
                x2 = (x + 5) * ska
                y2 = ((y - 5) * ska)
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 'x2t
                y1 = y2 'y2t
                x2 = (x + 8) * ska
                y2 = y1 'y2t
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = ((x + 5)) * ska
                y1 = ((y - 10)) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)

                If t1 <> "" Then
                    x1 = ((x + 6.5)) * ska
                    y1 = ((y - 8.5)) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
            Case 3 'ceownik do wewnatrz
                x1 = (x + 1) * ska
                y1 = ((y - 5)) * ska
                x2 = (x + 5) * ska
                y2 = y1
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 'x2t
                y1 = y2 'y2t
                x2 = (x + 8) * ska
                y2 = (y * ska)
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = ((x + 1)) * ska
                y1 = ((y - 10)) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)

                If t1 <> "" Then
                    x1 = ((x + 2.5)) * ska
                    y1 = ((y - 8.5)) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
            Case 4 'ceownik do wewnatrz dolu
                x1 = (x + 5) * ska
                y1 = ((y - 5)) * ska
                x2 = (x + 1) * ska
                y2 = y1
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 'x2t
                y1 = y2 'y2t
                x2 = (x - 3) * ska
                y2 = (y * ska)
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = ((x + 3)) * ska
                y1 = ((y - 10)) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)
                If t1 <> "" Then
                    x1 = ((x + 4.5)) * ska
                    y1 = ((y - 8.5)) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Skipped until the first sketch exists, then copies the bitmap at its own size to the
    ''' top-left corner.
    ''' </summary>
    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If no = True Then Exit Sub
        Dim P1t As Graphics
        P1t = e.Graphics
        P1t.DrawImage(m_objObszarRysowania, 0, 0, m_objObszarRysowania.Width, m_objObszarRysowania.Height)
    End Sub


End Class
