Imports System.Drawing.Text
Imports BP763.BP7_Moddule
''' <summary>
''' Lets the user lay out a continuous beam of one to eight spans, then hands it on to load input
''' and analysis. All beam data sits in shared variables declared outside this class, such as Ile_L,
''' L, TypPodp, TypPrzes and Zakl_LP. Radio buttons, span boxes, end-support picture labels and
''' several dialogs change that data. Pierwsza_Geo reads and checks the span boxes, and Rysuj_belke
''' draws the schematic into the ObszarRysowania bitmap, which Paint copies onto the form.
''' ObszarRysowania, the pens and the fonts must be assigned before Rysuj_belke runs. btnDalej_Click
''' re-reads and redraws, saves the settings, both pictures and Geo.cfg, then loops through the load
''' dialog, the analysis calls and Wyni_Po_druk until the user leaves.
''' </summary>
Public Class B7_Geom0
    ''' <summary>
    ''' The control arrays are used from index 1, with IlePrzes, EtykL and WartL running 1 to 8 and
    ''' L_Podp and P_Podp running 1 to 4. pdp_l and pdp_p are -1 while a support choice list is
    ''' hidden. Ile_l_old is what Pierwsza_Geo compares against to decide when lap lengths must be
    ''' cleared. Ile_l_stare and L_stare are the snapshot Rysuj_belke leaves for Timer1_Tick.
    ''' </summary>
    Dim IlePrzes(8) As RadioButton, EtykL(8) As Label, WartL(8) As TextBox, L_Podp(4) As Label,
        P_Podp(4) As Label, ObszarRysowania As Bitmap, Pisak1 As Pen, Pisak11 As Pen, Pisak2 As Pen,
        Pisak3 As Pen, Pisak4 As Pen, Pisak5 As Pen, Pisak6 As Pen, Pisak7 As Pen, objGrafika As Graphics,
        Cyfry, CyfryD As Font, Ile_l_old As Integer, pdp_l As Integer, pdp_p As Integer,
        Ile_l_stare As Integer, L_stare(18) As Integer, DWZ As Boolean, UWZ As Boolean, L1_y As Boolean,
        Zmi_L As String, Zmi_n As String, TextS1 As String, Usu_1 As String

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf B7_Geom0_Load
    End Sub

    Private Sub B7_Geom0_Load(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer, k As Integer, txt As String = "", Tab(10) As Single, PodpZap(9) As Integer, IleZap As Integer
        ' A Tryb_powrotu of 5 left by an earlier results pass would make Back close the sheet
        ' choice too.
        Tryb_powrotu = 0
        Select Case Jezyk
            Case 0
                Me.Text = "BP7 - Geometria belki"
                Label1.Text = "Liczba przęseł (prętów)"
                Label2.Text = "Rozpiętości [mm]:"
                btnZmienL.Text = "Zmień podporę lewą"
                btnZmienP.Text = "Zmień podporę prawą"
                btnDodajZ.Text = "Dodaj zakład"
                btnUsunZ.Text = "Usuń zakład"
                btnDodajWZ.Text = "Dodaj wszystkie zakłady"
                btnUsunWZ.Text = "Usuń wszystkie zakłady"
                btnWzmoP.Text = "Wzmocnienie/osłabienie przęsła"
                btnUsunWP.Text = "Usuń wzmocnienie/osłabienie"
                btnUsunWWP.Text = "Usuń wszystkie wzmocnienia"
                Zmi_n = "Nie powielać L1 na pozostałe"
                Zmi_L = "Powielać L1 na pozostałe"
                TextS1 = "Uwaga:"
                Usu_1 = "Przęsło 1 ma długość 0. Usunąć przęsło 1?"
            Case 1
                Me.Text = "BP7 - Beam geometry"
                Label1.Text = "Number of spans (members)"
                Label2.Text = "Spans [mm]:"
                btnZmienL.Text = "Change left support"
                btnZmienP.Text = "Change right support"
                btnDodajZ.Text = "Add overlap"
                btnUsunZ.Text = "Remove overlap"
                btnDodajWZ.Text = "Add all overlaps"
                btnUsunWZ.Text = "Remove all overlaps"
                btnWzmoP.Text = "Reinforce/weaken span"
                btnUsunWP.Text = "Remove reinforcement/weakening"
                btnUsunWWP.Text = "Remove all reinforcements"
                Zmi_n = "Do not copy L1 to the other spans"
                Zmi_L = "Copy L1 to the other spans"
                TextS1 = "Attention:"
                Usu_1 = "Span 1 has length 0. Delete span 1?"
            Case 2
                Me.Text = "BP7 - Геометрия балки"
                Label1.Text = "Число пролётов (стержней)"
                Label2.Text = "Пролёты [мм]:"
                btnZmienL.Text = "Изменить левую опору"
                btnZmienP.Text = "Изменить правую опору"
                btnDodajZ.Text = "Добавить нахлёстку"
                btnUsunZ.Text = "Удалить нахлёстку"
                btnDodajWZ.Text = "Добавить все нахлёстки"
                btnUsunWZ.Text = "Удалить все нахлёстки"
                btnWzmoP.Text = "Усиление/ослабление пролёта"
                btnUsunWP.Text = "Удалить усиление/ослабление"
                btnUsunWWP.Text = "Удалить все усиления"
                Zmi_n = "Не копировать L1 на остальные"
                Zmi_L = "Копировать L1 на остальные"
                TextS1 = "Внимание:"
                Usu_1 = "Пролёт 1 имеет длину 0. Удалить пролёт 1?"
            Case 3
                Me.Text = "BP7 - Tartó geometria"
                Label1.Text = "Támaszközök száma"
                Label2.Text = "Támaszközök [mm]:"
                btnZmienL.Text = "Bal alátámasztás módosítása"
                btnZmienP.Text = "Jobb alátámasztás módosítása"
                btnDodajZ.Text = "Toldás hozzáadása"
                btnUsunZ.Text = "Toldás törlése"
                btnDodajWZ.Text = "Minden toldás hozzáadása"
                btnUsunWZ.Text = "Minden toldás törlése"
                btnWzmoP.Text = "Támaszköz erősítése/gyengítése"
                btnUsunWP.Text = "Erősítés/gyengítés törlése"
                btnUsunWWP.Text = "Minden erősítés törlése"
                Zmi_n = "L1 ne másolódjon a többire"
                Zmi_L = "L1 másolása a többire"
                TextS1 = "Vigyáz:"
                Usu_1 = "Az 1. támaszköz hossza 0. Töröljem az 1. támaszközt?"
            Case 4
                Me.Text = "BP7 - Geometrie nosníku"
                Label1.Text = "Počet polí (prutů)"
                Label2.Text = "Rozpětí [mm]:"
                btnZmienL.Text = "Změnit levou podporu"
                btnZmienP.Text = "Změnit pravou podporu"
                btnDodajZ.Text = "Přidej přesah"
                btnUsunZ.Text = "Odstraň přesah"
                btnDodajWZ.Text = "Přidej všechny přesahy"
                btnUsunWZ.Text = "Odstraň všechny přesahy"
                btnWzmoP.Text = "Zesílení/zeslabení pole"
                btnUsunWP.Text = "Odstraň zesílení/zeslabení"
                btnUsunWWP.Text = "Odstraň všechna zesílení"
                Zmi_n = "Nekopírovat L1 na ostatní"
                Zmi_L = "Kopírovat L1 na ostatní"
                TextS1 = "Pozor:"
                Usu_1 = "Pole 1 má délku 0. Odstranit pole 1?"
        End Select
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        lblIdent.Text = Ident
        lblGrub.Text = "t = " & IdentGr

        IlePrzes(1) = rbL1 : IlePrzes(2) = rbL2 : IlePrzes(3) = rbL3 : IlePrzes(4) = rbL4
        IlePrzes(5) = rbL5 : IlePrzes(6) = rbL6 : IlePrzes(7) = rbL7 : IlePrzes(8) = rbL8
        EtykL(1) = lblL1 : EtykL(2) = lblL2 : EtykL(3) = lblL3 : EtykL(4) = lblL4
        EtykL(5) = lblL5 : EtykL(6) = lblL6 : EtykL(7) = lblL7 : EtykL(8) = lblL8
        WartL(1) = txbL1 : WartL(2) = txbL2 : WartL(3) = txbL3 : WartL(4) = txbL4
        WartL(5) = txbL5 : WartL(6) = txbL6 : WartL(7) = txbL7 : WartL(8) = txbL8
        L_Podp(1) = L_1 : L_Podp(2) = L_2 : L_Podp(3) = L_3 : L_Podp(4) = L_4
        P_Podp(1) = P_1 : P_Podp(2) = P_2 : P_Podp(3) = P_3 : P_Podp(4) = P_4

        ' The beam runs from x = 20 to 930 and its texts reach about y = 82.
        ObszarRysowania = New Bitmap(970, 90)
        Pisak1 = New Pen(Color.Black, 2)             ' belka
        Pisak2 = New Pen(Color.DarkMagenta, 1)       ' podpory
        Pisak3 = New Pen(Color.DarkMagenta, 3)       ' przesuw
        Pisak4 = New Pen(Color.Green, 5)             ' zakłady
        Pisak5 = New Pen(Color.Blue, 3)              ' grubsza blacha
        Pisak11 = New Pen(Color.Orange, 3)           ' cieńsza blacha
        Pisak7 = New Pen(Color.Black, 1)
        Pisak6 = New Pen(Color.Blue, 2)              ' druga warstwa
        Cyfry = New Font("Arial", 8)
        CyfryD = New Font("Arial", 8, FontStyle.Bold)
        InicjujObszar()

        ' The geometry is read from Geo.cfg once per run; afterwards the shared arrays hold it.
        If Ile_L = 0 Then
            FileOpen(1, Application.StartupPath & "\Configs\Geo.cfg", OpenMode.Input)
            Input(1, Ile_L) : Input(1, txt)
            For i = 1 To 8
                Input(1, L(i)) : Input(1, TypPrzes(i)) : Input(1, Jy(i)) : Input(1, txt)
            Next
            ' A support line holds the code and the tag, or the code, both lap lengths and the tag.
            For i = 1 To 9
                txt = LineInput(1)
                Liczby(k, txt, Tab)
                TypPodp(i) = Tab(1)
                If k = 4 Then
                    Zakl_LP(1, i) = Tab(2) : Zakl_LP(2, i) = Tab(3)
                Else
                    Zakl_LP(1, i) = 0 : Zakl_LP(2, i) = 0
                End If
            Next
            For i = 1 To 8
                Input(1, Nr_plus(i)) : Input(1, Nr_doda(i)) : Input(1, TypSzcze(i))
            Next
            FileClose(1)
        End If

        ' Every box must hold a number before a radio handler runs Pierwsza_Geo.
        For i = 1 To 8
            WartL(i).Text = Format(L(i), "")
        Next
        pdp_l = -1 : pdp_p = -1
        For i = 1 To 4
            L_Podp(i).Visible = False
            P_Podp(i).Visible = False
        Next
        ' With the references equal to the geometry, Pierwsza_Geo keeps the laps.
        Ile_l_old = Ile_L
        For i = 1 To 8
            L_old(i) = L(i)
        Next
        CheckBox1.Checked = False
        CheckBox1.Text = Zmi_n

        ' A radio left checked from an earlier visit runs its handler when it is unchecked, with
        ' Sprawdz_podp rewriting supports, so the supports and the count are put back afterwards.
        For i = 1 To 9
            PodpZap(i) = TypPodp(i)
        Next
        IleZap = Ile_L
        If IlePrzes(Ile_L).Checked Then
            Pierwsza_Geo()
        Else
            IlePrzes(Ile_L).Checked = True
        End If
        Ile_L = IleZap
        Ile_l_old = Ile_L
        For i = 1 To 9
            TypPodp(i) = PodpZap(i)
        Next

        Rysuj_belke()

        DWZ = False
        For i = 2 To Ile_L
            If TypPodp(i) = 5 Then DWZ = True
        Next
        btnUsunWZ.Visible = DWZ
        btnDodajWZ.Visible = Not DWZ And Ile_L > 1
        UWZ = False
        For i = 1 To Ile_L
            If TypPrzes(i) <> 1 Then UWZ = True
        Next
        btnUsunWP.Enabled = UWZ
        btnUsunWWP.Enabled = UWZ

        Kontynuacja = True
    End Sub

    Private Sub InicjujObszar()
        ' Gives objGrafika a fresh white surface over the whole bitmap; the Graphics object stays
        ' open until something else replaces or disposes it.
        objGrafika = Graphics.FromImage(ObszarRysowania)
        objGrafika.Clear(Color.White)

    End Sub
    ''' <summary>
    ''' Copies the span boxes into L, shows only the boxes in use, caps over-long spans, updates the
    ''' total label and clears stored lap lengths whenever the geometry has moved away from the last
    ''' reference.
    ''' </summary>
    Private Sub Pierwsza_Geo()
        Dim i As UInteger, ii As UInteger
        For i = 1 To 8
            ' All eight boxes are read, hidden ones included; CUInt throws on empty or non-numeric
            ' text, so every box must hold a whole number that is not negative.
            L(i) = CUInt(WartL(i).Text)
        Next

        ' Box and label 1 are never hidden, because even a one-span beam needs them.
        For i = 2 To 8
            If i > Ile_L Then
                If EtykL(i).Visible = True Then
                    EtykL(i).Visible = False
                    WartL(i).Visible = False
                End If
            Else
                If EtykL(i).Visible = False Then
                    EtykL(i).Visible = True
                    WartL(i).Visible = True
                End If
            End If
        Next

        ' Only the first span above 14500 is handled per call: it is clamped in L and in its box.
        ' The early exit skips the total and the lap reset, and Kontynuacja = False tells
        ' btnDalej_Click to stop before drawing.
        For i = 1 To Ile_L
            If L(i) > 14500 Then
                nrL = i
                BP71_ZaduzeL.ShowDialog()
                L(i) = 14500
                WartL(i).Text = "14500"
                Kontynuacja = False
                Exit Sub
            End If
        Next

        TotalL1 = 0

        For i = 1 To Ile_L
            TotalL1 = TotalL1 + L(i)
        Next

        ' With "### ###", a total of 10500 is shown as "Σ L = 10 500 mm".
        lblTotal.Text = "Σ L = " & Format(TotalL1, "### ###") & " mm"

        ' Lap lengths for all supports 1 to 9 are cleared when the span count differs from
        ' Ile_l_old or any used length differs from L_old, the lengths of the previous reading, so
        ' laps added after that reading survive the next one.
        If Ile_L <> Ile_l_old Then
            For i = 1 To 9
                Zakl_LP(1, i) = 0
                Zakl_LP(2, i) = 0
            Next
            Ile_l_old = Ile_L
        Else
            For i = 1 To Ile_L
                If L(i) <> L_old(i) Then
                    For ii = 1 To 9
                        Zakl_LP(1, ii) = 0
                        Zakl_LP(2, ii) = 0
                    Next
                    Exit For
                End If
            Next
        End If
        For i = 1 To 8 : L_old(i) = L(i) : Next

    End Sub  ' Pierwsza_geo
    Private Sub PodparcieT1(ByVal loka As Integer)
        Dim ii As Integer, xx1(4) As Integer, yy1(4) As Integer
        xx1(1) = loka : yy1(1) = 41
        xx1(2) = xx1(1) + 8 : yy1(2) = yy1(1) + 8
        xx1(3) = xx1(1) - 8 : yy1(3) = yy1(2)
        xx1(4) = xx1(1) : yy1(4) = yy1(1)

        For ii = 1 To 3
            objGrafika.DrawLine(Pisak2, xx1(ii), yy1(ii), xx1(ii + 1), yy1(ii + 1))
        Next
        objGrafika.DrawLine(Pisak2, xx1(3), yy1(3) + 3, xx1(2), yy1(3) + 3)

    End Sub

    ''' <summary>
    ''' dodah is passed by reference and sets how far above the beam a span's marking line is
    ''' lifted. The first span always gets 1. After a span of TypPrzes 3, an equal Nr_doda keeps the
    ''' current value and a different one swaps it between 1 and 4. Otherwise an odd span index gets
    ''' 1 and an even one leaves dodah as it was.
    ''' </summary>
    Private Sub Poloz(i, ByRef dodah)
        Dim strona As Integer
        If i = 1 Then
            dodah = 1
        Else
            If TypPrzes(i - 1) = 3 Then
                'przesuwamy zakłady o 1 i ustawiamy
                'o ile możliwe na przeciwne strony (od 3cim przęsłem - o 2 miejsca
                'bo nie ma sensu na strony dla przęsła 2. Nie umieszczamy Cięższych
                If Math.Abs(Nr_doda(i - 1) - Nr_doda(i)) < 0.01 Then
                    Exit Sub
                Else
                    If dodah = 4 Then strona = 1 Else strona = 4
                    dodah = strona
                End If
            Else
                If 2 * Int(i / 2) = i Then strona = 4 Else dodah = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Redraws the whole schematic from the shared arrays, with the beam spanning x = 20 to 930
    ''' (910 px) at y = 40. It also rewrites some support codes, recounts laps into Ile_Z and Z,
    ''' sets button states and stores the snapshot that Timer1_Tick compares against.
    ''' </summary>
    Private Sub Rysuj_belke()
        Dim i As Integer, ii As Integer, radix As Integer, radix1 As Integer, ider As Integer, dodah As Integer,
            wyniczenie As String, cos As Integer, i1 As Integer, i2 As Integer,
            wynikoord(9) As Single, x_wsp As Integer,
            xx0 As Integer, lewy1 As Integer,
            prawy1 As Integer, xx0m As Integer, wynikdoda As Integer

        objGrafika = Graphics.FromImage(ObszarRysowania)
        objGrafika.Clear(Color.White)

        objGrafika.DrawLine(Pisak1, 20, 40, 930, 40)

        ' wynikoord(i) is where span i starts, and wynikoord(Ile_L + 1) is the total length used
        ' to scale every x. For spans 4000 and 6000 the values are 0, 4000 and 10000, so support 2
        ' sits at 20 + 4000 * 910 / 10000 = 384. The scaling needs a positive total.
        wynikoord(1) = 0
        wynikoord(2) = L(1) 'Pierwsza Rozpietosc

        For i = 3 To 9
            wynikoord(i) = L(1)
            For ii = 2 To i - 1
                wynikoord(i) = wynikoord(i) + L(ii)
            Next
        Next

        Dim xx1(4) As Integer, yy1(4) As Integer

        ' A code-5 left end is written back to 1 in the shared array, so a lap can never stay at
        ' the first support.
        If TypPodp(1) = 5 Then TypPodp(1) = 1

        ' Code 1 draws a triangle, code 2 a vertical stroke and code 4 a short horizontal bar with
        ' a triangle. Code 3 draws nothing and also suppresses the support number below.
        Select Case TypPodp(1)
            Case 1 'Rysujemy równoległobok

                xx1(1) = 20 : yy1(1) = 41
                xx1(2) = xx1(1) + 8 : yy1(2) = yy1(1) + 8
                xx1(3) = xx1(1) - 8 : yy1(3) = yy1(2)
                xx1(4) = xx1(1) : yy1(4) = yy1(1)

                For ii = 1 To 3
                    objGrafika.DrawLine(Pisak2, xx1(ii), yy1(ii), xx1(ii + 1), yy1(ii + 1))
                Next

            Case 2 'Rysujemy przesuw
                objGrafika.DrawLine(Pisak3, 23, 31, 23, 51)
            Case 4
                xx1(1) = 20 : yy1(1) = 44
                objGrafika.DrawLine(Pisak1, xx1(1), yy1(1), xx1(1) + 20, yy1(1))

                xx1(2) = xx1(1) + 8 : yy1(2) = yy1(1) + 8
                xx1(3) = xx1(1) - 8 : yy1(3) = yy1(2)
                xx1(4) = xx1(1) : yy1(4) = yy1(1)

                For ii = 1 To 3

                    objGrafika.DrawLine(Pisak2, xx1(ii), yy1(ii), xx1(ii + 1), yy1(ii + 1))

                Next

        End Select

        If TypPodp(1) <> 3 Then objGrafika.DrawString("1", Cyfry, Brushes.DarkMagenta, 16, 56)

        ' Draws each inner support with its number and the red number of the span to its left at
        ' the span midpoint. When the left end is code 3 it has no number, so numbering starts one
        ' lower and the first drawn support is labelled 1.
        For i = 2 To Ile_L

            x_wsp = 20 + wynikoord(i) * 910 / wynikoord(Ile_L + 1)

            cos = 20 + 0.5 * (wynikoord(i) + wynikoord(i - 1)) * 910 / wynikoord(Ile_L + 1)

            If i < Ile_L + 1 Then PodparcieT1(x_wsp)
            If TypPodp(1) = 3 Then ider = i - 1 Else ider = i
            objGrafika.DrawString(Format(ider, ""), CyfryD, Brushes.DarkMagenta, x_wsp - 3, 56)

            objGrafika.DrawString(Format(i - 1, ""), Cyfry, Brushes.Red, cos, 69)
        Next

        ' The last span's number is drawn after the loop because the loop stops one span short. It
        ' sits 3 px higher than the others.
        cos = 20 + 0.5 * (wynikoord(Ile_L) + wynikoord(Ile_L + 1)) * 910 / wynikoord(Ile_L + 1)
        objGrafika.DrawString(Format(Ile_L, ""), Cyfry, Brushes.Red, cos, 66)

        'od przodu - Prawe podpar.
        If TypPodp(Ile_L + 1) >= 5 Then TypPodp(Ile_L + 1) = 1
        ' The right end mirrors the left end around x = 930. Code 3 again draws nothing, and the
        ' number is skipped below.
        Select Case TypPodp(Ile_L + 1)
            Case 1, Is >= 5
                'Rysujemy równoległobok Prawa podpora
                xx1(1) = 930 : yy1(1) = 41
                xx1(2) = xx1(1) + 8 : yy1(2) = yy1(1) + 8
                xx1(3) = xx1(1) - 8 : yy1(3) = yy1(2)
                xx1(4) = xx1(1) : yy1(4) = yy1(1)

                For ii = 1 To 3
                    objGrafika.DrawLine(Pisak2, xx1(ii), yy1(ii), xx1(ii + 1), yy1(ii + 1))
                Next

                objGrafika.DrawLine(Pisak2, xx1(3), yy1(3) + 3, xx1(2), yy1(3) + 3)

            Case 2 : objGrafika.DrawLine(Pisak3, 932, 31, 932, 51)

            Case 4
                xx1(1) = 930 : yy1(1) = 44
                objGrafika.DrawLine(Pisak1, xx1(1), yy1(1), xx1(1) - 20, yy1(1))
                xx1(2) = xx1(1) + 8 : yy1(2) = yy1(1) + 8
                xx1(3) = xx1(1) - 8 : yy1(3) = yy1(2)
                xx1(4) = xx1(1) : yy1(4) = yy1(1)

                For ii = 1 To 3
                    objGrafika.DrawLine(Pisak2, xx1(ii), yy1(ii), xx1(ii + 1), yy1(ii + 1))
                Next

                objGrafika.DrawLine(Pisak2, xx1(3), yy1(3) + 3, xx1(2), yy1(3) + 3)

            Case 3
        End Select

        If TypPodp(Ile_L + 1) <> 3 Then objGrafika.DrawString(Format(Ile_L + 1, ""), Cyfry, Brushes.DarkMagenta, 925, 57)

        'Czyszczenie podporami typu 3
        If TypPodp(1) = 3 And TypPodp(2) >= 5 Then
            ' A support next to a code-3 end cannot keep a lap or a higher code. It is reset to 1
            ' and its stored lap lengths are cleared, and the same is done at the right end.
            TypPodp(2) = 1
            Zakl_LP(1, 2) = 0
            Zakl_LP(2, 2) = 0

        End If

        If TypPodp(1) = 3 And TypPodp(2) >= 6 Then
            TypPodp(2) = 1
            Zakl_LP(1, 2) = 0
            Zakl_LP(2, 2) = 0

        End If

        If TypPodp(Ile_L + 1) = 3 And TypPodp(Ile_L) >= 5 Then
            TypPodp(Ile_L) = 1
            Zakl_LP(1, Ile_L) = 0
            Zakl_LP(2, Ile_L) = 0
        End If

        If TypPodp(Ile_L + 1) = 3 And TypPodp(Ile_L) >= 6 Then
            TypPodp(Ile_L) = 1
            Zakl_LP(1, Ile_L) = 0
            Zakl_LP(2, Ile_L) = 0
        End If

        'Wyznaczanie liczby zakładów
        Ile_Z = 0
        ' Laps are recounted from scratch at every inner support coded 5. From the eighth one on,
        ' the support is turned back into code 1, so at most 7 remain. The default lap Z(k) is
        ' Z_Zak times the longer of the two neighbouring spans; for spans 4000 and 6000 it is
        ' Z_Zak * 6000.
        For i = 2 To Ile_L
            If TypPodp(i) = 5 Then
                If Ile_Z < 7 Then
                    Ile_Z = Ile_Z + 1
                    Z(Ile_Z) = Z_Zak * Math.Max(L(i - 1), L(i))
                Else : TypPodp(i) = 1
                End If
            End If
        Next

        If Ile_Z > 0 Then

            ider = 0
            For i = 2 To Ile_L
                If TypPodp(i) = 5 Then
                    ider = ider + 1
                    ' Stored lap lengths are used as soon as the left part is positive, even if
                    ' the right part is 0. Otherwise the default Z is laid out symmetrically about
                    ' the support.
                    If Zakl_LP(1, i) > 0 Then
                        i1 = 20 + Int((wynikoord(i) - Zakl_LP(1, i)) * 910 / wynikoord(Ile_L + 1))
                        i2 = 20 + Int((wynikoord(i) + Zakl_LP(2, i)) * 910 / wynikoord(Ile_L + 1))
                    Else
                        i1 = 20 + Int((wynikoord(i) - Z(ider)) * 910 / wynikoord(Ile_L + 1))
                        i2 = 20 + Int((wynikoord(i) + Z(ider)) * 910 / wynikoord(Ile_L + 1))
                    End If
                    objGrafika.DrawLine(Pisak4, i1, 40, i2, 40)

                End If
            Next

        End If

        ' wynikdoda lifts the second text by 9 px when a span carries both labels (type 5), so
        ' they do not overlap.
        For i = 1 To Ile_L
            wynikdoda = 0
            If TypPrzes(i) = 2 Or TypPrzes(i) = 5 Then
                ' A label is drawn only when both Nr_plus(i) and Wybr_t_nr are within Ile_t.
                ' Otherwise Nr_plus(i) is pulled back to Ile_t, while the coloured segment below
                ' is still drawn.
                If Nr_plus(i) <= Ile_t And Wybr_t_nr <= Ile_t Then


                    ' A Nr_plus below Wybr_t_nr is labelled "t -"; equal or higher is labelled
                    ' "t+".
                    If Nr_plus(i) < Wybr_t_nr Then
                        wyniczenie = "t - = " & Format(tt(Nr_plus(i)), "0.00")
                    Else
                        wyniczenie = "t+ = " & Format(tt(Nr_plus(i)), "0.00")
                    End If

                    cos = 5 + 0.5 * (wynikoord(i) + wynikoord(i + 1)) * 910 / wynikoord(Ile_L + 1)
                    objGrafika.DrawString(wyniczenie, Cyfry, Brushes.Blue, cos, 17)
                    wynikdoda = 9
                Else
                    Nr_plus(i) = Ile_t
                End If
            End If

            If TypPrzes(i) = 3 Or TypPrzes(i) = 5 Then
                wyniczenie = "2: t = " & Format(tt(Nr_doda(i)), "0.00")
                cos = 1 + 0.5 * (wynikoord(i) + wynikoord(i + 1)) * 910 / wynikoord(Ile_L + 1)
                objGrafika.DrawString(wyniczenie, Cyfry, Brushes.Blue, cos, 15 - wynikdoda)

            End If

            If TypPrzes(i) = 2 Or TypPrzes(i) = 5 Then
                xx0 = 20 + wynikoord(i) * 910 / wynikoord(Ile_L + 1)
                xx0m = 20 + wynikoord(i + 1) * 910 / wynikoord(Ile_L + 1)
                ' The lower case is drawn as two pens over the same segment, and the other case is
                ' drawn with Pisak5 alone.
                If Nr_plus(i) < Wybr_t_nr Then
                    objGrafika.DrawLine(Pisak11, xx0, 40, xx0m, 40)
                    objGrafika.DrawLine(Pisak7, xx0, 40, xx0m, 40)
                Else
                    objGrafika.DrawLine(Pisak5, xx0, 40, xx0m, 40)
                End If
            End If

            ' Types 3 and 5 get a line above the beam. TypSzcze 10 stretches it left over the lap
            ' at support i, 20 stretches it right over the lap at support i + 1, and 30 does both.
            ' Each side uses the stored lap length, or Z_Zak times the longer neighbouring span.
            ' dodah is not reset between spans, so each call to Poloz starts from the previous
            ' span's value.
            If TypPrzes(i) = 3 Or TypPrzes(i) = 5 Then
                Poloz(i, dodah)
                lewy1 = 20 + wynikoord(i) * 910 / wynikoord(Ile_L + 1)
                prawy1 = 20 + wynikoord(i + 1) * 910 / wynikoord(Ile_L + 1)
                radix = 0
                radix1 = 0
                ider = 0
                Select Case TypSzcze(i)
                    Case 10
                        If Zakl_LP(1, i) > 0 Then
                            radix = Zakl_LP(1, i) * 910 / wynikoord(Ile_L + 1) ' Cięższy
                        Else
                            radix = Z_Zak * Math.Max(L(i - 1), L(i)) * 910 / wynikoord(Ile_L + 1)
                        End If
                        ider = 1
                    Case 20
                        If Zakl_LP(2, i + 1) > 0 Then
                            radix1 = Zakl_LP(2, i + 1) * 910 / wynikoord(Ile_L + 1)
                        Else
                            radix1 = Z_Zak * Math.Max(L(i), L(i + 1)) * 910 / wynikoord(Ile_L + 1)
                        End If
                        ider = 1
                    Case 30
                        If Zakl_LP(1, i) > 0 Then
                            radix = Zakl_LP(1, i) * 910 / wynikoord(Ile_L + 1) ' Cięższy
                        Else

                            radix = Z_Zak * Math.Max(L(i - 1), L(i)) * 910 / wynikoord(Ile_L + 1)
                        End If
                        If Zakl_LP(2, i + 1) > 0 Then
                            radix1 = Zakl_LP(2, i + 1) * 910 / wynikoord(Ile_L + 1)
                        Else
                            radix1 = Z_Zak * Math.Max(L(i), L(i + 1)) * 910 / wynikoord(Ile_L + 1)
                        End If
                        ider = 1
                End Select

                ' Type 5 moves the line one more pixel up so it clears the other marking of that
                ' span.
                If TypPrzes(i) = 5 Then ider = ider + 1
                objGrafika.DrawLine(Pisak6, lewy1 - radix, 35 - dodah - ider, prawy1 + radix1, 35 - dodah - ider)

            End If

        Next

        ' The bitmap's Graphics is disposed before Invalidate, and Paint then copies the finished
        ' bitmap onto the form.
        objGrafika.Dispose()

        Me.Invalidate()

        If Ile_Z = 0 Then
            btnUsunZ.Enabled = False
        End If

        If Ile_Z < 7 Then
            btnDodajZ.Enabled = Ile_L > 1

        Else
            btnDodajZ.Enabled = False
        End If

        ' With more than one span btnDodajZ is enabled whatever Ile_Z is; Paint re-evaluates it
        ' from Ile_Z on the next repaint. "Add all laps" is offered only while no inner support is
        ' coded 5.
        If Ile_L = 1 Then
            btnDodajWZ.Visible = False
            btnUsunZ.Enabled = False
        Else
            btnDodajZ.Enabled = True
            btnDodajWZ.Visible = True

            For i = 2 To Ile_L
                If TypPodp(i) = 5 Then
                    btnDodajWZ.Visible = False
                End If
            Next
        End If

        ' Timer1_Tick compares this snapshot with the boxes to see whether a redraw is due.
        Ile_l_stare = Ile_L
        For i = 1 To Ile_L
            L_stare(i) = L(i)
        Next

    End Sub
    ''' <summary>
    ''' CheckedChanged fires for the button being unchecked as well, and these handlers do not test
    ''' Checked, so a switch runs Pierwsza_Geo more than once.
    ''' </summary>
    Private Sub rbL1_CheckedChanged(sender As Object, e As EventArgs) Handles rbL1.CheckedChanged
        Ile_L = 1
        Pierwsza_Geo()
    End Sub

    Private Sub rbL2_CheckedChanged(sender As Object, e As EventArgs) Handles rbL2.CheckedChanged
        Sprawdz_podp(2)
        Ile_L = 2
        Pierwsza_Geo()

    End Sub

    Private Sub rbL3_CheckedChanged(sender As Object, e As EventArgs) Handles rbL3.CheckedChanged
        ' Sprawdz_podp compares the new count with the old Ile_L, so it must run before Ile_L is
        ' overwritten.
        Sprawdz_podp(3)
        Ile_L = 3
        Pierwsza_Geo()
    End Sub

    Private Sub rbL4_CheckedChanged(sender As Object, e As EventArgs) Handles rbL4.CheckedChanged
        Sprawdz_podp(4)
        Ile_L = 4
        Pierwsza_Geo()
    End Sub

    Private Sub rbL5_CheckedChanged(sender As Object, e As EventArgs) Handles rbL5.CheckedChanged
        Sprawdz_podp(5)
        Ile_L = 5
        Pierwsza_Geo()
    End Sub

    Private Sub rbL6_CheckedChanged(sender As Object, e As EventArgs) Handles rbL6.CheckedChanged
        Sprawdz_podp(6)
        Ile_L = 6
        Pierwsza_Geo()
    End Sub

    Private Sub rbL7_CheckedChanged(sender As Object, e As EventArgs) Handles rbL7.CheckedChanged
        Sprawdz_podp(7)
        Ile_L = 7
        Pierwsza_Geo()
    End Sub

    Private Sub rbL8_CheckedChanged(sender As Object, e As EventArgs) Handles rbL8.CheckedChanged
        Sprawdz_podp(8)
        Ile_L = 8
        Pierwsza_Geo()
    End Sub

    ''' <summary>
    ''' Toggles the list of left-end choices. It shows the three codes other than the current one,
    ''' stacked from Top = 176 in 23 px steps; with TypPodp(1) = 2 that gives L_1 at 176, L_3 at 199
    ''' and L_4 at 222. Any pdp_l other than -1 counts as shown.
    ''' </summary>
    Private Sub btnZmienL_Click(sender As Object, e As EventArgs) Handles btnZmienL.Click
        Dim i As Integer, Wys As Integer
        If pdp_l = -1 Then

            Wys = 176
            For i = 1 To 4
                If i <> TypPodp(1) Then
                    L_Podp(i).Visible = True
                    L_Podp(i).Top = Wys
                    Wys = Wys + 23
                Else
                    L_Podp(i).Visible = False

                End If
            Next
            pdp_l = 1
        Else
            For i = 1 To 4
                L_Podp(i).Visible = False
            Next
            pdp_l = -1
        End If
    End Sub

    ''' <summary>
    ''' Same toggle for the right end, keyed on TypPodp(Ile_L + 1) and pdp_p.
    ''' </summary>
    Private Sub btnZmienP_Click(sender As Object, e As EventArgs) Handles btnZmienP.Click
        Dim i As Integer, Wys As Integer
        'Wys Wysokość podp
        If pdp_p = -1 Then
            Wys = 176
            For i = 1 To 4
                If i <> TypPodp(Ile_L + 1) Then
                    P_Podp(i).Visible = True
                    P_Podp(i).Top = Wys
                    Wys = Wys + 23
                Else
                    P_Podp(i).Visible = False

                End If
            Next
            pdp_p = 1
        Else
            For i = 1 To 4
                P_Podp(i).Visible = False
            Next
            pdp_p = -1
        End If
    End Sub

    Private Sub btnDodajZ_Click(sender As Object, e As EventArgs) Handles btnDodajZ.Click
        ' The dialog sets Kontynuacja and Nr_podp_edy. Marking that support as code 5 is enough,
        ' because Rysuj_belke recounts Ile_Z and works out the default lap length.
        BP7_DodajZ.ShowDialog()
        If Kontynuacja Then

            TypPodp(Nr_podp_edy) = 5
            btnDodajWZ.Visible = False
            btnUsunWZ.Visible = True

            Rysuj_belke()
        End If
    End Sub

    Private Sub btnDodajWZ_Click(sender As Object, e As EventArgs) Handles btnDodajWZ.Click
        ' Adds a lap at every inner support except one next to a code-3 end and one whose
        ' neighbouring spans differ by more than a factor of 4; spans 2000 and 9000 give 4.5 and
        ' are skipped. Two zero spans give 0/0, which is not greater than 4, so that support gets
        ' a lap. The spans beside each lap are marked in TypSzcze as BP7_DodajZ marks them.
        ' Rysuj_belke then recounts Ile_Z and caps it at 7.
        For i As Integer = 2 To Ile_L
            If i = 2 And TypPodp(1) = 3 Then Continue For
            If i = Ile_L And TypPodp(Ile_L + 1) = 3 Then Continue For
            If Math.Max(L(i - 1), L(i)) / Math.Min(L(i - 1), L(i)) > 4 Then
                Continue For
            Else
                Ile_Z = Ile_Z + 1
                TypPodp(i) = 5
                If TypSzcze(i - 1) = 10 Then TypSzcze(i - 1) = 30 Else TypSzcze(i - 1) = 20
                If TypSzcze(i) = 20 Then TypSzcze(i) = 30 Else TypSzcze(i) = 10
            End If
        Next
        btnDodajWZ.Visible = False
        btnUsunWZ.Visible = True
        Rysuj_belke()
    End Sub


    Private Sub btnUsunZ_Click(sender As Object, e As EventArgs) Handles btnUsunZ.Click
        BP7_UsunZ.ShowDialog()

        ' Only the support code and the count change here; that support's stored lap lengths stay
        ' in Zakl_LP. The add-all and remove-all buttons are then shown according to whether any
        ' code-5 support remains.
        If Kontynuacja Then

            TypPodp(Nr_podp_edy) = 1
            Ile_Z = Ile_Z - 1

            DWZ = True
            UWZ = False
            For i = 2 To Ile_L
                If TypPodp(i) = 5 Then : DWZ = False : UWZ = True

                End If
            Next

            btnDodajWZ.Visible = DWZ
            btnUsunWZ.Visible = UWZ

            Rysuj_belke()
        End If
    End Sub

    ''' <summary>
    ''' Re-reads and redraws, works out Jy for each span, saves the settings, pictures and geometry,
    ''' then loops: load dialog, then analysis and results, until the user cancels, closes or goes
    ''' back for new loads.
    ''' </summary>
    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        Dim i As Integer, ip As Integer, jp As Integer, iil As Integer, KT1 As Integer, ii_f As Integer

        Timer1.Stop()
        zegare = 0
        ' If Pierwsza_Geo clamped a span, the flag is just restored and nothing else runs, so the
        ' user sees the corrected box first.
        Pierwsza_Geo()

        If Not Kontynuacja Then
            Kontynuacja = True
        Else
            Rysuj_belke()

            ' Jy per span follows TypPrzes: 1 takes Jk(Wybr_t_nr), 2 takes Jk(Nr_plus), 3 takes
            ' Jk(Nr_doda) and 5 takes the sum of both. Other codes keep their old Jy.
            For i = 1 To 8
                Select Case TypPrzes(i)
                    Case 1 : Jy(i) = Jk(Wybr_t_nr)
                    Case 2 : Jy(i) = Jk(Nr_plus(i))
                    Case 3 : Jy(i) = Jk(Nr_doda(i))
                    Case 5 : Jy(i) = Jk(Nr_plus(i)) + Jk(Nr_doda(i))
                End Select

            Next

            Zapisz_B7cfg()

            ' Saved only after Rysuj_belke, so both files show the geometry being analysed; each
            ' call overwrites Belka.bmp and Belka.png in the startup folder.
            ObszarRysowania.Save(IO.Path.Combine(Application.StartupPath, "Belka.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
            ObszarRysowania.Save(IO.Path.Combine(Application.StartupPath, "Belka.png"), System.Drawing.Imaging.ImageFormat.Png)

            Zapisz_Geo()

' The folding path jumps back here after its last fold to ask for loads again.
ZnowOby:
            Do

                Kontynuacja = True
                BP7_Obciaz.ShowDialog()

                ' Cancelling the load dialog leaves the form open and starts Timer1 with zegare =
                ' 2, so later edits to the span boxes redraw on their own.
                If Not Kontynuacja Then

                    Kontynuacja = True
                    If zegare = 0 Then

                        Timer1.Start()
                        zegare = 2

                    End If
                    Exit Do
                Else

                    ' With no load entered, a message is shown in language Jezyk 0 to 4 (other
                    ' values show nothing), the timer is stopped and the loop ends.
                    If Ile_qc = 0 Then
                        Select Case Jezyk
                            Case 0
                                MsgBox("Wprowadź obciążenie !", MsgBoxStyle.Critical)

                            Case 1
                                MsgBox("Define load !", MsgBoxStyle.Critical)

                            Case 2
                                MsgBox("Введи нагрузку !", MsgBoxStyle.Critical)

                            Case 3
                                MsgBox("Add meg a terhelést !", MsgBoxStyle.Critical)

                            Case 4
                                MsgBox("Zadej zatížení !", MsgBoxStyle.Critical)


                        End Select
                        Timer1.Stop()
                        zegare = 0

                        Exit Do


                    End If
                    Zapisz_B7cfg()
                    ' Dostat.cfg, Loads.cfg and the node arrays, for both paths below.
                    Zapisz_Stat()
                    Dim Czytr As Boolean = True
                    ' With Ile_Pc = 0 there is one run of two passes, iil 0 and 1. MG_UG rows 1 to
                    ' 50 are zeroed before the first pass, and only the second pass is written, as
                    ' W_Obl0.txt.
                    If Ile_Pc = 0 Then
                        podzia = 1 : j_nf = 1
                        Belka_Intrf_F()
                        ii_f = 0
                        For iil = 0 To 1

                            If iil = 0 Then
                                For i = 1 To 50
                                    MG_UG(i, 1) = 0
                                    MG_UG(i, 2) = 0
                                Next
                            End If

                            BelkaR_F(ii_f, iil, NP, NL, NR, MG_RR, MG_SW, MG_DS, MG_MP, MG_RE, MG_UG, MG_UGP, MG_MPP)

                            If iil = 1 Then Call Wyni_Po_druk(ii_f, druk, iil, NP, NL, NR) 'wyniki tylko dla ii=1

                        Next

                        BP7_Wykres.ShowDialog()
                        If Blacha_perfor() Then BP71_WynikiP.ShowDialog() Else BP7_Wyniki2.ShowDialog()
                        ' Tryb_powrotu 5 or a cancelled results dialog closes the form. Otherwise
                        ' CheckBox1 is cleared and the loop shows the load dialog again.
                        If Tryb_powrotu = 5 Or Not Kontynuacja Then
                            Kontynuacja = True
                            Timer1.Stop()
                            zegare = 0
                            Me.Close()
                            GoTo KoniecBelk
                        Else
                            CheckBox1.Checked = False
                            Continue Do
                        End If
                    Else
                        ' Pc_nf_0 and Pc_nf_1 keep a separate 7x10 table for each pass. Each pass
                        ' loads its table into Pc_nf before BelkaR_F and stores the result back
                        ' afterwards, so the values carry from one fold to the next. Both tables
                        ' start at zero for every analysis.
                        podzia = podzia_kop : j_nf = j_nf_kop
                        'sprawdzenie czy jest kopiowanie
                        'jezeli to kopiowanie, to MC_NF-tablica Jest pusta  (zerowana)
                        For ip = 1 To 7
                            For jp = 1 To 10

                                Pc_nf_0(ip, jp) = 0
                                Pc_nf_1(ip, jp) = 0
                            Next

                        Next

                        For ii_f = 1 To n_fald
                            jj_f = ii_f
                            For KT1 = 0 To 1
                                Select Case KT1
                                    Case 0
                                        For ip = 1 To 7
                                            For jp = 1 To 10
                                                Pc_nf(ip, jp) = Pc_nf_0(ip, jp)

                                            Next
                                        Next

                                    Case 1
                                        For ip = 1 To 7
                                            For jp = 1 To 10
                                                Pc_nf(ip, jp) = Pc_nf_1(ip, jp)

                                            Next
                                        Next

                                End Select
                                BelkaR_F(jj_f, KT1, NP, NL, NR, MG_RR, MG_SW, MG_DS, MG_MP, MG_RE, MG_UG, MG_UGP, MG_MPP)
                                ' When jj_f is 0 after BelkaR_F, the rest of this fold is skipped,
                                ' including writing results, the second pass and the dialogs.
                                If jj_f = 0 Then GoTo NastepnaFalda
                                Select Case KT1
                                    Case 0
                                        For ip = 1 To 7
                                            For jp = 1 To 10

                                                Pc_nf_0(ip, jp) = Pc_nf(ip, jp)
                                            Next
                                        Next

                                    Case 1
                                        For ip = 1 To 7
                                            For jp = 1 To 10

                                                Pc_nf_1(ip, jp) = Pc_nf(ip, jp)

                                            Next
                                        Next
                                End Select

                                ' Pass 0 writes W_Cha<fold>.txt and pass 1 writes W_Obl<fold>.txt.
                                Call Wyni_Po_druk(ii_f, druk, KT1, NP, NL, NR)

                            Next

                            If Czytr Then
                                Czytr = False
                                jj_f = -ii_f  ' ponowne Czytanie
                            End If

                            BP7_Wykres.ShowDialog()
                            If Blacha_perfor() Then BP71_WynikiP.ShowDialog() Else BP7_Wyniki2.ShowDialog()

                            ' Closing here ends the fold loop. Control then reaches KoniecBelk,
                            ' which stops the timer and leaves the Do loop.
                            If Tryb_powrotu = 5 Or Not Kontynuacja Then
                                Kontynuacja = True
                                Me.Close()

                                Exit For
                            Else
                                ' After the last fold with the form still open, the code goes back
                                ' to the load dialog.
                                If ii_f >= n_fald Then
                                    CheckBox1.Checked = False
                                    GoTo ZnowOby
                                End If
                            End If
NastepnaFalda:
                        Next
                    End If

KoniecBelk:
                    If zegare = 2 Then
                        Timer1.Stop()
                        zegare = 0
                    End If

                    Exit Do

                End If

            Loop

        End If

    End Sub

    ''' <summary>
    ''' Writes one run's results to a text file under App1, and only when druk is set. ii picks the
    ''' name: 0 gives W_Cha&lt;ii_f&gt;.txt and 1 gives W_Obl&lt;ii_f&gt;.txt. The file is opened
    ''' for Output on number 11, so an earlier file of that name is overwritten.
    ''' </summary>
    Public Sub Wyni_Po_druk(ii_f As Integer, druk As Boolean, ii As Integer, NP As Integer, NL As Integer, Nr As Integer)
        Dim plik(2) As String
        plik(0) = "\W_Cha" & CStr(ii_f) & ".txt"
        plik(1) = "\W_Obl" & CStr(ii_f) & ".txt"
        If druk Then
            FileOpen(11, App1 + plik(ii), OpenMode.Output)
            Print(11, "Przemieszczenia", vbNewLine)
            Dim i As Integer, j As Integer
            For i = 1 To NP
                Print(11, CStr(i) & "  " & CStr(MG_DS(i, 1)) & "  " & CStr(MG_DS(i, 2)) & "  " & CStr(MG_DS(i, 3)) & vbNewLine)
            Next
            Print(11, "Sily wewnetrzne", vbNewLine)
            For i = 1 To NL
                j = 1
                Print(11, "Element nr " & CStr(i) & vbNewLine)
                Print(11, "  PD_l=" & CStr(MG_SW(i, 1)) & "  PD_P=" & CStr(MG_SW(i, 2)) & "  PP_L=" & CStr(MG_SW(i, 3)) & "  PP_P=" & CStr(MG_SW(i, 4)) &
                      "  MY_L=" & CStr(MG_SW(i, 5)) & "  MY_P=" & CStr(MG_SW(i, 6)) & "  MM_M=" & CStr(MG_MP(i)) &
                      "  UG_MA=" & CStr(MG_UG(i, 1)) & "  UG_MI=" & CStr(MG_UG(i, 2)) & vbNewLine)
                Print(11, " Ugiecia" & vbNewLine)
                ' The deflection and in-span lists have no count. Each stops at the first negative
                ' x, so MG_UGP and MG_MPP must end every element's list with a negative entry.
                Do While MG_UGP(i, j, 2) >= 0
                    Print(11, "u=" & CStr(MG_UGP(i, j, 1)) & " x=" & CStr(MG_UGP(i, j, 2)) & vbNewLine)
                    j = j + 1
                Loop
                Print(11, " Sily przeslowe" & vbNewLine)
                j = 1
                Do While MG_MPP(i, j, 3) >= 0
                    Print(11, "  j=" & CStr(j) & "  PP=" & CStr(MG_MPP(i, j, 1)) & "  MP=" & CStr(MG_MPP(i, j, 2)) & "  x=" & CStr(MG_MPP(i, j, 3)) & vbNewLine)
                    j = j + 1
                Loop
            Next
            Print(11, "reakcje", vbNewLine)
            For i = 1 To Nr
                Print(11, CStr(i) & "  " & CStr(MG_RR(i)) & "  " & CStr(MG_RE(i, 1)) & "  " & CStr(MG_RE(i, 2)) & "  " & CStr(MG_RE(i, 3)) & vbNewLine)
            Next
            FileClose(11)
        End If
        If druk And ii > 0 Then druk = False
    End Sub

    ''' <summary>
    ''' Resets to one span of type 1 with every support coded 1 and no laps. Setting rbL1 can
    ''' already run Pierwsza_Geo through its handler before the explicit calls.
    ''' </summary>
    Private Sub btnNewGeo_Click(sender As Object, e As EventArgs) Handles btnNewGeo.Click
        Ile_L = 1
        TypDodaW(1) = 0
        Ile_Z = 0
        rbL1.Checked = True
        For i = 1 To 9
            TypPrzes(i) = 1
            TypPodp(i) = 1
        Next

        For i = 1 To 8
            TypSzcze(i) = 0
        Next

        Pierwsza_Geo()
        Rysuj_belke()
    End Sub

    ''' <summary>
    ''' Runs every 4000 ms but acts only while zegare = 2, which is set after the load dialog is
    ''' cancelled. It redraws when the span count changed since the last drawing or a box no longer
    ''' matches L_stare, for example L_stare(2) = 6000 with the box now showing 6500.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If zegare <> 2 Then Exit Sub
        If Ile_l_stare = Ile_L Then
            For i = 1 To Ile_L
                If L_stare(i) <> CzytajSng(WartL(i).Text) Then GoTo Oby
            Next
            Exit Sub
        End If
Oby:
        ' L still holds the previous reading, so copying it into L_old makes Pierwsza_Geo clear
        ' laps only because the boxes changed. Setting Ile_l_old first stops the count-change
        ' branch from firing.
        Ile_l_old = Ile_L
        For i = 1 To 8
            L_old(i) = L(i)
        Next
        Pierwsza_Geo()
        Rysuj_belke()
    End Sub

    Private Sub btnOdswiez_Click(sender As Object, e As EventArgs) Handles btnOdswiez.Click

        Dim i As Integer
        ' Same reference update as the timer, so a refresh clears laps only when a box differs
        ' from the last value read.
        Ile_l_old = Ile_L
        For i = 1 To 8
            L_old(i) = L(i)
        Next
        Pierwsza_Geo()
        Rysuj_belke()
    End Sub

    Private Sub btnWzmoP_Click(sender As Object, e As EventArgs) Handles btnWzmoP.Click
        Dim czybez1 As Boolean = False
        ' Ister = 1 is set for BP7_Pytanie2; Ister = 2 is used by the removal button.
        Kontynuacja = True : Ister = 1
        BP7_Pytanie2.ShowDialog()
        If Tryb_powrotu = 2 Then

            Tryb_powrotu = 0       '"Zmiana wymiarów - wszystko wymazane"

        ElseIf Tryb_powrotu = 3 Then
            Tryb_powrotu = 0
            ' "Zmiana wymiarów - zakłady i wzmocnienia skasowane"
            Rysuj_belke()

            btnUsunWP.Enabled = True

            btnUsunWWP.Enabled = True

        Else
            If Not Kontynuacja Then

            Else

                ' After the strengthening dialog, the remove buttons are enabled only if some used
                ' span is no longer TypPrzes 1.
                BP7_WzmocPr.ShowDialog()

                Rysuj_belke()

                For i = 1 To Ile_L

                    If TypPrzes(i) <> 1 Then czybez1 = True : Exit For
                Next

                If czybez1 Then
                    btnUsunWP.Enabled = True

                    btnUsunWWP.Enabled = True
                Else
                    btnUsunWP.Enabled = False

                    btnUsunWWP.Enabled = False
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' When the span count grows from the old Ile_L to n, supports Ile_L + 1 to n + 1 are set to 1.
    ''' The old right-end code therefore does not remain as an inner support; for 2 to 4 spans,
    ''' TypPodp(3), TypPodp(4) and TypPodp(5) become 1. Shrinking changes nothing here.
    ''' </summary>
    Private Sub Sprawdz_podp(n As Integer)
        ' Ile_l - stara, n - nowa liczba przesel
        If n > Ile_L Then
            TypPodp(n + 1) = 1
            For i = Ile_L + 1 To n
                TypPodp(i) = 1
            Next
        End If
    End Sub

    Private Sub B7_Geom0_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        ' objGrafika is only borrowed here; Rysuj_belke always takes a new Graphics from the
        ' bitmap before drawing. The bitmap goes at (10, 265) at its own size.
        objGrafika = e.Graphics
        objGrafika.DrawImage(ObszarRysowania, 10, 265, ObszarRysowania.Width, ObszarRysowania.Height)


        ' These button states are recomputed from Ile_Z on every repaint and override what
        ' Rysuj_belke set for btnDodajZ.
        If Ile_Z < 7 Then
            btnDodajZ.Enabled = True

        Else
            btnDodajZ.Enabled = False
        End If

        If Ile_Z = 0 Then
            btnUsunZ.Enabled = False
        Else : btnUsunZ.Enabled = True

        End If

        If Ile_Z = 0 Then
            btnUsunWZ.Enabled = False
        Else : btnUsunWZ.Enabled = True

        End If
    End Sub



    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Checked sets L1_y, and then leaving the first box copies L1 into every span. The caption
        ' switches between Zmi_L and Zmi_n.
        If CheckBox1.Checked Then
            CheckBox1.Text = Zmi_L

            L1_y = True
        Else
            CheckBox1.Text = Zmi_n
            L1_y = False
        End If

    End Sub

    ''' <summary>
    ''' Runs when the first span box loses focus.
    ''' </summary>
    Private Sub txbL1_TextChanged(sender As Object, e As EventArgs) _
          Handles txbL1.LostFocus

        Dim i As Integer
        ' A first span reading 0 with more spans present offers to delete span 1. On Yes, every
        ' per-span and per-support value moves one place left, the right end included, support 1
        ' becomes code 1 with no lap, and the span count drops by one through its radio button
        ' (checked while Ile_L is still the old count, so Sprawdz_podp leaves the supports alone);
        ' for example 0, 5000, 6000 become 5000, 6000.
        If Ile_L > 1 And CzytajSng(WartL(1).Text) = 0 Then
            Dim ix1 As Integer
            ix1 = MsgBox(Usu_1, MsgBoxStyle.YesNo + MsgBoxStyle.Information, TextS1)
            If ix1 = vbYes Then
                For i = 2 To Ile_L
                    WartL(i - 1).Text = WartL(i).Text
                    L(i - 1) = CzytajSng(WartL(i).Text)
                    Zakl_LP(1, i - 1) = Zakl_LP(1, i)
                    Zakl_LP(2, i - 1) = Zakl_LP(2, i)
                    TypPrzes(i - 1) = TypPrzes(i)
                    TypPodp(i - 1) = TypPodp(i)
                    Jy(i - 1) = Jy(i)
                    Nr_plus(i - 1) = Nr_plus(i)
                    Nr_doda(i - 1) = Nr_doda(i)
                    TypSzcze(i - 1) = TypSzcze(i)
                Next
                Zakl_LP(1, 1) = 0
                Zakl_LP(2, 1) = 0
                TypPodp(1) = 1
                TypPodp(Ile_L) = TypPodp(Ile_L + 1)
                IlePrzes(Ile_L - 1).Checked = True
                Rysuj_belke()
            End If
        Else
            ' A changed L1 is copied to every used span when L1_y is set, and the stored lengths
            ' of all code-5 supports are cleared. Otherwise only support 2's lap lengths are
            ' cleared, since only that lap touches span 1.
            If Ile_L > 1 And L(1) <> CzytajSng(WartL(1).Text) Then
                If L1_y Then
                    L(1) = CzytajSng(WartL(1).Text)
                    For i = 2 To Ile_L
                        WartL(i).Text = WartL(1).Text
                        L(i) = CzytajSng(WartL(i).Text)

                    Next

                    For i = 2 To 8
                        If TypPodp(i) = 5 Then
                            Zakl_LP(1, i) = 0
                            Zakl_LP(2, i) = 0
                        End If
                    Next
                Else
                    If L(1) <> CzytajSng(WartL(1).Text) Then
                        Zakl_LP(1, 2) = 0
                        Zakl_LP(2, 2) = 0
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all four left-end labels. The label's TabIndex, 1 to 4, is the support
    ''' code chosen.
    ''' </summary>
    Private Sub L_1_Click(sender As Object, e As EventArgs) Handles L_1.Click, L_2.Click, L_3.Click, L_4.Click
        Dim eter As Control = sender
        Dim nr As Integer = eter.TabIndex
        Dim i As Integer

        TypPodp(1) = nr

        ' For code 3 the first span is brought into line with span 2. When the types are equal,
        ' Nr_plus and Nr_doda are copied; otherwise the type is adapted, so TypPrzes(1) = 1 with
        ' TypPrzes(2) = 5 becomes type 2 with span 2's Nr_plus. With one span the handler returns
        ' before hiding the list and redrawing.
        If nr = 3 Then
            If Ile_L = 1 Then Exit Sub
            If TypPrzes(1) = TypPrzes(2) Then

                Select Case TypPrzes(1)

                    Case 1
                    Case 2
                        If Nr_plus(1) <> Nr_plus(2) Then Nr_plus(1) = Nr_plus(2)

                    Case 3
                        If Nr_doda(1) <> Nr_doda(2) Then Nr_doda(1) = Nr_doda(2)

                    Case 5
                        If Nr_plus(1) <> Nr_plus(2) Then Nr_plus(1) = Nr_plus(2)
                        If Nr_doda(1) <> Nr_doda(2) Then Nr_doda(1) = Nr_doda(2)
                End Select
            Else

                Select Case TypPrzes(1)

                    Case 1

                        If TypPrzes(2) = 2 Or TypPrzes(2) = 5 Then
                            TypPrzes(1) = 2
                            Nr_plus(1) = Nr_plus(2)
                            Nr_doda(1) = 0

                        End If

                    Case 2
                        If TypPrzes(2) = 2 Or TypPrzes(2) = 5 Then
                            Nr_plus(1) = Nr_plus(2)
                        Else
                            TypPrzes(1) = 1
                            Nr_plus(1) = 0
                        End If

                    Case 3
                        If TypPrzes(2) = 5 Then : Nr_doda(1) = Nr_doda(2)
                        Else
                            TypPrzes(1) = 1 : Nr_doda(1) = 0
                        End If

                    Case 5

                        If TypPrzes(2) = 2 Then
                            TypPrzes(1) = 2 : Nr_plus(1) = Nr_plus(2)
                            Nr_doda(1) = 0
                        End If

                        If TypPrzes(2) = 3 Then
                            TypPrzes(1) = 3 : Nr_doda(1) = Nr_doda(2)
                            Nr_plus(1) = 0
                        End If

                        If TypPrzes(2) = 1 Then
                            TypPrzes(1) = 1 : Nr_plus(1) = 0
                            Nr_doda(1) = 0
                        End If
                End Select
            End If
        End If

        ' Hides the choice list and marks it hidden, so the next btnZmienL click opens it again.
        For i = 1 To 4
            L_Podp(i).Visible = False
        Next
        pdp_l = -1

        Rysuj_belke()


    End Sub

    ''' <summary>
    ''' Mirror of the left-end handler for support Ile_L + 1. Code 3 brings the last span into line
    ''' with the one before it.
    ''' </summary>
    Private Sub P_1_Click(sender As Object, e As EventArgs) Handles P_1.Click, P_2.Click, P_3.Click, P_4.Click
        Dim eter As Control = sender
        Dim nr As Integer = eter.TabIndex
        Dim i As Integer
        TypPodp(Ile_L + 1) = nr

        If nr = 3 Then
            If Ile_L = 1 Then Exit Sub
            Dim nrLpr As Integer
            Dim nrLpr2 As Integer
            nrLpr2 = Ile_L - 1
            nrLpr = Ile_L
            If TypPrzes(nrLpr) = TypPrzes(nrLpr2) Then
                Select Case TypPrzes(nrLpr)

                    Case 1
                    Case 2 : If Nr_plus(nrLpr) <> Nr_plus(nrLpr2) Then Nr_plus(nrLpr) = Nr_plus(nrLpr2)

                    Case 3
                        If Nr_doda(nrLpr) <> Nr_doda(nrLpr2) Then Nr_doda(nrLpr) = Nr_doda(nrLpr2)

                    Case 5
                        If Nr_plus(nrLpr) <> Nr_plus(nrLpr2) Then Nr_plus(nrLpr) = Nr_plus(nrLpr2)
                        If Nr_doda(nrLpr) <> Nr_doda(nrLpr2) Then Nr_doda(nrLpr) = Nr_doda(nrLpr2)
                End Select

            Else
                Select Case TypPrzes(nrLpr)
                    Case 1 : If TypPrzes(nrLpr2) = 2 Or TypPrzes(nrLpr2) = 5 Then
                            TypPrzes(nrLpr) = 2
                            Nr_plus(nrLpr) = Nr_plus(nrLpr2)
                            Nr_doda(nrLpr) = 0
                        End If

                    Case 2
                        If TypPrzes(nrLpr2) = 5 Or TypPrzes(nrLpr2) = 2 Then
                            Nr_plus(nrLpr) = Nr_plus(nrLpr2)
                        Else
                            TypPrzes(nrLpr) = 1
                            Nr_plus(nrLpr) = 0

                        End If

                    Case 3
                        If TypPrzes(nrLpr2) = 5 Then : Nr_doda(nrLpr) = Nr_doda(nrLpr2)
                        Else
                            TypPrzes(nrLpr) = 1 : Nr_doda(nrLpr) = 0
                        End If

                    Case 5
                        If TypPrzes(nrLpr2) = 2 Then
                            TypPrzes(nrLpr) = 2 : Nr_plus(nrLpr) = Nr_plus(nrLpr2)
                            Nr_doda(nrLpr) = 0
                        End If

                        If TypPrzes(nrLpr2) = 3 Then
                            TypPrzes(nrLpr) = 3 : Nr_doda(nrLpr) = Nr_doda(nrLpr2)
                            Nr_plus(nrLpr) = 0
                        End If

                        If TypPrzes(nrLpr2) = 1 Then
                            TypPrzes(nrLpr) = 1 : Nr_plus(nrLpr) = 0
                            Nr_doda(nrLpr) = 0
                        End If

                End Select
            End If
        End If

        For i = 1 To 4
            P_Podp(i).Visible = False
        Next

        pdp_p = -1
        Rysuj_belke()
    End Sub

    Private Sub btnUsunWZ_Click(sender As Object, e As EventArgs) Handles btnUsunWZ.Click
        ' Turns every code-5 support from 2 to 8 back into code 1, clears their stored lap lengths
        ' and, as BP7_UsunZ does, the TypSzcze marks beside them, and resets the count before
        ' redrawing.
        Ile_Z = 0
        For i = 2 To 8
            If TypPodp(i) = 5 Then
                TypPodp(i) = 1
                Zakl_LP(1, i) = 0
                Zakl_LP(2, i) = 0
                If TypSzcze(i - 1) = 30 Then TypSzcze(i - 1) = 10 Else TypSzcze(i - 1) = 0
                If TypSzcze(i) = 30 Then TypSzcze(i) = 20 Else TypSzcze(i) = 0
            End If
        Next

        btnUsunWZ.Visible = False
        btnDodajWZ.Visible = True
        Rysuj_belke()
    End Sub

    ''' <summary>
    ''' Uses the same dialog as btnWzmoP with Ister = 2. Whichever way the dialog returns, except
    ''' cancel, the remove buttons stay enabled only while some used span is not TypPrzes 1.
    ''' </summary>
    Private Sub btnUsunWP_Click(sender As Object, e As EventArgs) Handles btnUsunWP.Click
        Dim czybez1 As Boolean = False
        Kontynuacja = True : Ister = 2
        BP7_Pytanie2.ShowDialog()
        If Tryb_powrotu = 2 Then

            Tryb_powrotu = 0                    '"Zmiana wymiarów - wszystko wymazane"
        ElseIf Tryb_powrotu = 3 Then
            Tryb_powrotu = 0
            ' "Zmiana wymiarów - zakłady i wzmocnienia skasowane"

            Rysuj_belke()

        Else
            If Not Kontynuacja Then
                Exit Sub
            Else

                Rysuj_belke()

            End If
        End If

        czybez1 = False
        For i = 1 To Ile_L
            If TypPrzes(i) <> 1 Then czybez1 = True : Exit For
        Next
        btnUsunWWP.Enabled = czybez1
        btnUsunWP.Enabled = czybez1
    End Sub

    Private Sub btnUsunWWP_Click(sender As Object, e As EventArgs) Handles btnUsunWWP.Click
        ' Every span goes back to TypPrzes 1, and for types 3 and 5 TypSzcze is cleared too. Any
        ' code-6 support on either side of a span becomes code 1, which covers supports 1 to 9.
        ' The new geometry is written to Geo.cfg at once.
        For i = 1 To 8
            If TypPrzes(i) <> 1 Then
                Select Case TypPrzes(i)
                    Case 2
                    Case 3, 5
                        TypSzcze(i) = 0 'część przęsła, na której jest zakład - uwzględniać tylko rozpiętość
                    Case Else
                End Select
            End If
            TypPrzes(i) = 1
            Tryb_powrotu = 3 ' "Zmiana wymiarów - zakłady i wzmocnienia skasowane"

            If TypPodp(i) = 6 Then TypPodp(i) = 1
            If TypPodp(i + 1) = 6 Then TypPodp(i + 1) = 1

        Next
        Rysuj_belke()
        btnUsunWP.Enabled = False
        btnUsunWWP.Enabled = False
        Zapisz_Geo()
    End Sub

    ''' <summary>
    ''' Overwrites Configs\Geo.cfg with 26 lines in a fixed order: the span count; eight lines of
    ''' length, type and Jy; nine support lines; and eight lines of Nr_plus, Nr_doda and TypSzcze.
    ''' Any reader of the file depends on this order.
    ''' </summary>
    Private Sub Zapisz_Geo()

        FileOpen(1, Application.StartupPath + "\Configs\Geo.cfg", OpenMode.Output)
        Print(1, Format(Ile_L, ""), "Liczba_pretow" & vbNewLine)

        For i = 1 To 8
            Print(1, Format(L(i), ""), Format(TypPrzes(i), ""), Format((Jy(i)), "####0.00"), "L" & Format(i, "") & vbNewLine)

        Next

        For i = 1 To 9
            ' A support with stored lap lengths is written as one string with explicit spaces; for
            ' support 3 coded 5 with 600 and 600 the line is "5   600    600    P3". Others get
            ' the code and tag as separate Print items.
            If Zakl_LP(1, i) > 0 Then

                Print(1, (Format(TypPodp(i), "") & "   " & Format(Zakl_LP(1, i), "0") & "    " & Format(Zakl_LP(2, i), "0") & "    " & "P" & Format(i, "") & vbNewLine))
            Else
                Print(1, Format(TypPodp(i), ""), "P" & Format(i, "") & vbNewLine)
            End If
        Next

        For i = 1 To 8
            Print(1, Format(Nr_plus(i), ""), Format(Nr_doda(i), ""), Format(TypSzcze(i), "") & vbNewLine)

        Next

        FileClose(1)

    End Sub


    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        ' Leaves Kontynuacja False as the form closes.
        Kontynuacja = False
        Me.Close()
    End Sub
End Class
