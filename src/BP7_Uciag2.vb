Imports System.Drawing.Drawing2D
''' <summary>
''' Lets the user pick an intermediate support for a continuity joint. It works out from the section
''' types on both sides which sheets overlap and how thick they are, draws that joint, lists the
''' catalogue connectors that fit and turns the chosen connector's capacity into a required screw
''' count. Zmiana_podpU is the hub: it runs from Load and whenever TextBox1 holds a number,
''' validates the support, fills the labels, sets the joint code robS and the case number
''' PrzypadUci2, calls Rysowanko and reloads cmbLaczniki from Laczni1.txt. Rysowanko paints into the
''' off-screen bitmap through sorts, wym and wym_t, and the Paint handler copies that bitmap to
''' PictureBox1. btnDalej stays disabled until btnAkcept is pressed; btnDalej then reads
''' per-thickness capacities from Laczni2.txt, combines them according to PrzypadUci2 and computes
''' Ile_wkr.
''' </summary>
Public Class BP7_Uciag2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' robS holds the joint code (u1 to u9) that Zmiana_podpU hands to Rysowanko, but
    ''' btnDalej_Click reuses it for message text and as the target of the reads that skip fields of
    ''' Laczni2.txt. robSU is the label of the last combo entry, the user connector. TextS and
    ''' TextS1 are the invalid-support message and its caption.
    ''' </summary>
    Private robS, robSU, TextS, TextS1 As String
    ''' <summary>
    ''' Support number being worked on, converted implicitly from TextBox1.Text wherever it is
    ''' refreshed.
    ''' </summary>
    Private AktPU As Integer
    ''' <summary>
    ''' Grouping of the joint by extra sheets, rebuilt on every Zmiana_podpU call: 0 none, 1 or 2
    ''' from section types 3 and 5 on either side, 3 for left type 2 with right type 3, and 4 for
    ''' left type 3 with right type 2.
    ''' </summary>
    Dim GrupU As Integer = 0
    ''' <summary>
    ''' File number from FreeFile, used only while Laczni1.txt is read.
    ''' </summary>
    Private NrPl As Integer
    Dim fs As System.IO.FileStream
    ''' <summary>
    ''' Wybr_lacz is the 1-based position of the combo choice. Licznik_wczyt counts the catalogue
    ''' records accepted into the parallel arrays below, so it is also the index of the user entry
    ''' in cmbLaczniki.
    ''' </summary>
    Dim Wybr_lacz, Licznik_wczyt, Nr_rob As Integer
    ''' <summary>
    ''' po, fi and hbl are passed to Wyroznik before use. fi is in degrees, as its conversion in
    ''' btnDalej_Click shows, and sinfi holds its sine.
    ''' </summary>
    Dim po, fi, hbl, sinfi As Single

    ''' <summary>
    ''' Parallel 1-based arrays with one slot per accepted catalogue connector, in combo order:
    ''' catalogue number, minimum and maximum thickness, number of thickness steps and display name.
    ''' Index 0 is never filled, and at most 110 entries fit.
    ''' </summary>
    Dim Numer_zaakcept(110) As Integer, t1(110) As Single, t2(110) As Single, Ile_t_laczz(110) As Single
    Dim Nazwaz(110) As String
    ''' <summary>
    ''' Off-screen bitmap, recreated by every Rysowanko call and copied to PictureBox1 in
    ''' Picture1_Paint. objGrafika draws into it and is disposed at the end of Rysowanko, so wym and
    ''' wym_t only work while Rysowanko is running.
    ''' </summary>
    Dim m_objObszarRysowania As System.Drawing.Bitmap
    Dim objGrafika As System.Drawing.Graphics
    Dim rectGranice As System.Drawing.Rectangle
    ''' <summary>
    ''' PC1 draws the outline, axis and dimension lines, with its width reset at several points in
    ''' Rysowanko; PC11 draws the leader lines and the tick squares.
    ''' </summary>
    Dim PC1 As New System.Drawing.Pen(System.Drawing.Color.Black)
    Dim PC11 As New System.Drawing.Pen(System.Drawing.Color.Black)
    ''' <summary>
    ''' PC21 to PC24 draw the sheets labelled 1 to 4. sorts sets their widths from the thickness
    ''' ranking, and the two-sheet cases set PC21 and PC22 directly.
    ''' </summary>
    Dim PC2 As New System.Drawing.Pen(System.Drawing.Color.Brown)
    Dim PC21 As New System.Drawing.Pen(System.Drawing.Color.Brown)
    Dim PC22 As New System.Drawing.Pen(System.Drawing.Color.Brown)
    Dim PC23 As New System.Drawing.Pen(System.Drawing.Color.Brown)
    Dim PC24 As New System.Drawing.Pen(System.Drawing.Color.Brown)

    ''' <summary>
    ''' objCzcionka is used for main letters and objCzcionkam for the smaller subscripts; both are
    ''' recreated on every Rysowanko call.
    ''' </summary>
    Dim objCzcionka As System.Drawing.Font
    Dim objCzcionkam As System.Drawing.Font
    Dim drawBrush1 As New System.Drawing.SolidBrush(System.Drawing.Color.DodgerBlue)
    Dim drawBrush2 As New System.Drawing.SolidBrush(System.Drawing.Color.LightGray)
    Dim rectProstokat As New Rectangle
    ''' <summary>
    ''' Stays True until the first drawing is finished, so Picture1_Paint never reads
    ''' m_objObszarRysowania before it exists.
    ''' </summary>
    Dim no As Boolean = True
    ''' <summary>
    ''' Vertical spacing in drawing units for sheets 1 to 4. sorts writes them from wyso, and
    ''' Rysowanko subtracts them from r to stack each following sheet line higher.
    ''' </summary>
    Dim o1, o2, o3, o4 As Single
    ''' <summary>
    ''' Np_l and Np_p are the span numbers left and right of the support (AktPU-1 and AktPU).
    ''' AktPU_old keeps the last support that passed validation, so invalid input can be rolled back
    ''' to it.
    ''' </summary>
    Dim Np_l, Np_p, AktPU_old As Integer
    Dim Ile_prop_lacz As Integer
    ''' <summary>
    ''' Fields of the current Laczni1.txt record, overwritten on each pass. i is the class-level
    ''' counter of that loop.
    ''' </summary>
    Dim Ile_t_lacz, fybmin, fyb, i, Numer As Integer
    ''' <summary>
    ''' Thickness range of the current record, compared with t_do_lacz.
    ''' </summary>
    Dim tmin, tmax As Single
    Dim Nazlacz, Producent, Robident As String
    ''' <summary>
    ''' Set True at the start of each record and cleared by any failed check.
    ''' </summary>
    Dim AkceptL As Boolean
    ''' <summary>
    ''' Sets the texts for language Jezyk, picks fyb from StalWyb, puts the first entry of ListaPSt
    ''' into TextBox1 and builds the first drawing and connector list through Zmiana_podpU. Setting
    ''' TextBox1.Text raises TextChanged, so TextBox1_TextChanged also runs Zmiana_podpU during
    ''' Load, and the initial support is processed twice.
    ''' </summary>
    Private Sub BP7_Uciag2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Jezyk is used directly as the index into the image list to choose the button image.
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        Label1.Text = Msgtxt(31)
        Label2.Text = Ident & "   t = " & IdentGr & " mm"

        ' Jezyk 0 to 4 selects the caption, the user-connector label, the invalid-support message
        ' and the button texts. Any other value leaves the designer texts and empty strings.
        Select Case Jezyk
            Case 0
                Me.Text = "Połączenie uciąglające II"
                robSU = "Łącznik użytkownika"
                TextS = "Nieprawidłowy numer podpory!"
                TextS1 = "Uwaga:"
                btnAkcept.Text = "Potwierdź"
                btnZ.Text = "Zmień Z"
            Case 1
                Me.Text = "Doubly overlapping joint II"
                robSU = "User's connector"
                TextS = "Incorrect support number!"
                TextS1 = "Attention:"
                btnAkcept.Text = "Accept"
                btnZ.Text = "Change Z"
            Case 2
                Me.Text = "Жесткое сопряжение  II"
                robSU = "Другой сoeдинитель"
                TextS = "Неправильный номер опоры!"
                TextS1 = "Внимание:"
                btnAkcept.Text = "Подтверди"
                btnZ.Text = "Измени Z"
            Case 3
                Me.Text = "Folyamatos csatlakozás II"
                robSU = "felhasználó kötőeleme"
                TextS = "Rossz a támaszték száma!"
                TextS1 = "Vigyáz:"
                btnAkcept.Text = "jóváhagyás"
                btnZ.Text = "változtásd Z-t"
            Case 4
                Me.Text = "Pevné spojení II"
                robSU = "Uživatelský konektor"
                TextS = "Neplatné číslo podpory!"
                TextS1 = "Pozor:"
                btnAkcept.Text = "Potvrď"
                btnZ.Text = "Změň Z"
        End Select

        'Maksymalny naprężenie w łączniku
        Select Case StalWyb
            ' fyb is compared with each catalogue record's fybmin. For example, StalWyb 3 gives
            ' fyb 320, which admits a connector with fybmin 320 but rejects one with 350.
            Case 1
                fyb = 250
            Case 2
                fyb = 280
            Case 3
                fyb = 320
            Case 4
                fyb = 350
        End Select


        ' AktPU_old must hold a value before Zmiana_podpU runs, because an invalid support is
        ' rolled back to it.
        AktPU_old = ListaPSt(1)
        AktPU = AktPU_old

        'Zmian z podporą U
        TextBox1.Text = Format(ListaPSt(1), "#0")
        ' This converted text value is what Zmiana_podpU validates.
        AktPU = TextBox1.Text

        Zmiana_podpU()

        'Zmiana_podpU robi rysunek, dla otwarcia form wyswietla wartość EL o jeden nr od
        'podpory i dlatego przywracamy aktualną wartość po Zmiana_podpU:

        lblb.Text = Format(b, "###0") & " mm"
        ' The connector list stays locked until btnAkcept_Click enables it.
        cmbLaczniki.Enabled = False
    End Sub

    ''' <summary>
    ''' Validates AktPU. If it is an intermediate support of the right type, it refreshes the spans,
    ''' Z, the thickness labels, the joint code robS and the case PrzypadUci2, then redraws the
    ''' joint and rebuilds the connector list. On failure it shows TextS, clears Kontynuacja and
    ''' rolls TextBox1 back to AktPU_old; that raises TextChanged and re-runs this method for the
    ''' old support. td collects the thicknesses in drawing order, slots 1 to 4, for Rysowanko, and
    ''' unused slots stay 0.
    ''' </summary>
    Private Sub Zmiana_podpU()
        Dim td(4) As Single

        ' Support 1 has no span to its left, and numbers above Ile_L have no span to their right,
        ' so both are rejected.
        If AktPU = 1 Or AktPU > Ile_L Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            TextBox1.Text = Format(AktPU_old, "0")
            Kontynuacja = False

        Else
            ' Only supports whose TypPodp is 1 go on; any other value gets the same message and
            ' rollback.
            If TypPodp(AktPU) <> 1 Then
                MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
                TextBox1.Text = Format(AktPU_old, "0")
                Kontynuacja = False

            Else
                ' The support has now passed both checks, so it becomes the new rollback value.
                AktPU_old = AktPU
                'Aktualizacja wielkości EL, Zlok dla nowegej podpory
                lblL1.Text = Format(L(AktPU - 1), "#####0") & " mm"
                lblL2.Text = Format(L(AktPU), "#####0") & " mm"
                Np_l = AktPU - 1
                Np_p = AktPU
                lblIndex1.Text = Format(Np_l, "0")
                lblIndex2.Text = Format(Np_p, "0")

                Wyroznik(Ident, po, fi, hbl)
                ' po is forced to 1 when podzia is below 0.999, whatever value it held before.
                If podzia < 0.999 Then
                    po = 1
                End If

                ' Every support change recomputes Zlok from hbl and both spans, so an earlier
                ' change made through btnZ is discarded. Zopt keeps the computed value, while Zlok
                ' may later be changed through btnZ.
                Zlok = Opty_Z(hbl, L(AktPU - 1), L(AktPU))
                Zopt = Zlok
                lblZ.Text = Format(Zopt, "###0") & " mm"
                'Definicja grubości  łączonych elementów, t1A, t2B, t3P, t3L:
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

                ' Cleared because section types 1 and 2 never assign t3L or t3P. Without this,
                ' values from the previous support would trigger the extra-sheet branches below.
                t3P = 0
                t3L = 0

                ' Both start empty so the GrupU branches can tell whether any case has already set
                ' a code.
                robS = ""
                GrupU = 0
                ' Left side of the support: types 1 and 3 take the thickness at Wybr_t_nr, while
                ' types 2 and 5 use Nr_plus. Types 3 and 5 also bring an extra sheet t3L through
                ' Nr_doda and set GrupU to 1 or 2.
                Select Case TypPrzes(AktPU - 1)

                    Case 1
                        'Nr elementu liczony jako nummer węzła podporowego jest taki sam
                        'jak Nr przedziału  łącznika typu 1. Dla pozostałych  łączników
                        'mamy [Nr] = Nrw + 1, [  ] = oznacza że wartość podana w nawiasie
                        'jest kodem do funkcji Funkc_Nr(kod) z dodatkowym parametrem
                        'Wybr_t_nr dla czytania z plików .txt
                        't1A = t[33]
                        t1A = tt(Wybr_t_nr)
                    Case 2
                        't1A = t[19]
                        t1A = tt(Nr_plus(AktPU - 1))
                    Case 3
                        't1A = t[33]
                        't3L = t[22]
                        t1A = tt(Wybr_t_nr)
                        t3L = tt(Nr_doda(AktPU - 1))
                        GrupU = 1
                    Case 4
                    Case 5
                        't1A = t[19]
                        't3L = t[22]
                        t1A = tt(Nr_plus(AktPU - 1))
                        t3L = tt(Nr_doda(AktPU - 1))
                        GrupU = 2
                End Select

                ' Right side, mirrored into t2B and t3P. It runs after the left Select, so its
                ' GrupU value replaces the left one whenever both set it.
                Select Case TypPrzes(AktPU)

                    Case 1
                        't2B = t[35]
                        t2B = tt(Wybr_t_nr)
                    Case 2
                        't2B = t[21]
                        t2B = tt(Nr_plus(AktPU))
                    Case 3
                        't2B = t[35]
                        't3P = t[24]
                        t2B = tt(Wybr_t_nr)
                        t3P = tt(Nr_doda(AktPU))
                        GrupU = 1
                    Case 4
                    Case 5
                        't2B = t[21]
                        't3P = t[24]
                        t2B = tt(Nr_plus(AktPU))
                        t3P = tt(Nr_doda(AktPU))
                        GrupU = 2
                End Select
                ' Mixed cases override the grouping: left 2 with right 3 gives 3, left 3 with
                ' right 2 gives 4, and type 3 on both sides is raised from 1 to 2.
                If TypPrzes(AktPU - 1) = 2 And TypPrzes(AktPU) = 3 Then GrupU = 3
                If TypPrzes(AktPU - 1) = 3 And TypPrzes(AktPU) = 2 Then GrupU = 4

                If GrupU = 1 Then
                    If TypPrzes(AktPU - 1) = 3 And TypPrzes(AktPU) = 3 Then GrupU = 2
                End If


                ' td(1) and td(2) are the main sheets left and right. td(3) and td(4) are filled
                ' below only when extra sheets exist.
                lblt1.Text = Format(t1A, "#0.00") & " mm"
                td(1) = t1A
                lblt2.Text = Format(t2B, "#0.00") & " mm"
                td(2) = t2B

                ' Starts as the thinner main sheet and is lowered by each extra sheet below. It is
                ' the thickness used by the catalogue filter and later by the capacity lookup in
                ' btnDalej_Click.
                t_do_lacz = Math.Min(t1A, t2B)
                Select Case GrupU
                    Case 0
                        'Rodzaj połączenia uciąglającego = 1 gdy t1A = t2B
                        'Nr oznaczeń tzw. "roboczych, mam:
                        ' "u11" - oznacza wszystkie rodzaje połączeń uciąglającego wg oznaczenia
                        'na rys. graficznym. Dla takiego połączenia tzw "podwójne  łączniki" będą
                        'zawsze miały Tpl  łącznika  łączącego = 3  
                        Dim kkc As Single
                        ' The 0.01 tolerance treats nearly equal thicknesses as equal. t1A 1.5
                        ' with t2B 1.25 gives kkc 0.25 and code u2. t1A 1.0 with t2B 1.005 gives
                        ' u1, where the second thickness row is hidden because it would repeat the
                        ' first.
                        kkc = t1A - t2B
                        If kkc < -0.01 Then
                            robS = "u3"
                            PrzypadUci2 = 3
                            lblt2.Visible = True
                            Label8.Visible = True
                            lblIndex4.Visible = True
                            lblIndex3.Visible = True
                        ElseIf kkc > 0.01 Then
                            robS = "u2"
                            PrzypadUci2 = 2
                            lblt2.Visible = True
                            Label8.Visible = True
                            lblIndex4.Visible = True
                            lblIndex3.Visible = True
                        Else
                            robS = "u1"
                            PrzypadUci2 = 1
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

                    ' Group 1: the side whose extra thickness is below 0.01 is the side without an
                    ' extra sheet, and that decides the code.
                    Case 1

                        lblt3.Visible = True
                        Label10.Visible = True
                        Label11.Visible = True

                        lblt4.Visible = False
                        Label12.Visible = False
                        Label13.Visible = False

                        ' No left extra sheet, so it sits on the right: code u4, PrzypadUci2 4 or
                        ' 5 depending on the left section type, and t3P lowers t_do_lacz.
                        If t3L < 0.01 Then
                            Select Case TypPrzes(AktPU - 1)
                                Case 1
                                    PrzypadUci2 = 4
                                    robS = "u4"
                                Case 2
                                    PrzypadUci2 = 5
                                    robS = "u4"
                            End Select

                            lblt3.Text = Format(t3P, "#0.00") & " mm"
                            td(3) = t3P
                            t_do_lacz = Math.Min(t_do_lacz, t3P)
                        End If

                        ' No right extra sheet: code u7 with PrzypadUci2 6 or 7, and t3L is shown
                        ' as the third thickness.
                        If t3P < 0.01 Then
                            Select Case TypPrzes(AktPU)
                                Case 1
                                    PrzypadUci2 = 6
                                    robS = "u7"
                                Case 2
                                    PrzypadUci2 = 7
                                    robS = "u7"
                            End Select
                            lblt3.Text = Format(t3L, "#0.00") & " mm"
                            td(3) = t3L
                            t_do_lacz = Math.Min(t_do_lacz, t3L)
                        End If

                        lblt4.Visible = False
                        Label12.Visible = False
                        Label13.Visible = False

                        ' Still no code, meaning both extra sheets are present: both rows are
                        ' shown, with u8 when the right sheet is thicker and u9 otherwise. For
                        ' example, t3L 1.0 with t3P 1.25 gives u8.
                        If robS = "" Then
                            PrzypadUci2 = 8
                            t_do_lacz = Math.Min(t_do_lacz, t3P)
                            t_do_lacz = Math.Min(t_do_lacz, t3L)
                            lblt3.Text = Format(t3L, "#0.00") & " mm"
                            td(3) = t3L
                            Label10.Visible = True
                            Label11.Visible = True

                            lblt4.Text = Format(t3P, "#0.00") & " mm"
                            td(4) = t3P
                            lblt4.Visible = True
                            Label12.Visible = True
                            Label13.Visible = True

                            If t3P > t3L Then
                                robS = "u8"
                            Else
                                robS = "u9"
                            End If
                        End If
                    ' Group 2 is case 8 when both extra sheets exist. If only one exists, a
                    ' left-only sheet gives u7 with PrzypadUci2 81, a right-only sheet gives u4
                    ' with 82, and that single sheet fills the t3 row.
                    Case 2
                        PrzypadUci2 = 8
                        If t3L > 0.01 And t3P > 0.01 Then

                            If t3P > t3L Then
                                robS = "u8"
                            Else
                                robS = "u9"
                            End If

                            lblt3.Text = Format(t3L, "#0.00") & " mm"
                            td(3) = t3L
                            lblt4.Text = Format(t3P, "#0.00") & " mm"
                            td(4) = t3P

                            t_do_lacz = Math.Min(t_do_lacz, t3P)
                            t_do_lacz = Math.Min(t_do_lacz, t3L)

                            lblt3.Visible = True
                            Label10.Visible = True
                            Label11.Visible = True

                            lblt4.Visible = True
                            Label12.Visible = True
                            Label13.Visible = True

                        Else
                            If t3L < 0.01 Then
                                t3L = 0
                                robS = "u4"
                            Else
                                lblt3.Text = Format(t3L, "#0.00") & " mm"
                                PrzypadUci2 = 81
                                td(3) = t3L
                                lblt3.Visible = True
                                Label10.Visible = True
                                Label11.Visible = True
                                t_do_lacz = Math.Min(t_do_lacz, t3L)
                            End If

                            If t3P < 0.01 Then
                                t3P = 0
                                robS = "u7"
                            Else
                                lblt3.Text = Format(t3P, "#0.00") & " mm"
                                PrzypadUci2 = 82
                                td(3) = t3P
                                lblt3.Visible = True
                                Label10.Visible = True
                                Label11.Visible = True
                                t_do_lacz = Math.Min(t_do_lacz, t3P)
                            End If

                        End If

                    ' Group 3 (left type 2, right type 3): the right extra sheet can lower
                    ' t_do_lacz.
                    Case 3
                        PrzypadUci2 = 5
                        robS = "u4"
                        lblt3.Text = Format(t3P, "#0.00") & " mm"
                        td(3) = t3P
                        t_do_lacz = Math.Min(t_do_lacz, t3P)
                        lblt3.Visible = True
                        Label10.Visible = True
                        Label11.Visible = True
                        lblt4.Visible = False
                        Label12.Visible = False
                        Label13.Visible = False

                    ' Group 4 mirrors group 3 using the left extra sheet t3L.
                    Case 4
                        PrzypadUci2 = 7
                        robS = "u7"
                        lblt3.Text = Format(t3L, "#0.00") & " mm"
                        td(3) = t3L
                        lblt4.Visible = False
                        Label12.Visible = False
                        Label13.Visible = False
                        t_do_lacz = Math.Min(t_do_lacz, t3L)
                        lblt3.Visible = True
                        Label10.Visible = True
                        Label11.Visible = True
                        lblt4.Visible = False
                        Label12.Visible = False
                        Label13.Visible = False

                End Select

                ' The joint is redrawn with the code chosen above before the connector list is
                ' rebuilt.
                Rysowanko(td(1), td(2), td(3), td(4), robS)

                ' The combo is rebuilt from scratch on each call, so the parallel arrays are
                ' refilled from index 1 in the same order.
                Licznik_wczyt = 0
                cmbLaczniki.Items.Clear()
                'czytanie plików przechowywujących parametry wcześniej akceptowanych  łączników
                NrPl = FreeFile()
                ' The file is read field by field: first a record count, then for each record its
                ' number, the name as a whole line, tmin, tmax, fybmin, the number of thickness
                ' steps and the producer, in exactly that order.
                FileOpen(NrPl, Application.StartupPath & "\Styki\Laczni1.txt", OpenMode.Input)
                Input(NrPl, Ile_prop_lacz)
                For i = 1 To Ile_prop_lacz

                    AkceptL = True 'akceptacja na zasadzie nie sprzeczności parametrów łącznika
                    'z danymi połączenia, ew. Zlok poza dostepnością po zjęciu MBL
                    Input(NrPl, Numer)
                    Nazlacz = LineInput(NrPl)
                    Input(NrPl, tmin)
                    Input(NrPl, tmax)
                    Input(NrPl, fybmin)
                    Input(NrPl, Ile_t_lacz)
                    Input(NrPl, Producent)

                    ' A record is accepted only if fyb reaches fybmin and t_do_lacz lies between
                    ' tmin and tmax. For example, t_do_lacz 0.75 passes a 0.7 to 1.5 connector but
                    ' not a 0.88 to 2.0 one.
                    If fyb < fybmin Then AkceptL = False

                    If t_do_lacz < tmin Then AkceptL = False
                    If t_do_lacz > tmax Then AkceptL = False

                    If AkceptL = True Then
                        'Wypełnienie listy rozwijalnej obowiazujacych  łączników
                        'Numer znajdzie się na pierwszym miejscu w nazwie
                        Robident = Nazlacz & "     (" & Producent & ")"
                        cmbLaczniki.Items.Add(Robident)
                        Licznik_wczyt = Licznik_wczyt + 1 'Ile akceptowanych  łączników

                        'Dla rozmieszczenia  łączników tworzymy tablice parametrów łączników
                        'Należy zatuważyć że mogą być braki numerów plików, dla pliku Laczni1
                        Numer_zaakcept(Licznik_wczyt) = Numer
                        ' Numer_zaakcept keeps the file's own record number, which may skip
                        ' values, because btnDalej_Click uses it to locate the matching record in
                        ' Laczni2.txt.
                        t1(Licznik_wczyt) = tmin
                        t2(Licznik_wczyt) = tmax
                        Ile_t_laczz(Licznik_wczyt) = Ile_t_lacz
                        Nazwaz(Licznik_wczyt) = Robident
                    End If
                Next i
                FileClose(NrPl)

                'Wpisanie łącznika użytkownika
                cmbLaczniki.Items.Add(robSU)
                ' The user entry is always added last, so catalogue entry k sits at combo index
                ' k-1. The combo first shows index 0, which is the user entry when no record was
                ' accepted.
                cmbLaczniki.Text = cmbLaczniki.Items(0).ToString

                ' Any support change makes the user confirm again with btnAkcept before
                ' continuing.
                btnDalej.Enabled = False

            End If
        End If

    End Sub


    Private Sub btnMBL_Click(sender As System.Object, e As System.EventArgs)

        Dim Nresult As Integer

        Nresult = Shell(Application.StartupPath & "\Styki\MBL.exe", AppWinStyle.NormalFocus, True, 10000)

    End Sub


    ''' <summary>
    ''' Computes the required screw count for the chosen connector; if the count is 4 or less, it
    ''' stores the support number and opens the results form. Capacities per thickness come from
    ''' Laczni2.txt into trz, indexed by that thickness's slot in tpl; for the user connector,
    ''' BP7_LaczniU is opened instead. PrzypadUci2 decides how the capacities of the individual
    ''' sheets are combined into Nos_lacz before the count formula.
    ''' </summary>
    Private Sub btnDalej_Click(sender As System.Object, e As System.EventArgs) Handles btnDalej.Click
        Dim i, ist, iet, kst, ket, NrNos, Nrt1, Nrt2, number, NrNosp As Integer
        Dim k As Single
        Dim tpls, trz(16) As Single, tpl(16) As Single
        Dim msg_blad As String
        Dim JestLacznikI As Boolean
        Dim t_do_lacz_zap As Single = t_do_lacz
        Select Case Jezyk
            Case 0
                msg_blad = "Liczba wkrętów > 4 !"
                robS = "Podana wartość jest poza dopuszczalnym zakresem!"
            Case 1
                msg_blad = "Connectors number > 4 !"
                robS = "Given value is outside of the admissible scope!"
            Case 2
                msg_blad = "Число винтов > 4 !"
                robS = "Данное значение вне допускаемого интервала!"
            Case 3
                msg_blad = "Összekötök száma > 4 !"
                robS = "Given value is outside of the admissible scope!"
            Case 4
                msg_blad = "Počet spojovací prvků > 4 !"
                robS = "Given value is outside of the admissible scope!"
        End Select

        JestLacznikI = True

        ' The support is read again because the text may have changed since confirmation.
        AktPU = TextBox1.Text

        ' tpl lists the thickness steps. A thickness's slot here is its position within a
        ' Laczni2.txt record, so thicknesses must equal these values exactly to be found.
        tpl(1) = 0.4
        tpl(2) = 0.5
        tpl(3) = 0.55
        tpl(4) = 0.6
        tpl(5) = 0.63
        tpl(6) = 0.7
        tpl(7) = 0.75
        tpl(8) = 0.8
        tpl(9) = 0.88
        tpl(10) = 0.9
        tpl(11) = 1.0
        tpl(12) = 1.1
        tpl(13) = 1.13
        tpl(14) = 1.15
        tpl(15) = 1.25
        tpl(16) = 1.5

        Wyroznik(Ident, po, fi, hbl)
        If podzia < 0.999 Then
            po = 1
        End If

        ' With nothing selected, SelectedIndex is -1 and the first entry is used. For example,
        ' with 3 accepted connectors the user entry is at index 3, so Wybr_lacz 4 equals
        ' Items.Count and takes the user branch.
        Wybr_lacz = cmbLaczniki.SelectedIndex + 1
        If Wybr_lacz = 0 Then Wybr_lacz = 1

        If Wybr_lacz < cmbLaczniki.Items.Count Then
            ' ist is the tpl slot of the connector's tmin. For example, tmin 0.7 gives 6, and with
            ' 4 thickness steps iet is 9, covering 0.7, 0.75, 0.8 and 0.88.
            For i = 1 To 16
                If t1(Wybr_lacz) = tpl(i) Then
                    ist = i
                    Exit For
                End If
            Next i
            iet = ist + Ile_t_laczz(Wybr_lacz) - 1
            ' File number 1 is used directly here, not one taken from FreeFile.
            FileOpen(1, Application.StartupPath & "\Styki\Laczni2.txt", OpenMode.Input)

            ' Skips Numer-1 records (one a line) so the next read starts the record for this
            ' connector. It then reads NrNos and one value per thickness step from ist to iet;
            ' slots of trz outside that range stay 0.
            For i = 1 To Numer_zaakcept(Wybr_lacz) - 1
                LineInput(1)
            Next i

            Input(1, NrNos)

            For i = ist To iet
                Input(1, trz(i))
            Next i
            FileClose(1)
            ' 1.2 is not among the tpl values, so it is mapped to slot 14, the 1.15 position.
            If t_do_lacz = 1.2F Then
                kst = 14
            Else
                For i = 1 To 16
                    If t_do_lacz = tpl(i) Then
                        kst = i
                        Exit For
                    End If
                Next i
            End If
            ' Nos_lacz first takes the value for t_do_lacz; cases 4 to 8 below replace it with a
            ' combined value.
            Nos_lacz = trz(kst)
            NazwaWkr = Nazwaz(Wybr_lacz)
        Else
            ' A user connector is defined in BP7_LaczniU, which is shown modally.
            My.Forms.BP7_LaczniU.ShowDialog()
            If Not Kontynuacja Then Exit Sub
            ' Its capacity, given for t_do_lacz, stands for every thickness below.
            For i = 0 To 16 : trz(i) = Nos_lacz : Next i

        End If

        ' Cases 4 to 7, one extra sheet: Nos_lacz3 keeps the t_do_lacz value, and Nos_lacz1 and
        ' Nos_lacz2 are looked up for t1A and t2B. A thickness at or above tpl(iet) uses the last
        ' step the connector covers.
        If (PrzypadUci2 >= 4) And (PrzypadUci2 <= 7) Then
            Nos_lacz3 = Nos_lacz
            If t1A = 1.2F Then
                kst = 14
            Else
                t_do_lacz = t1A
                If tpl(iet) <= t_do_lacz Then
                    kst = iet
                Else
                    For i = 1 To 16
                        If t_do_lacz = tpl(i) Then
                            kst = i
                            Exit For
                        End If
                    Next i
                End If
            End If
            Nos_lacz1 = trz(kst)

            If t2B = 1.2F Then
                kst = 14
            Else
                t_do_lacz = t2B
                If tpl(iet) <= t_do_lacz Then
                    kst = iet
                Else
                    For i = 1 To 16
                        If t_do_lacz = tpl(i) Then
                            kst = i
                            Exit For
                        End If
                    Next i
                End If
            End If

            Nos_lacz2 = trz(kst)
            ' In cases 4 and 5, where the extra sheet is on the right, Nos_lacz3 is added to the
            ' t2B side; otherwise it is added to the t1A side. For example, Nos_lacz1 3.0,
            ' Nos_lacz2 2.0 and Nos_lacz3 1.5 in case 4 give min(3.0, 3.5) = 3.0.
            If PrzypadUci2 = 4 Or PrzypadUci2 = 5 Then
                Nos_lacz = Math.Min(Nos_lacz1, Nos_lacz2 + Nos_lacz3)
            Else
                Nos_lacz = Math.Min(Nos_lacz1 + Nos_lacz3, Nos_lacz2)
            End If

        ElseIf PrzypadUci2 = 8 Then
            ' Case 8, both extra sheets: Nos_lacz3 comes from the thinner extra sheet, Nos_lacz2
            ' from the thicker one and Nos_lacz1 from t1A, each limited to tpl(iet) as above.
            t_do_lacz = Math.Min(t3L, t3P)
            If t_do_lacz = 1.2F Then
                kst = 14
            Else
                If tpl(iet) <= t_do_lacz Then
                    kst = iet
                Else
                    For i = 1 To 16
                        If tpl(i) = t_do_lacz Then
                            kst = i
                            Exit For
                        End If
                    Next i
                End If
            End If
            Nos_lacz3 = trz(kst)

            t_do_lacz = Math.Max(t3L, t3P)

            If t_do_lacz = 1.2F Then
                kst = 14
            Else
                If tpl(iet) <= t_do_lacz Then
                    kst = iet
                Else
                    For i = 1 To 16
                        If tpl(i) = t_do_lacz Then
                            kst = i
                            Exit For
                        End If
                    Next i
                End If
            End If
            Nos_lacz2 = trz(kst)

            If t1A = 1.2F Then
                kst = 14
            Else
                If tpl(iet) <= t1A Then
                    kst = iet
                Else
                    For i = 1 To 16
                        If tpl(i) = t1A Then
                            kst = i
                            Exit For
                        End If
                    Next i
                End If
            End If
            Nos_lacz1 = trz(kst)
            ' This equals Nos_lacz1 plus the smaller of Nos_lacz2 and Nos_lacz3.
            Nos_lacz = Math.Min(Nos_lacz1 + Nos_lacz2, Nos_lacz1 + Nos_lacz3)

        End If
        ' A_ram is Zlok minus 60, so a Z changed through btnZ feeds directly into the count.
        A_ram = Zlok - 60
        ' Muc and Quc are absolute values taken from MG_SW at rows derived from PW(AktPU); Quc is
        ' the larger of the two neighbouring entries.
        Muc = Math.Abs(MG_SW(PW(AktPU), 5))

        'oddziaływanie q dla połączeń uciągających jest najmniejsze z
        ' abserwacji dla węzła poprzez lewy i prawy przedział 

        Quc = Math.Max(Math.Abs(MG_SW(PW(AktPU) - 1, 4)), Math.Abs(MG_SW(PW(AktPU), 3)))

        ' Dividing by 57.29577951301523 converts fi from degrees to radians for Math.Sin.
        sinfi = Math.Sin(fi / 57.29577951301523)
        ' Adding 0.99 before Int rounds up any fraction above 0.01. For example, Muc 2, Zlok 500
        ' (A_ram 440), Quc 3, po 1, Nos_lacz 2.5 and fi 90 give (2/0.44 + 3)/5 = 1.509, so the
        ' count is 2.
        Ile_wkr = Int(0.99 + (Math.Abs(Muc) / (0.001 * A_ram) + Quc) * po / (Nos_lacz * 2 * sinfi))

        ' Any nonzero first result is recomputed with the arm reduced to Zlok minus 110 and is at
        ' least 2. In the example, (2/0.39 + 3)/5 = 1.626 still gives 2. A first result of 0 is
        ' kept as 0.
        If Ile_wkr >= 1 Then
            A_ram = Zlok - 110
            Ile_wkr = Int(0.99 + (Math.Abs(Muc) / (0.001 * A_ram) + Quc) * po / (Nos_lacz * 2 * sinfi))
            If Ile_wkr < 2 Then Ile_wkr = 2
        End If

        ' A count above 4 is refused and the form stays open. Otherwise the support number is
        ' stored, the results form is shown modally, and this form closes after it returns.
        If Ile_wkr > 4 Then
            t_do_lacz = t_do_lacz_zap
            MsgBox(msg_blad, MsgBoxStyle.Critical, UwagaS)
        Else
            Nr_podp_Uc = AktPU
            My.Forms.BP7_Wyniki_Uc2.ShowDialog()
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Runs Zmiana_podpU on every numeric edit, so typing a number of several digits validates each
    ''' intermediate value too. Non-numeric or empty text only disables btnDalej, before the Integer
    ''' conversion.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        If Not IsNumeric(TextBox1.Text) Then
            btnDalej.Enabled = False
            Exit Sub
        End If
        AktPU = TextBox1.Text
        Zmiana_podpU()

    End Sub
    ''' <summary>
    ''' Confirms the support and unlocks btnDalej and the connector list. Empty or non-numeric text
    ''' only shows TextS and clears Kontynuacja.
    ''' </summary>
    Private Sub btnAkcept_Click(sender As System.Object, e As System.EventArgs) Handles btnAkcept.Click
        If Not IsNumeric(TextBox1.Text) Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
        Else
            AktPU = TextBox1.Text
            btnDalej.Enabled = True
            cmbLaczniki.Enabled = True
        End If
    End Sub

    Private Sub btnWroc_Click(sender As System.Object, e As System.EventArgs) Handles btnWroc.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' BP7_ZmianaZ is modal, so Zlok is read only after it closes. lblZ then shows Zlok in general
    ''' format, not the whole-number format used in Zmiana_podpU.
    ''' </summary>
    Private Sub btnZ_Click(sender As System.Object, e As System.EventArgs) Handles btnZ.Click
        My.Forms.BP7_ZmianaZ.ShowDialog()

        lblZ.Text = Format(Zlok, "") & " mm"

    End Sub

    ''' <summary>
    ''' Draws the overlap joint for code ww into a new bitmap the size of PictureBox1; t1 to t4 are
    ''' the sheet thicknesses that set the line widths and stacking. All positions are in a space 65
    ''' units wide, scaled by ska. r is the level of the first sheet and is reduced by o1 to o4 as
    ''' further sheets are stacked above it. Codes starting with "w" use a symmetric layout, while
    ''' the u codes from Zmiana_podpU use the narrower one.
    ''' </summary>
    Private Sub Rysowanko(t1 As Single, t2 As Single, t3 As Single, t4 As Single, ww As String)
        Dim wys, xk, xp As Single
        Dim width, height As Integer
        Dim zn As String
        Dim gid(4) As Single
        Dim grub(4) As Single
        Dim wyso(4) As Single
        Dim sgid(4) As Integer
        ' The bitmap matches the control size, and PictureBox1 then shows it without scaling.
        width = PictureBox1.Width
        height = PictureBox1.Height
        'Tworzy obszar rysowania.
        If m_objObszarRysowania IsNot Nothing Then m_objObszarRysowania.Dispose()
        m_objObszarRysowania = New System.Drawing.Bitmap(width, height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim wielookl As Boolean
        Dim ne As Integer = 6
        Dim ska As Single
        Dim szer(4) As Single

        If objCzcionka IsNot Nothing Then objCzcionka.Dispose()
        If objCzcionkam IsNot Nothing Then objCzcionkam.Dispose()
        objCzcionka = New System.Drawing.Font("Times New Roman", 18, FontStyle.Bold)
        objCzcionkam = New System.Drawing.Font("Times New Roman", 14, FontStyle.Bold)


        ' grub holds pen widths and wyso holds spacings, handed to sorts by thickness rank: the
        ' thinnest sheet gets width 4 and spacing 1.5, and the fourth distinct thickness gets
        ' width 10 and spacing 2.
        grub(1) = 4
        grub(2) = 6
        grub(3) = 8
        grub(4) = 10


        wyso(1) = 1.5
        wyso(2) = 1.5
        wyso(3) = 2
        wyso(4) = 2

        ' The bitmap is cleared to the button-highlight colour before anything is drawn.
        objGrafika = System.Drawing.Graphics.FromImage(m_objObszarRysowania)
        'Wyczyszczenie obszaru rysowani.
        objGrafika.Clear(System.Drawing.SystemColors.ButtonHighlight)

        'Definiuje prostokątny obszar (ramka)  używany do rysowania połączeń.
        rectGranice = New Rectangle(0, 0, m_objObszarRysowania.Width, m_objObszarRysowania.Height)

        ' Inset by 2 pixels so the orange border lies fully inside the bitmap.
        rectGranice.Inflate(-2, -2)

        objGrafika.DrawRectangle(Pens.Orange, rectGranice)

        objGrafika.Dispose()
        objGrafika = System.Drawing.Graphics.FromImage(m_objObszarRysowania)

        zn = Application.StartupPath
        ' For example, a width of 380 pixels gives ska of about 5.85, so unit 40 maps to pixel
        ' 234.
        ska = width / 65.0

        ' The layout choice depends only on the first letter of the code.
        wielookl = Mid(ww, 1, 1) = "w"
        PC1.Width = 3
        Dim s, r, y, x, tx As Single
        ' Here y and x are both horizontal positions, the left and right edges of the block in
        ' drawing units, and tx is its width: 25, 40 and 15 for the u codes.
        If wielookl Then  'połączenia wielookładkowe
            y = 30
            x = 35
            tx = 5
        Else
            y = 25
            x = 40
            tx = 15
        End If

        r = 21
        Dim yr, x1, y1, x2, y2 As Integer
        yr = CInt(r * ska)
        x1 = CInt(y * ska)
        y1 = yr
        x2 = CInt(x * ska)
        y2 = yr
        ' Draws a grey block tx by 4 units with its top at level r, edged on top and both sides by
        ' PC1 lines that run down to level 25.
        objGrafika.FillRectangle(drawBrush2, New Rectangle(x1, yr, CInt(tx * ska), CInt(4.0 * ska)))
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)
        x1 = CInt(y * ska)
        y1 = yr
        x2 = x1
        y2 = CInt(25 * ska)
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)
        x1 = CInt(x * ska)
        y1 = yr
        x2 = x1
        y2 = CInt(25 * ska)
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)

        ' A horizontal line at level 32 extends one unit beyond each block edge; wym then adds
        ' ticks at both edges and at 32.4.
        PC1.Width = 2
        PC11.Width = 2
        x1 = CInt((y - 1.0) * ska)
        y1 = CInt(32.0 * ska)
        x2 = CInt((x + 1.0) * ska)
        y2 = y1
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)


        'szerokość
        wym(y, 29.5, ska)
        wym(x, 29.5, ska)
        wym(32.4, 34.5, ska)
        ' The line at level 37 runs across almost the whole width and carries the span labels L
        ' with subscripts i-1 and i, while b is written above the block.
        x1 = CInt(2.5 * ska)
        y1 = CInt(37.0 * ska)
        x2 = CInt(62.5 * ska)
        y2 = CInt(37.0 * ska)
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)
        x1 = CInt(31.0 * ska)
        y1 = CInt(27.5 * ska)
        objGrafika.DrawString("b", objCzcionka, drawBrush1, x1, y1)
        x1 = CInt(5.0 * ska)
        y1 = CInt(32.0 * ska)
        objGrafika.DrawString("L", objCzcionka, drawBrush1, x1, y1)
        x1 = CInt(8.0 * ska)
        y1 = CInt(33.0 * ska)
        objGrafika.DrawString("i-1", objCzcionkam, drawBrush1, x1, y1)
        x1 = CInt(55.0 * ska)
        y1 = CInt(32.0 * ska)
        objGrafika.DrawString("L", objCzcionka, drawBrush1, x1, y1)
        x1 = CInt(58.0 * ska)
        y1 = CInt(33.0 * ska)
        objGrafika.DrawString("i", objCzcionkam, drawBrush1, x1, y1)

        ' wys is the level of the Z dimension line, and joints with more sheets get a higher line
        ' (a smaller wys): 13 for u1 to u3, 12 for u4 and u7, 10 for u8 and u9.
        Select Case ww
            Case "w1", "w2", "w3"
                wys = 13
            Case "w4", "w5"
                wys = 12
            Case "w6", "w7"
                wys = 12
            Case "w51", "w71"
                wys = 12
            Case "w8"
                wys = 10
            Case "u1", "u2", "u3"
                wys = 13
            Case "u4", "u7"
                wys = 12
            Case "u8", "u9"
                wys = 10
        End Select

        ' Multi-sheet layout: the Z dimension runs symmetrically from 15 to 50 with a tick at the
        ' centre, a Z label on each half and the marks L and P. It also sets the xp and xk that
        ' the w cases below rely on.
        If wielookl Then   'połączenia wielookładkowe
            s = 15
            xp = s
            wym(xp, wys - 2.25, ska)
            xk = 65.0 - s
            wym(xk, wys - 2.25, ska)
            wym(32.5, wys - 2.25, ska)

            PC1.Width = 2
            x1 = CInt((s - 2.0) * ska)
            y1 = CInt(wys * ska)
            x2 = CInt((65.0 - s + 2.0) * ska)
            y2 = CInt(wys * ska)
            objGrafika.DrawLine(PC1, x1, y1, x2, y2)

            'Z w profilu widocznym
            'Dla połączeń uciąglających (podwójny łacznik, dwójna kładka) przyjmujemy wysokość
            'można zmienić, Z = satał w profilu niewidocznym:

            x1 = CInt(21.0 * ska)
            y1 = CInt((wys - 5.0) * ska)
            objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)
            x1 = CInt(39.0 * ska)
            y1 = CInt((wys - 5.0) * ska)
            objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)

            'litera L i P zamiast l i p:
            x1 = CInt(24.0 * ska)
            y1 = CInt((wys - 3.5) * ska)
            objGrafika.DrawString("L", objCzcionkam, drawBrush1, x1, y1)

            x1 = CInt(41.5 * ska)
            y1 = CInt((wys - 3.5) * ska)
            objGrafika.DrawString("P", objCzcionkam, drawBrush1, x1, y1)
        End If

        'grubosci łączonych elementów

        Select Case ww
            ' The w codes draw the left sheet from the left edge to xk and the right one from xp
            ' to the right edge, stacking further sheets upward through r.
            Case "w1"
                PC21.Width = 4
                'dla połączeń jednosciennych t1 > t2 wiec mniejsza grubość przedstawic 
                x1 = CInt(2.5 * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                x1 = CInt(xp * ska)
                y1 = CInt((r - 2.5) * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, r - 1.0, ska, 1, "t", "")
                wym_t(53, r - 2.5, ska, 1, "t", "")
            Case "w2"
                ' The thicker of two sheets is drawn 6 wide and the thinner 4 wide; equal
                ' thicknesses both get 4.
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
                x1 = CInt(2.5 * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, r - 1.0, ska, 1, "t", "1")

                x1 = CInt(xp * ska)
                y1 = CInt((r - 2.5) * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, r - 2.5, ska, 1, "t", "2")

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
                x1 = CInt(2.5 * ska)
                y1 = CInt((r - 2.5) * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, r - 2.5, ska, 1, "t", "1")
                x1 = CInt(xp * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, r - 1.0, ska, 1, "t", "2")
            Case "w4", "w5"
                ' sorts ranks the three thicknesses and sets the widths of PC21 to PC23 and the
                ' spacings o1 to o3; the second and third lines are then stacked above the first
                ' by those spacings.
                gid(1) = t1
                gid(2) = t2
                gid(3) = t3
                sgid(1) = 1
                sgid(2) = 2
                sgid(3) = 3
                ''Sort elementów połacznją wg. tx, index w sgid() wskazuje 
                'pozycje kolor. na rys, przy eq wartościach t sortowanie
                'jest przeprowadzone tylko wg. Nr. pozycji na rys. (indexu):

                Call sorts(gid, sgid, 3, grub, wyso)
                ''Pierwsza pozycja na rys; sgid(1) - 1 oznacza łącznik wewnętrzny:
                x1 = CInt(2.5 * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, r - 1.0, ska, 1, "t", "1")

                r = r - 1.0 - o1

                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, r, ska, 1, "t", "2")
                r = r - o2
                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(53, r, ska, 2, "t", "3")
            Case "w6", "w7"
                gid(1) = t1
                gid(2) = t2
                gid(3) = t3
                sgid(1) = 1
                sgid(2) = 2
                sgid(3) = 3

                Call sorts(gid, sgid, 3, grub, wyso)
                x1 = CInt(xp * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, r - 1.0, ska, 1, "t", "2")

                r = r - 1.0 - o2

                x1 = CInt(2.5 * ska)
                y1 = CInt(r * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, r, ska, 1, "t", "1")

                r = r - o1
                x1 = CInt(2.5 * ska)
                y1 = CInt(r * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(4.5, r, ska, 3, "t", "3")
            Case "w51"
                gid(1) = t1
                gid(2) = t2
                gid(3) = t3
                sgid(1) = 1
                sgid(2) = 2
                sgid(3) = 3
                Call sorts(gid, sgid, 3, grub, wyso)

                x1 = CInt(2.5 * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, r - 1.0, ska, 1, "t", "1")
                r = r - 1.0 - o1

                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, r, ska, 1, "t", "2")
                r = r - o2
                x1 = CInt(2.5 * ska)
                y1 = CInt(r * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(4.5, r, ska, 3, "t", "3")

            Case "w71"

                gid(1) = t1
                gid(2) = t2
                gid(3) = t3
                sgid(1) = 1
                sgid(2) = 2
                sgid(3) = 3

                Call sorts(gid, sgid, 3, grub, wyso)

                x1 = CInt(xp * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, r - 1.0, ska, 1, "t", "2")

                r = r - 1.0 - o2
                x1 = CInt(2.5 * ska)
                y1 = CInt(r * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, r, ska, 1, "t", "1")
                r = r - o1
                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(55, r, ska, 4, "t", "3")

            Case "w8"
                gid(1) = t1
                gid(2) = t2
                gid(3) = t3
                gid(4) = t4
                sgid(1) = 1
                sgid(2) = 2
                sgid(3) = 3
                sgid(4) = 4

                Call sorts(gid, sgid, 4, grub, wyso)
                x1 = CInt(2.5 * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, r - 1.0, ska, 1, "t", "1")

                r = r - 1.0 - o1

                x1 = CInt(2.5 * ska)
                y1 = CInt(r * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(4.5, r, ska, 2, "t", "3")
                r = r - o3
                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(50.5, r, ska, 1, "t", "2")
                r = r - o2
                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC24, x1, y1, x2, y2)
                wym_t(50.5, r, ska, 2, "t", "4")
            ' u1 and u2: the Z dimension runs from the block centre, 32.5, to 53. The left sheet
            ' reaches xk 53 and the right one starts at 28.75, a quarter of the way into the
            ' block.
            Case "u1", "u2"
                s = y + (x - y) * 0.5
                xp = s
                wym(xp, wys - 2.25, ska)
                xk = 53
                wym(xk, wys - 2.25, ska)
                PC1.Width = 2

                'szerokoć
                x1 = CInt((s - 2.0) * ska)
                y1 = CInt(wys * ska)
                x2 = CInt((xk + 2.0) * ska)
                y2 = CInt(wys * ska)
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)

                x1 = CInt((s + 8.0) * ska)
                y1 = CInt((wys - 4.5) * ska)
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)

                ' u1 means equal thicknesses, so both labels are a plain t and both pens are 4
                ' wide.
                If ww = "u1" Then  'połączeni uciąglające

                    PC21.Width = 4
                    PC22.Width = 4
                    wym_t(4.5, r - 1.0, ska, 1, "t", "")
                    wym_t(53, r - 2.5, ska, 1, "t", "")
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
                    wym_t(4.5, r - 1.0, ska, 1, "t", "1")
                    wym_t(53, r - 2.5, ska, 1, "t", "2")
                End If

                x1 = CInt(2.5 * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                xp = y + (x - y) * 0.25

                x1 = CInt(xp * ska)
                y1 = CInt((r - 2.5) * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)

            ' u3 mirrors u1 and u2: Z runs from 12 to 32.5, the right sheet starts at 12, and the
            ' left one ends at 36.25, three quarters of the way into the block, with the two label
            ' levels swapped.
            Case "u3"
                s = 12
                xp = s
                wym(xp, wys - 2.25, ska)
                xk = y + (x - y) * 0.5
                wym(xk, wys - 2.25, ska)
                PC1.Width = 2

                'szerokosc
                x1 = CInt((s - 2.0) * ska)
                y1 = CInt(wys * ska)
                x2 = CInt((xk + 2.0) * ska)
                y2 = CInt(wys * ska)
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)

                x1 = CInt((s + 8.0) * ska)
                y1 = CInt((wys - 4.5) * ska)
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)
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
                wym_t(4.5, r - 2.5, ska, 1, "t", "1")
                wym_t(53, r - 1.0, ska, 1, "t", "2")
                x1 = CInt(xp * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                'grubości łączonych blach
                xk = y + (x - y) * 0.75
                x1 = CInt(2.5 * ska)
                y1 = CInt((r - 2.5) * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
            ' u4 has the extra sheet on the right. Sheets 2 and 3 run from 12 to the right edge
            ' and sheet 1 from the left edge to 36.25, stacked upward by o2 and o3 from sorts.
            Case "u4"
                s = 12
                xp = s
                wym(xp, wys - 2.25, ska)
                xk = y + (x - y) * 0.5
                wym(xk, wys - 2.25, ska)

                PC1.Width = 2

                'szerokosc
                x1 = CInt((s - 2.0) * ska)
                y1 = CInt(wys * ska)
                x2 = CInt((xk + 2.0) * ska)
                y2 = CInt(wys * ska)
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)

                x1 = CInt((s + 8.0) * ska)
                y1 = CInt((wys - 4.5) * ska)
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)

                gid(1) = t1
                gid(2) = t2
                gid(3) = t3
                sgid(1) = 1
                sgid(2) = 2
                sgid(3) = 3

                'Sort dla g_id(1) - nr pozycji, pierw[1], drug[2] i trzec[3]
                Call sorts(gid, sgid, 3, grub, wyso)

                x1 = CInt(xp * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, r - 1.0, ska, 1, "t", "2")
                r = r - 1.0 - o2
                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(53, r, ska, 2, "t", "3")

                xk = y + (x - y) * 0.75
                r = r - o3
                x1 = CInt(2.5 * ska)
                y1 = CInt(r * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(2.5, r, ska, 1, "t", "1")

            ' u7 mirrors u4: sheets 1 and 3 run from the left edge to 53, and sheet 2 from 28.75
            ' to the right edge.
            Case "u7"
                ''Profil w konstrukcji, u7, u8
                ''widziane z dwóch stron, u8
                s = y + (x - y) * 0.5
                xp = s
                wym(xp, wys - 2.25, ska)
                xk = 53
                wym(xk, wys - 2.25, ska)

                PC1.Width = 2

                'szerokosc
                x1 = CInt((s - 2.0) * ska)
                y1 = CInt(wys * ska)
                x2 = CInt((xk + 2.0) * ska)
                y2 = CInt(wys * ska)
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)

                x1 = CInt((s + 8.0) * ska)
                y1 = CInt((wys - 4.5) * ska)
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)

                gid(1) = t1
                gid(2) = t2
                gid(3) = t3
                sgid(1) = 1
                sgid(2) = 2
                sgid(3) = 3

                'Sort dla g_id(1) - nr pozycji, pierw[1], drug[2] i trzec[3]
                Call sorts(gid, sgid, 3, grub, wyso)

                x1 = CInt(2.5 * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, r - 1.0, ska, 1, "t", "1")

                r = r - 1.0 - o1
                x1 = CInt(2.5 * ska)
                y1 = CInt(r * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(10, r, ska, 2, "t", "3")

                xp = y + (x - y) * 0.25
                r = r - o3
                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, r, ska, 2, "t", "2")

            ' u8 has four sheets: 2 and 4 on the right from 12, then 1 and 3 on the left ending at
            ' 36.25. Each level is raised by the spacing sorts gave to the sheet drawn just below.
            Case "u8"
                s = 12
                xp = s
                wym(xp, wys - 2.25, ska)
                xk = y + (x - y) * 0.5
                wym(xk, wys - 2.25, ska)

                PC1.Width = 2

                'szerokosc
                x1 = CInt((s - 2.0) * ska)
                y1 = CInt(wys * ska)
                x2 = CInt((xk + 2.0) * ska)
                y2 = CInt(wys * ska)
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)

                x1 = CInt((s + 9.0) * ska)
                y1 = CInt((wys - 4.5) * ska)
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)

                gid(1) = t1
                gid(2) = t2
                gid(3) = t3
                gid(4) = t4
                sgid(1) = 1
                sgid(2) = 2
                sgid(3) = 3
                sgid(4) = 4

                'Sort dla g_id(1) - nr pozycji, pierw[1], drug[2] i trzec[3]
                Call sorts(gid, sgid, 4, grub, wyso)

                x1 = CInt(xp * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, r - 1.0, ska, 1, "t", "2")

                r = r - 1.0 - o2
                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC24, x1, y1, x2, y2)
                wym_t(53, r, ska, 2, "t", "4")

                xk = y + (x - y) * 0.75
                r = r - o4
                x1 = CInt(2.5 * ska)
                y1 = CInt(r * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(2.5, r, ska, 1, "t", "1")

                r = r - o1
                x1 = CInt(2.5 * ska)
                y1 = CInt(r * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(2.5, r, ska, 2, "t", "3")

            ' u9 mirrors u8, with the left sheets ending at 53 and the right ones starting at
            ' 28.75.
            Case "u9"
                ''Profil w konstrukcji, u7, u8
                ''widziane z dwóch stron, u8
                s = y + (x - y) * 0.5
                xp = s
                wym(xp, wys - 2.25, ska)

                xk = 53
                wym(xk, wys - 2.25, ska)

                PC1.Width = 2

                'szerokosc
                x1 = CInt((s - 2.0) * ska)
                y1 = CInt(wys * ska)
                x2 = CInt((xk + 2.0) * ska)
                y2 = CInt(wys * ska)
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)

                x1 = CInt((s + 8.0) * ska)
                y1 = CInt((wys - 4.5) * ska)
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)

                gid(1) = t1
                gid(2) = t2
                gid(3) = t3
                gid(4) = t4
                sgid(1) = 1
                sgid(2) = 2
                sgid(3) = 3
                sgid(4) = 4

                'Sort dla g_id(1) - nr pozycji, pierw[1], drug[2] i trzec[3]
                Call sorts(gid, sgid, 4, grub, wyso)

                x1 = CInt(2.5 * ska)
                y1 = CInt((r - 1.0) * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, r - 1.0, ska, 1, "t", "1")

                r = r - 1.0 - o1
                x1 = CInt(2.5 * ska)
                y1 = CInt(r * ska)
                x2 = CInt(xk * ska)
                y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(4.5, r, ska, 2, "t", "3")

                xp = y + (x - y) * 0.25
                r = r - o3
                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, r, ska, 1, "t", "2")

                r = r - o2
                x1 = CInt(xp * ska)
                y1 = CInt(r * ska)
                x2 = CInt(62.5 * ska)
                y2 = y1
                objGrafika.DrawLine(PC24, x1, y1, x2, y2)
                wym_t(53, r, ska, 2, "t", "4")

        End Select

        ' Clearing no lets Picture1_Paint copy the bitmap, and Invalidate requests that repaint.
        no = False
        ' objGrafika is disposed here, so wym and wym_t must only be called from inside Rysowanko.
        objGrafika.Dispose()
        no = False

        PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Insertion-sorts tt(1..kk) in ascending order, moving the sheet numbers in nury along with
    ''' them. It then gives each sheet a rank that rises only when its thickness is strictly greater
    ''' than the one before. Rank k sets pen PC2n to width grubos(k) and spacing on to odl(k) for
    ''' sheet n. Arrays are reference types, so the caller's gid and sgid come back sorted despite
    ''' ByVal. For example, thicknesses 1.5, 1.0, 1.0 for sheets 1, 2, 3 sort to sheets 2, 3, 1 with
    ''' ranks 1, 1, 2, giving PC22 and PC23 width 4 and PC21 width 6.
    ''' </summary>
    Public Sub sorts(tt() As Single, ByVal nury() As Integer, ByVal kk As Integer, ByVal grubos() As Single, odl() As Single)
        Dim i, j, nu As Integer
        Dim x As Single
        For j = 2 To kk
            x = tt(j)
            nu = nury(j)
            i = j - 1
            While i >= 1
                ' Stopping at an equal value keeps the sort stable, so equal thicknesses stay in
                ' sheet-number order.
                If tt(i) <= x Then Exit While
                tt(i + 1) = tt(i)
                nury(i + 1) = nury(i)
                i = i - 1
            End While
            tt(i + 1) = x
            nury(i + 1) = nu
        Next j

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

        ' Equal thicknesses keep the same rank, so they share width and spacing.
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

        ' The fourth sheet is ranked only when kk is 4; with kk 3, o4 and the width of PC24 keep
        ' their earlier values.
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

    Public Sub wym(x As Single, y As Single, ska As Single)

        Dim rx, ry, r, sz As Integer

        rx = CInt(x * ska)
        ry = CInt(y * ska)
        r = rx
        sz = CInt((y + 4.0) * ska)
        objGrafika.DrawLine(PC1, rx, ry, r, sz)
        rx = CInt((x + 0.25 - 0.6) * ska)
        ry = CInt((y + 1.9) * ska)

        r = CInt(0.8 * ska)
        sz = CInt(0.8 * ska)
        rectProstokat.X = rx
        rectProstokat.Y = ry
        rectProstokat.Width = r
        rectProstokat.Height = sz
        objGrafika.DrawRectangle(PC11, rectProstokat)
    End Sub

    ''' <summary>
    ''' Draws a leader from the sheet at (x, y) to the label t, followed by the subscript t1 in the
    ''' smaller font unless t1 is empty. typ 1 goes down and right with the text below; typ 2 goes
    ''' up and right with the text above; typ 3 runs horizontally 5 units above and then down to
    ''' (x+8, y); typ 4 mirrors typ 3 and leads down to the left.
    ''' </summary>
    Public Sub wym_t(x As Single, y As Single, ska As Single, typ As Integer, t As String, t1 As String)

        Dim rx, ry, r, sz As Integer

        Select Case typ
            Case 1
                rx = CInt(x * ska)
                ry = CInt(y * ska)
                r = CInt((x + 5.0) * ska)
                sz = CInt((y + 5.0) * ska)
                objGrafika.DrawLine(PC11, rx, ry, r, sz)

                rx = r
                ry = sz
                r = CInt((x + 8.0) * ska)
                sz = ry
                objGrafika.DrawLine(PC11, rx, ry, r, sz)

                rx = CInt((x + 5) * ska)
                ry = CInt((y + 0.5) * ska)
                objGrafika.DrawString(t, objCzcionka, drawBrush1, rx, ry)
                If t1 <> "" Then
                    rx = CInt((x + 6.5) * ska)
                    ry = CInt((y + 1.5) * ska)
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, rx, ry)
                End If
            Case 2
                rx = CInt(x * ska)
                ry = CInt(y * ska)
                r = CInt((x + 5.0) * ska)
                sz = CInt((y - 5.0) * ska)
                objGrafika.DrawLine(PC11, rx, ry, r, sz)

                rx = r
                ry = sz
                r = CInt((x + 8.0) * ska)
                sz = ry

                objGrafika.DrawLine(PC11, rx, ry, r, sz)

                rx = CInt((x + 5) * ska)
                ry = CInt((y - 10.0) * ska)
                objGrafika.DrawString(t, objCzcionka, drawBrush1, rx, ry)
                If t1 <> "" Then
                    rx = CInt((x + 6.5) * ska)
                    ry = CInt((y - 8.5) * ska)
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, rx, ry)
                End If
            Case 3
                rx = CInt((x + 1.0) * ska)
                ry = CInt((y - 5.0) * ska)
                r = CInt((x + 5.0) * ska)
                sz = ry
                objGrafika.DrawLine(PC11, rx, ry, r, sz)

                rx = r
                ry = sz
                r = CInt((x + 8.0) * ska)
                sz = CInt(y * ska)

                objGrafika.DrawLine(PC11, rx, ry, r, sz)

                rx = CInt((x + 1.0) * ska)
                ry = CInt((y - 10.0) * ska)
                objGrafika.DrawString(t, objCzcionka, drawBrush1, rx, ry)
                If t1 <> "" Then
                    rx = CInt((x + 2.5) * ska)
                    ry = CInt((y - 8.5) * ska)
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, rx, ry)
                End If
            Case 4
                rx = CInt((x + 5.0) * ska)
                ry = CInt((y - 5.0) * ska)
                r = CInt((x + 1.0) * ska)
                sz = ry
                objGrafika.DrawLine(PC11, rx, ry, r, sz)
                rx = r
                ry = sz
                r = CInt((x - 3.0) * ska)
                sz = CInt(y * ska)
                objGrafika.DrawLine(PC11, rx, ry, r, sz)

                rx = CInt((x + 3.0) * ska)
                ry = CInt((y - 10.0) * ska)
                objGrafika.DrawString(t, objCzcionka, drawBrush1, rx, ry)
                If t1 <> "" Then
                    rx = CInt((x + 4.5) * ska)
                    ry = CInt((y - 8.5) * ska)
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, rx, ry)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Copies the bitmap unscaled at the origin on every repaint, and does nothing while no is
    ''' True.
    ''' </summary>
    Private Sub Picture1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        If no = True Then Exit Sub
        'Rysuje zawartość obszaru rysowania na kontrolce Picture1.
        Dim objGrafikaCelu As System.Drawing.Graphics

        objGrafikaCelu = e.Graphics
        objGrafikaCelu.DrawImage(m_objObszarRysowania, 0, 0, m_objObszarRysowania.Width, m_objObszarRysowania.Height)

    End Sub

End Class
