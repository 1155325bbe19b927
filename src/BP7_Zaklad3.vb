''' <summary>
''' Dialog class that keeps some state in its own fields and the rest in shared values such as
''' AktPZ, Zakl_LP, TypPrzes, t_do_lacz and the connector results. Zmiana_podpZ refreshes everything
''' for the support number typed in TextBox1. btnAkcept then unlocks the connector choice. btnDalej
''' computes the fastener counts, may rewrite Geo.cfg and opens the results dialog.
''' </summary>
Public Class BP7_Zaklad3
    ''' <summary>
    ''' robS holds the layout key ("w1" to "w8", "w51", "w71") that Zmiana_podpZ picks and Rysowanko
    ''' draws. robSU, TextS and TextS1 hold language-dependent texts set in Load.
    ''' </summary>
    Dim robS, robSU, TextS, TextS1 As String
    ''' <summary>
    ''' GrupZ classifies the left/right TypPrzes pair inside Zmiana_podpZ and is reset to 0 on every
    ''' call, so it never carries over between supports.
    ''' </summary>
    Dim GrupZ As Integer = 0
    ''' <summary>
    ''' NrPl is the FreeFile number for Laczni1.txt. Wybr_lacz is the 1-based connector choice.
    ''' Licznik_wczyt counts accepted catalogue records, so it is also the last filled index of the
    ''' arrays below.
    ''' </summary>
    Dim NrPl, Wybr_lacz, Licznik_wczyt As Integer
    ''' <summary>
    ''' n_do is 0 or 1. It is added to the support number whenever TypPrzes and Zakl_LP are indexed
    ''' in Zmiana_podpZ, and it is set once in Load from TypPodp(1).
    ''' </summary>
    Dim n_do As Integer
    ''' <summary>
    ''' Wyroznik is given Ident together with po, fi and hbl, which the code then reads. po is
    ''' forced to 1 when podzia &lt; 0.999, fi is converted from degrees for the sine in btnDalej,
    ''' and hbl feeds Opty_Z and Mini_Z.
    ''' </summary>
    Dim po, fi, hbl As Single
    ''' <summary>
    ''' Numer_zaakcept(k) holds the catalogue Numer of the k-th accepted connector, where k is the
    ''' combo index plus one. Index 0 stays unused, so indices up to 110 are available.
    ''' </summary>
    Dim Numer_zaakcept(110) As Integer

    ''' <summary>
    ''' Parallel to Numer_zaakcept: tmin, tmax and Ile_t_lacz of the same accepted record. btnDalej
    ''' matches t1(k) against tminN to find where that connector's values start.
    ''' </summary>
    Dim t1(110), t2(110), Ile_t_laczz(110) As Single
    ''' <summary>
    ''' Nazwaz(k) is the "name (producer)" text shown in the combo; btnDalej copies it to NazwaWkr.
    ''' </summary>
    Dim Nazwaz(110) As String
    Dim Zmi_Z As String
    ''' <summary>
    ''' Rysowanko rebuilds this bitmap on every call and Picture1_Paint blits it. objGrafika is
    ''' disposed at the end of Rysowanko, so wym and wym_t only work while Rysowanko is running.
    ''' </summary>
    Dim m_objObszarRysowania As Bitmap
    Dim objGrafika As Graphics
    Dim rectGranice As Rectangle
    ''' <summary>
    ''' PC1 draws outlines and dimension lines, and wym resets its width to 2. PC11 draws thin
    ''' leader lines. PC21 to PC24 draw sheets 1 to 4; their widths are set per case in Rysowanko or
    ''' by sorts.
    ''' </summary>
    Dim PC1 As New Pen(Color.Black)
    Dim PC11 As New Pen(Color.Black)
    Dim PC2 As New Pen(Color.Brown)
    Dim PC21 As New Pen(Color.Brown)
    Dim PC22 As New Pen(Color.Brown)
    Dim PC23 As New Pen(Color.Brown)
    Dim PC24 As New Pen(Color.Brown)
    Dim objCzcionka As Font
    Dim objCzcionkam As Font
    ''' <summary>
    ''' drawBrush1 fills the blue labels and drawBrush2 fills the support block.
    ''' </summary>
    Dim drawBrush1 As New SolidBrush(Color.DodgerBlue)
    Dim drawBrush2 As New SolidBrush(Color.LightGray)
    Dim rectProstokat As Rectangle
    ''' <summary>
    ''' no stays True until the first Rysowanko finishes; while it is True, Paint returns early
    ''' because the bitmap does not exist yet.
    ''' </summary>
    Dim no As Boolean = True
    ''' <summary>
    ''' o1 to o4 are the vertical gaps, in drawing units, placed below sheets 1 to 4 when they are
    ''' stacked; sorts sets them from each sheet's thickness rank.
    ''' </summary>
    Dim o1, o2, o3, o4 As Single
    ''' <summary>
    ''' Np_l and Np_p are AktPZ and AktPZ+1, shown in lblIndex1/lblIndex2 and as the subscripts of
    ''' the L labels in the sketch. AktPZ_old is the last support that Zmiana_podpZ accepted; it is
    ''' used to restore TextBox1.
    ''' </summary>
    Dim Np_l, Np_p, AktPZ_old As Integer
    Dim fs As IO.FileStream
    ''' <summary>
    ''' Fields of the catalogue record currently being read from Laczni1.txt. fyb comes from StalWyb
    ''' in Load and must be at least fybmin for a record to be accepted.
    ''' </summary>
    Dim Ile_prop_lacz, Ile_t_lacz As Integer, fybmin, fyb As Integer
    Dim i, Numer As Integer
    Dim tmin, tmax As Single
    Dim Nazlacz, Producent, Robident As String
    ''' <summary>
    ''' Per-record flag; it starts True and any failed test clears it.
    ''' </summary>
    Dim AkceptL As Boolean
    ''' <summary>
    ''' Load sets the texts and fyb, derives n_do, then selects the first support so the labels,
    ''' sketch and combo are filled before the form shows.
    ''' </summary>
    Private Sub BP7_Zaklad3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The image index is the language number, so imlPrzyciski must keep its "next" images in
        ' positions 0 to 4 in language order.
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        Label1.Text = Msgtxt(39)
        Label2.Text = Ident & "   t = " & IdentGr & " mm"

        ' Jezyk values 0 to 4 choose the texts. Any other value leaves robSU, TextS, TextS1 and
        ' Zmi_Z unset.
        Select Case Jezyk
            Case 0
                Me.Text = "Połączenie zakładkowe II"
                robSU = "Łącznik użytkownika"
                TextS = "Nieprawidłowy numer podpory!"
                TextS1 = "Uwaga:"
                btnAkcept.Text = "Potwierdź"
                btnZ.Text = "Zmień Z"
                Zmi_Z = "Uwzględnić zmieniony zakład w analizie statycznej?"
            Case 1
                Me.Text = "Doubly overlapping joint II"
                robSU = "User's connector"
                TextS = "Incorrect support number!"
                TextS1 = "Attention:"
                btnAkcept.Text = "Accept"
                btnZ.Text = "Change Z"
                Zmi_Z = "Include the modified overlap in the structural analysis?"
            Case 2
                Me.Text = "Нахлёстка  II"
                robSU = "Другой сoeдинитель"
                TextS = "Неправильный номер опоры!"
                TextS1 = "Внимание:"
                btnAkcept.Text = "Подтверди"
                btnZ.Text = "Измени Z"
                Zmi_Z = "Включить пересмотренную установку в статический анализ?"
            Case 3
                Me.Text = "Toldásos kötés II"
                robSU = "Felhasználó kötőeleme"
                TextS = "Rossz támaszték száma!"
                TextS1 = "Vidgyáz:"
                btnAkcept.Text = "Jóváhagyást"
                btnZ.Text = "Változtásd Z-t"
                Zmi_Z = "Vigyelembe vegyünk megváltoztatot toldást a statikus elemzésbe?"
            Case 4
                Me.Text = "Přesahový spoj II"
                robSU = "Uživatelský spoj"
                TextS = "Neplatné číslo podpory!"
                TextS1 = "Pozor:"
                btnAkcept.Text = "Potvrdit"
                btnZ.Text = "Změnit Z"
                Zmi_Z = "Zohlednit změněný přesah ve statickém výpočtu?"
        End Select

        ' StalWyb 1 to 4 maps to the four fyb values. Any other value leaves fyb at 0 on a new
        ' form, and then every record with a positive fybmin is rejected.
        Select Case StalWyb
            Case 1
                fyb = 250
            Case 2
                fyb = 280
            Case 3
                fyb = 320
            Case 4
                fyb = 350
        End Select

        ' The offset n_do depends only on TypPodp(1), so it stays fixed for the whole dialog.
        If TypPodp(1) = 3 Then
            n_do = 1
        Else
            n_do = 0
        End If

        ' Setting TextBox1.Text fires TextChanged, which already runs Zmiana_podpZ; the explicit
        ' call below runs it a second time for the same support. AktPZ is set first so TextChanged
        ' saves a usable AktPZ_old. Example: ListaPZ(1) = 3 selects support 2.
        AktPZ_old = ListaPZ(1) - 1
        AktPZ = AktPZ_old
        TextBox1.Text = Format(ListaPZ(1) - 1, "#0")
        AktPZ = TextBox1.Text
        Zmiana_podpZ()

        ' lblb shows b with no decimals; unlike the other labels, it is set only once here.
        lblb.Text = Format(b, "###0") & " mm"

        ' The combo stays locked until btnAkcept confirms the support.
        cmbLaczniki.Enabled = False
    End Sub

    ''' <summary>
    ''' Shell with Wait = True blocks this form for up to 10000 ms while MBL.exe from the Styki
    ''' folder runs, then returns even if the program is still open.
    ''' </summary>
    Private Sub btnMBL_Click(sender As Object, e As EventArgs)
        Shell(Application.StartupPath & "\Styki\MBL.exe", AppWinStyle.NormalFocus, True, 10000)
    End Sub

    ''' <summary>
    ''' Empty text is ignored so the user can clear the box while typing. AktPZ_old is saved before
    ''' AktPZ changes so that a rejected number can be undone. Text that is not a number or not a
    ''' valid support index puts the last accepted support back and shows the support message.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text = "" Then Exit Sub
        AktPZ_old = AktPZ
        Dim nrPodp As Integer
        If Not Integer.TryParse(TextBox1.Text, nrPodp) OrElse nrPodp < 1 OrElse nrPodp >= UBound(TypPodp) Then
            TextBox1.Text = Format(AktPZ_old, "0")
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
            Exit Sub
        End If
        AktPZ = nrPodp
        Zmiana_podpZ()
    End Sub

    ''' <summary>
    ''' Validates the support, shows the values of L on both sides and the overlaps, and classifies
    ''' the sheet arrangement into PrzypadZak2 and robS. It also computes t_do_lacz, redraws the
    ''' sketch and rebuilds the connector list. btnDalej relies on all of these values.
    ''' </summary>
    Private Sub Zmiana_podpZ()
        ' Nosnosc collects the up to four thicknesses passed to Rysowanko; unused slots stay 0.
        Dim Nosnosc(4) As Single
        Dim tmp1 As Single
        ' Only supports with TypPodp(AktPZ+1) = 5 are accepted. Restoring TextBox1 re-enters
        ' TextChanged, which reruns this method for AktPZ_old, so the form returns to its previous
        ' state. Kontynuacja is cleared either way.
        If TypPodp(AktPZ + 1) <> 5 Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            TextBox1.Text = Format(AktPZ_old, "0")
            Kontynuacja = False
            Exit Sub
        End If

        AktPZ_old = AktPZ

        lblL1.Text = Format(L(AktPZ), "#####0") & " mm"
        lblL2.Text = Format(L(AktPZ + 1), "#####0") & " mm"

        ' The spans shown are numbered AktPZ and AktPZ+1; example: support 3 shows 3 and 4.
        Np_l = AktPZ
        Np_p = AktPZ + 1

        lblIndex1.Text = Np_l
        lblIndex2.Text = Np_p

        Wyroznik(Ident, po, fi, hbl)
        If podzia < 0.999 Then po = 1

        ' Zopt is recomputed on each call from hbl and the values of L on both sides. Zlok and
        ' ZlokP start at Zopt and may be replaced below by a stored pair.
        Zopt = Opty_Z(hbl, L(AktPZ), L(AktPZ + 1))
        Zlok = Zopt
        ZlokP = Zopt
        ' Zmin and Zmax are recomputed together with Zopt, so they always belong to the support
        ' now shown.
        Zmin = Mini_Z(hbl)
        Zmax = Maxi_Z()

        ' A positive Zakl_LP(1, ·) marks a stored left/right overlap pair for this support, while
        ' 0 means none, and then Zopt is used on both sides. Zlok becomes the smaller value and
        ' LPLP names its side. Example: ZlokL 600 and ZlokP 550 give Zlok 550 and "(P)"; equal
        ' values give "".
        If Zakl_LP(1, AktPZ + n_do) > 0 Then
            lblZ.Text = Format(Zakl_LP(1, AktPZ + n_do), "###0") & " mm"
            lblZp.Text = Format(Zakl_LP(2, AktPZ + n_do), "###0") & " mm"
            ZlokL = Zakl_LP(1, AktPZ + n_do)
            ZlokP = Zakl_LP(2, AktPZ + n_do)
            Zlok = ZlokL
            LPLP = "(L)"
            If ZlokP < Zlok Then
                Zlok = ZlokP
                LPLP = "(P)"
            End If
            If ZlokL = ZlokP Then LPLP = ""
        Else
            lblZ.Text = Format(Zopt, "###0") & " mm"
            lblZp.Text = Format(Zopt, "###0") & " mm"
            ZlokL = Zopt
            Zlok = Zopt
            ZlokP = Zopt
            LPLP = ""
        End If

        ' Visibility is reset to the two-sheet layout; the GrupZ cases below show the extra rows
        ' for t3 and t4.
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

        ' Zeroing t3L and t3P makes a side without a doubler read as 0. The tests below treat
        ' anything under 0.01 as absent.
        t3P = 0
        t3L = 0
        GrupZ = 0
        ' The left side, TypPrzes(AktPZ+n_do-1), gives t1A and possibly t3L. Case 4 assigns
        ' nothing, so t1A keeps the value left by the previous call.
        Select Case TypPrzes(AktPZ + n_do - 1)
            Case 1
                ' t=constans
                t1A = tt(Wybr_t_nr)
            Case 2
                ' t=varies
                t1A = tt(Nr_plus(AktPZ + n_do - 1))
            Case 3
                ' t2 select + doublers w s2
                t1A = tt(Wybr_t_nr)
                t3L = tt(Nr_doda(AktPZ + n_do - 1))
                GrupZ = 1
            Case 4
            Case 5
                ' t2=varies + doublers w s2
                t1A = tt(Nr_plus(AktPZ + n_do - 1))
                t3L = tt(Nr_doda(AktPZ + n_do - 1))
                GrupZ = 2
        End Select

        ' The right side, TypPrzes(AktPZ+n_do), gives t2B and possibly t3P. A right-side 3 raises
        ' GrupZ to 1 but never lowers a 2 set by a left-side 5.
        Select Case TypPrzes(AktPZ + n_do)
            Case 1
                ' t=constans
                t2B = tt(Wybr_t_nr)
            Case 2
                ' t=varies
                t2B = tt(Nr_plus(AktPZ + n_do))
            Case 3
                ' t2 select + doublers w s2
                t2B = tt(Wybr_t_nr)
                t3P = tt(Nr_doda(AktPZ + n_do))
                If GrupZ < 2 Then GrupZ = 1
            Case 4
            Case 5
                ' t2=varies + doublers w s2
                t2B = tt(Nr_plus(AktPZ + n_do))
                t3P = tt(Nr_doda(AktPZ + n_do))
                GrupZ = 2
        End Select
        ' These override the cases above: left 2 with right 3 gives 3, left 3 with right 2 gives
        ' 4, and left 3 with right 3 turns 1 into 2. Example: left 1 with right 3 stays at 1.
        If TypPrzes(AktPZ + n_do - 1) = 2 And TypPrzes(AktPZ + n_do) = 3 Then GrupZ = 3
        If TypPrzes(AktPZ + n_do - 1) = 3 And TypPrzes(AktPZ + n_do) = 2 Then GrupZ = 4
        If GrupZ = 1 Then
            If TypPrzes(AktPZ + n_do - 1) = 3 And TypPrzes(AktPZ + n_do) = 3 Then GrupZ = 2
        End If

        lblt1.Text = Format(t1A, "#0.00") & " mm"
        Nosnosc(1) = t1A
        lblt2.Text = Format(t2B, "#0.00") & " mm"
        Nosnosc(2) = t2B

        ' t_do_lacz starts as the thinner main sheet and is lowered by each doubler present. It
        ' then filters the catalogue. Example: t1A 0.75, t2B 1.0 and t3P 0.6 give 0.6.
        t_do_lacz = System.Math.Min(t1A, t2B)
        Select Case GrupZ
            Case 0
                '"t=const" & "t=const"
                tmp1 = t1A - t2B
                ' A ±0.01 band counts as equal thickness. Example: t1A 0.75 and t2B 0.80 give
                ' -0.05, so the layout is "w3". A difference inside the band gives "w1", and the
                ' t2 row is hidden because one value describes both sheets.
                If tmp1 < -0.01F Then
                    robS = "w3"
                    PrzypadZak2 = 3
                    lblt2.Visible = True
                    Label8.Visible = True
                    lblIndex4.Visible = True
                    lblIndex3.Visible = True
                ElseIf tmp1 > 0.01F Then
                    robS = "w2"
                    PrzypadZak2 = 2
                    lblt2.Visible = True
                    Label8.Visible = True
                    lblIndex4.Visible = True
                    lblIndex3.Visible = True
                Else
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

            ' With GrupZ 1, only one side carries a doubler, and the zero t3 shows which side
            ' lacks it.
            Case 1
                '"t=const" & t3:"t=var"

                lblt3.Visible = True
                Label10.Visible = True
                Label11.Visible = True
                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False

                ' t3L is absent, so the doubler is on the right. The left type chooses case 4 or
                ' 5; any other left type leaves PrzypadZak2 and robS from the previous call.
                If t3L < 0.01 Then
                    Select Case TypPrzes(AktPZ + n_do - 1)
                        Case 1
                            PrzypadZak2 = 4
                            robS = "w4"
                        Case 2
                            PrzypadZak2 = 5
                            robS = "w5"
                    End Select

                    lblt3.Text = Format(t3P, "#0.00") & " mm"
                    Nosnosc(3) = t3P
                    t_do_lacz = System.Math.Min(t_do_lacz, t3P)
                End If

                ' t3P is absent, so the doubler is on the left. The right type chooses case 6 or
                ' 7, and the t3 row shows t3L.
                If t3P < 0.01 Then
                    Select Case TypPrzes(AktPZ + n_do)
                        Case 1
                            PrzypadZak2 = 6
                            robS = "w6"
                        Case 2
                            PrzypadZak2 = 7
                            robS = "w7"
                    End Select
                    lblt3.Text = Format(t3L, "#0.00") & " mm"
                    Nosnosc(3) = t3L
                    t_do_lacz = System.Math.Min(t_do_lacz, t3L)
                End If

                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False

            ' Both sides are of the varying type. With both doublers present, the layout is "w8"
            ' and both extra rows are shown.
            Case 2
                '"t1,t2: t=var"
                PrzypadZak2 = 8
                robS = "w8"

                If t3L > 0.01 And t3P > 0.01 Then
                    lblt3.Text = Format(t3L, "#0.00") & " mm"
                    Nosnosc(3) = t3L
                    lblt4.Text = Format(t3P, "#0.00") & " mm"
                    Nosnosc(4) = t3P
                    t_do_lacz = System.Math.Min(t_do_lacz, t3P)
                    t_do_lacz = System.Math.Min(t_do_lacz, t3L)
                    lblt3.Visible = True
                    Label10.Visible = True
                    Label11.Visible = True
                    lblt4.Visible = True
                    Label12.Visible = True
                    Label13.Visible = True
                Else
                    ' If one doubler is missing, its value becomes 0, and robS and PrzypadZak2 are
                    ' set in the pairs "w71"/51 and "w51"/71. The sketch follows robS and the
                    ' fastener count follows PrzypadZak2.
                    If t3L < 0.01 Then
                        t3L = 0
                        robS = "w71"
                        PrzypadZak2 = 51
                    Else
                        lblt3.Text = Format(t3L, "#0.00") & " mm"
                        Nosnosc(3) = t3L
                        lblt3.Visible = True
                        Label10.Visible = True
                        Label11.Visible = True
                        t_do_lacz = System.Math.Min(t_do_lacz, t3L)
                    End If
                    If t3P < 0.01 Then
                        t3P = 0
                        robS = "w51"
                        PrzypadZak2 = 71
                    Else
                        lblt4.Text = Format(t3P, "#0.00") & " mm"
                        ' A present t3P goes into Nosnosc(3), so the sketch receives it as its
                        ' third thickness even though lblt4 displays it.
                        Nosnosc(3) = t3P
                        lblt4.Visible = True
                        Label12.Visible = True
                        Label13.Visible = True
                        t_do_lacz = System.Math.Min(t_do_lacz, t3P)
                    End If
                End If

            ' Left 2 with right 3: t3P can lower t_do_lacz.
            Case 3
                '"t2 select + doublers w s2"

                PrzypadZak2 = 5
                robS = "w5"

                lblt3.Text = Format(t3P, "#0.00") & " mm"
                Nosnosc(3) = t3P

                t_do_lacz = System.Math.Min(t_do_lacz, t3P)

                lblt3.Visible = True
                Label10.Visible = True
                Label11.Visible = True
                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False

            ' Left 3 with right 2: t3L can lower t_do_lacz, and only the t3 row is shown.
            Case 4
                '"t2=varies + doublers w s2"
                PrzypadZak2 = 7
                robS = "w7"

                lblt3.Text = Format(t3L, "#0.00") & " mm"
                Nosnosc(3) = t3L
                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False

                t_do_lacz = System.Math.Min(t_do_lacz, t3L)

                lblt3.Visible = True
                Label10.Visible = True
                Label11.Visible = True
                lblt4.Visible = False
                Label12.Visible = False
                Label13.Visible = False
        End Select

        ' The sketch is drawn before the combo is refilled; both depend only on the values fixed
        ' above.
        Rysowanko(Nosnosc(1), Nosnosc(2), Nosnosc(3), Nosnosc(4), robS)

        ' The combo is rebuilt on every call because the acceptance test depends on t_do_lacz,
        ' which changes with the support.
        Licznik_wczyt = 0
        cmbLaczniki.Items.Clear()

        NrPl = FreeFile()
        ' Laczni1.txt starts with a record count. Each record gives Numer, a name line read whole
        ' with LineInput (so it may contain commas), then tmin, tmax, fybmin, Ile_t_lacz and
        ' Producent.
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

            ' A record is kept only when fyb ≥ fybmin and tmin ≤ t_do_lacz ≤ tmax. Example:
            ' t_do_lacz 0.6, tmin 0.5, tmax 1.5, fybmin 280 and fyb 320 pass all three tests.
            If fyb < fybmin Then AkceptL = False
            If t_do_lacz < tmin Then AkceptL = False
            If t_do_lacz > tmax Then AkceptL = False

            If AkceptL = True Then
                Robident = Nazlacz & "     (" & Producent & ")"
                cmbLaczniki.Items.Add(Robident)
                ' The counter is incremented before storing, so arrays are filled from index 1 and
                ' index k matches combo position k-1.
                Licznik_wczyt = Licznik_wczyt + 1
                Numer_zaakcept(Licznik_wczyt) = Numer
                t1(Licznik_wczyt) = tmin
                t2(Licznik_wczyt) = tmax
                Ile_t_laczz(Licznik_wczyt) = Ile_t_lacz
                Nazwaz(Licznik_wczyt) = Robident
            End If
        Next i

        FileClose(NrPl)
        ' The user's connector is always the last item, so btnDalej recognises it as Wybr_lacz =
        ' Items.Count.
        cmbLaczniki.Items.Add(robSU)
        ' Items(0) always exists because robSU was just added. With no accepted record, the user's
        ' connector text is shown.
        cmbLaczniki.Text = cmbLaczniki.Items(0).ToString
        ' Every refresh locks btnDalej again, so a new support must be confirmed with btnAkcept
        ' before calculating.
        btnDalej.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes without writing anything; shared values set by Zmiana_podpZ remain as they are.
    ''' </summary>
    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Looks up the connector's values, computes the counts Ile_wkr and Ile_wkr2, may store a
    ''' changed overlap, then shows the results dialog.
    ''' </summary>
    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        ' The local b, tmin and tmax are integer indices into tminN and wytrz. Inside this method
        ' they hide the class fields tmin and tmax and the shared b.
        Dim b, tmin, tmax As Integer
        Dim t_do_lacz_zap As Single = t_do_lacz
        Dim jj, kk, j, d, g, temax As Integer
        Dim temins, Npodp As Single
        Dim tminN(16), tmaxN(16), wytrz(16), nos, tminNs, tmaxNs, nos2 As Single
        Dim ss, kom1, kom2, StrText As String
        Dim Zgoda, rys1, rys2 As Boolean

        Zgoda = True
        ' Jezyk outside 0 to 4 leaves StrText as Nothing for the message below.
        Select Case Jezyk
            Case 0
                StrText = "Liczba wkrętów > 4 !"
            Case 1
                StrText = "Connectors number > 4 !"
            Case 2
                StrText = "Число винтов > 4 !"
            Case 3
                StrText = "Összekötök száma > 4 !"
            Case 4
                StrText = "Počet spojovací prvků > 4 !"
        End Select
        AktPZ = TextBox1.Text

        ' tminN is an ascending 16-entry table; a value's position is the index used for wytrz.
        tminN(1) = 0.4
        tminN(2) = 0.5
        tminN(3) = 0.55
        tminN(4) = 0.6
        tminN(5) = 0.63
        tminN(6) = 0.7
        tminN(7) = 0.75
        tminN(8) = 0.8
        tminN(9) = 0.88
        tminN(10) = 0.9
        tminN(11) = 1.0
        tminN(12) = 1.1
        tminN(13) = 1.13
        tminN(14) = 1.15
        tminN(15) = 1.25
        tminN(16) = 1.5

        Wyroznik(Ident, po, fi, hbl)
        If podzia < 0.999 Then po = 1

        AktPZ = TextBox1.Text
        ' SelectedIndex -1 (no item picked) gives 0, which is forced to 1, the first combo entry.
        ' A value below Items.Count is a catalogue connector; a value equal to it is the user's
        ' connector.
        Wybr_lacz = cmbLaczniki.SelectedIndex + 1
        If Wybr_lacz = 0 Then Wybr_lacz = 1
        If Wybr_lacz < cmbLaczniki.Items.Count Then
            ' Finds the table index of the connector's tmin. If nothing matches exactly, tmin
            ' stays 0.
            For b = 1 To 16
                If t1(Wybr_lacz) = tminN(b) Then
                    tmin = b
                    Exit For
                End If
            Next b

            ' Example: tmin 0.55 is index 3; with Ile_t_lacz 5, tmax = 7, so wytrz(3) to wytrz(7)
            ' are read.
            tmax = tmin + Ile_t_laczz(Wybr_lacz) - 1

            ' File number 1 is hard-coded, so no other file may hold that number while this runs.
            FileOpen(1, Application.StartupPath & "\Styki\Laczni2.txt", OpenMode.Input)

            ' szukanie rekordu nosnosci
            jj = Numer_zaakcept(Wybr_lacz) - 1
            ' Numer-1 lines are read and discarded to reach the connector's record, then temax
            ' and the consecutive values for indices tmin to tmax. Example: Numer 4 skips 3
            ' lines.
            b = 1
            Do While b <= jj
                LineInput(1)
                b = b + 1
            Loop
            Input(1, temax)

            For b = tmin To tmax
                Input(1, wytrz(b))
            Next

            FileClose(1)

            ' 1.2 is not in tminN, so it is sent straight to index 14. Other values need an exact
            ' match between tmin and tmax; without one, g keeps its earlier value, which is 0 at
            ' the start.
            If t_do_lacz = 1.2F Then
                g = 14
            Else
                For b = tmin To tmax
                    If t_do_lacz = tminN(b) Then
                        g = b
                        Exit For
                    End If
                Next b
            End If

            ' Nos_lacz and NazwaWkr are shared results also read by the results dialog.
            Nos_lacz = wytrz(g)
            NazwaWkr = Nazwaz(Wybr_lacz)
        Else
            ' For the user's connector, no file lookup happens; Nos_lacz and the other shared
            ' values are whatever they hold after BP7_LaczniU closes.
            BP7_LaczniU.ShowDialog()
            If Not Kontynuacja Then Exit Sub
            ' Its capacity, given for t_do_lacz, stands for every thickness below.
            For b = 0 To 16 : wytrz(b) = Nos_lacz : Next b
        End If

        ' The lever arm starts at Zlok minus 30 and is later shortened to Zlok minus 55, so Zlok
        ' must exceed 55 for both arms to be positive.
        A_ram = Zlok - 30
        ' MomZak is column 5 at row PW(AktPZ). SipZak1 is the larger magnitude of column 3 in the
        ' previous row and column 4 in this row.
        MomZak = MG_SW(PW(AktPZ), 5)
        SipZak1 = System.Math.Max(System.Math.Abs(MG_SW(PW(AktPZ) - 1, 3)), System.Math.Abs(MG_SW(PW(AktPZ), 4)))

        ' Example: |MomZak| 2.0, Zlok 530 and A_ram 500 give 2.0 / 1.0 = 2.0, and SipZak1 is added
        ' to that.
        Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1

        ' Divides by the degrees-per-radian constant to get radians. SinFi must be non-zero,
        ' because every count below divides by it.
        Dim SinFi As Single = System.Math.Sin(fi / 57.29577951301523)

        ' The count formula is the same in each case; they differ in how Nos_lacz is built from
        ' the thicknesses.
        Select Case PrzypadZak2
            Case 1, 2, 3
                ' t3=0

                Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * SinFi)))
                ' Int(0.99 + x) rounds up unless the fraction is 0.01 or less: x = 2.005 gives 2,
                ' x = 2.02 gives 3. A 0 becomes 1, so the second pass always runs here.
                If Ile_wkr = 0 Then Ile_wkr = 1
                If Ile_wkr >= 1 Then
                    ' The second pass uses the arm shortened by 25, which raises Nuc(1). Example:
                    ' Zlok 530 moves from 500 to 475. The result is never below 2.
                    A_ram = Zlok - 55
                    Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1

                    Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * SinFi)))
                    If Ile_wkr < 2 Then Ile_wkr = 2
                End If
                ' naddatkowa nosnosc jesli nie ma wewnetrznego pasa
                Nuc(2) = System.Math.Abs(System.Math.Min(System.Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), System.Math.Abs(MG_SW(PW(AktPZ), 3))) - ((0.5) * (System.Math.Abs(MG_SW(PW(AktPZ) - 1, 4)) + System.Math.Abs(MG_SW(PW(AktPZ), 3)))))
                ' Nuc(2) = |min(a,b) - (a+b)/2|, where a and b are the two magnitudes, which
                ' equals half their difference. Example: a 3 and b 5 give |3 - 4| = 1. At least
                ' one fastener is kept.
                Ile_wkr2 = Int(0.99 + (Nuc(2) * po / (Nos_lacz * 2 * SinFi)))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1
            ' Nos_lacz2 keeps the value found for t_do_lacz. For catalogue connectors, Nos_lacz is
            ' then replaced by the value for t1A.
            Case 4, 6
                ' t3=varies
                A_ram = Zlok - 30
                Nos_lacz2 = Nos_lacz

                If t1A = 1.2F Then
                    g = 14
                Else
                    ' A thickness at or above the connector's highest table entry uses tmax. A
                    ' thinner one is searched by exact equality over the whole table, and without
                    ' a match g keeps its previous value.
                    If tminN(tmax) <= t1A Then
                        g = tmax
                    Else
                        For b = 1 To 16
                            If tminN(b) = t1A Then
                                g = b
                                Exit For
                            End If
                        Next b
                    End If
                End If

                ' jedziemy z tym koksem od prawej
                If Wybr_lacz < cmbLaczniki.Items.Count Then Nos_lacz = wytrz(g)

                If PrzypadZak2 = 4 Then
                    Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1
                Else
                    Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1
                End If

                Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * SinFi)))
                ' There is no raise from 0 to 1 here: a first-pass count of 0 skips the second
                ' pass and stays 0.
                If Ile_wkr >= 1 Then
                    A_ram = Zlok - 55
                    If PrzypadZak2 = 4 Then
                        Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1
                    Else
                        Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1
                    End If

                    Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * SinFi)))
                    If Ile_wkr < 2 Then Ile_wkr = 2
                End If
                ' naddatkowa nosnosc jesli nie ma wewnetrznego pasa
                Nuc(2) = System.Math.Abs(System.Math.Min(System.Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), System.Math.Abs(MG_SW(PW(AktPZ), 3))) - ((0.5) * (System.Math.Abs(MG_SW(PW(AktPZ) - 1, 4)) + System.Math.Abs(MG_SW(PW(AktPZ), 3)))))
                Ile_wkr2 = Int(0.99 + (Nuc(2) * po / (Nos_lacz * 2 * SinFi)))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1
            ' Nos_lacz3 keeps the first value. Nos_lacz1 (for t1A) and Nos_lacz2 (for t2B) are
            ' looked up, but the count below still uses the unchanged Nos_lacz.
            Case 5
                ' t3: t=var
                A_ram = Zlok - 30
                Nos_lacz3 = Nos_lacz
                If t1A = 1.2F Then
                    g = 14
                Else
                    If tminN(tmax) <= t1A Then                    ' warunek ten spowoduje szukanie elementu od razu tam gdzie skonczy sie w poprzednim szukaniu
                        g = tmax
                    Else
                        For b = 1 To 16
                            If tminN(b) = t1A Then
                                g = b
                                Exit For
                            End If
                        Next b
                    End If
                End If
                Nos_lacz1 = wytrz(g)

                If t2B = 1.2F Then
                    g = 14
                Else
                    If tminN(tmax) <= t2B Then                   ' warunek ten spowoduje szukanie elementu od razu tam gdzie skonczy sie w poprzednim szukaniu
                        g = tmax
                    Else
                        For b = 1 To 16
                            If tminN(b) = t2B Then
                                g = b
                                Exit For
                            End If
                        Next b
                    End If
                End If
                Nos_lacz2 = wytrz(g)

                Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1

                Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1

                Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * SinFi)))
                If Ile_wkr = 0 Then Ile_wkr = 1
                If Ile_wkr >= 1 Then
                    A_ram = Zlok - 55
                    Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1
                    Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * SinFi)))
                    If Ile_wkr < 2 Then Ile_wkr = 2
                End If

                ' naddatkowa nosnosc jesli nie ma wewnetrznego pasa
                Nuc(2) = System.Math.Abs(System.Math.Min(System.Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), System.Math.Abs(MG_SW(PW(AktPZ), 3))) - ((0.5) * (System.Math.Abs(MG_SW(PW(AktPZ) - 1, 4)) + System.Math.Abs(MG_SW(PW(AktPZ), 3)))))
                Ile_wkr2 = Int(0.99 + (Nuc(2) * po / (Nos_lacz * 2 * SinFi)))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1
            ' Nos_lacz3 keeps the first value; Nos_lacz2 is looked up for t1A and Nos_lacz1 for
            ' t2B.
            Case 7
                ' t1,t2: t=var

                ' t3: t=var
                A_ram = Zlok - 30
                Nos_lacz3 = Nos_lacz
                If t1A = 1.2F Then
                    g = 14
                Else
                    If tminN(tmax) <= t1A Then                    ' warunek ten spowoduje szukanie elementu od razu tam gdzie skonczy sie w poprzednim szukaniu
                        g = tmax
                    Else
                        For b = 1 To 16
                            If tminN(b) = t1A Then
                                g = b
                                Exit For
                            End If
                        Next b
                    End If
                End If
                Nos_lacz2 = wytrz(g)

                If t2B = 1.2F Then
                    g = 14
                Else
                    If tminN(tmax) <= t2B Then                   ' warunek ten spowoduje szukanie elementu od razu tam gdzie skonczy sie w poprzednim szukaniu
                        g = tmax
                    Else
                        For b = 1 To 16
                            If tminN(b) = t2B Then
                                g = b
                                Exit For
                            End If
                        Next b
                    End If
                End If
                Nos_lacz1 = wytrz(g)

                Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1

                ' The weaker of the single sheet and the two stacked ones governs. Example:
                ' min(1.0, 0.6 + 0.5) = 1.0.
                Nos_lacz = System.Math.Min(Nos_lacz1, Nos_lacz2 + Nos_lacz3)

                ' policzenie liczby wkrętów najpierw z wolnym t3
                Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * SinFi)))
                If Ile_wkr >= 1 Then
                    A_ram = Zlok - 55
                    Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1
                    Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * SinFi)))
                    If Ile_wkr < 2 Then Ile_wkr = 2
                End If
                ' naddatkowa nosnosc jesli nie ma wewnetrznego pasa
                Nuc(2) = System.Math.Abs(System.Math.Min(System.Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), System.Math.Abs(MG_SW(PW(AktPZ), 3))) - ((0.5) * (System.Math.Abs(MG_SW(PW(AktPZ) - 1, 4)) + System.Math.Abs(MG_SW(PW(AktPZ), 3)))))
                Ile_wkr2 = Int(0.99 + (Nuc(2) * po / (Nos_lacz * 2 * SinFi)))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1
            Case 8, 51, 71
                ' t3=1,t2=var,t1=var
                ' t3, t1, t2 select
                A_ram = Zlok - 30

                ' Takes the thinner doubler, or the one present if the other is below 0.01. This
                ' overwrites the shared t_do_lacz, which ends up holding the thicker doubler unless a
                ' count above 4 puts it back.
                t_do_lacz = System.Math.Min(t3L, t3P)
                t_do_lacz = System.Math.Min(t3L, t3P)
                If t3L < 0.01 Then t_do_lacz = t3P
                If t3P < 0.01 Then t_do_lacz = t3L

                If t_do_lacz = 1.2F Then
                    g = 14
                Else
                    If tminN(tmax) <= t_do_lacz Then                   ' warunek ten spowoduje szukanie elementu od razu tam gdzie skonczy sie w poprzednim szukaniu
                        g = tmax
                    Else
                        For b = 1 To 16
                            If tminN(b) = t_do_lacz Then
                                g = b
                                Exit For
                            End If
                        Next b
                    End If
                End If
                Nos_lacz3 = wytrz(g)

                t_do_lacz = System.Math.Max(t3L, t3P)

                If t_do_lacz = 1.2F Then
                    g = 14
                Else
                    If tminN(tmax) <= t_do_lacz Then                  ' warunek ten spowoduje szukanie elementu od razu tam gdzie skonczy sie w poprzednim szukaniu
                        g = tmax
                    Else
                        For b = 1 To 16
                            If tminN(b) = t_do_lacz Then
                                g = b
                                Exit For
                            End If
                        Next b
                    End If
                End If
                Nos_lacz2 = wytrz(g)

                If t1A = 1.2F Then
                    g = 14
                Else
                    If tminN(tmax) <= t1A Then                    ' warunek ten spowoduje szukanie elementu od razu tam gdzie skonczy sie w poprzednim szukaniu
                        g = tmax
                    Else
                        For b = 1 To 16
                            If tminN(b) = t1A Then
                                g = b
                                Exit For
                            End If
                        Next b
                    End If
                End If
                Nos_lacz1 = wytrz(g)

                ' Equal to Nos_lacz1 + min(Nos_lacz2, Nos_lacz3). Example: 1.0, 0.8 and 0.6 give
                ' min(1.8, 1.6) = 1.6.
                Nos_lacz = System.Math.Min(Nos_lacz1 + Nos_lacz2, Nos_lacz1 + Nos_lacz3)

                Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1

                Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * SinFi)))
                If Ile_wkr >= 1 Then
                    A_ram = Zlok - 55
                    Nuc(1) = ((System.Math.Abs(MomZak)) / (0.002 * A_ram)) + SipZak1
                    Ile_wkr = Int(0.99 + (Nuc(1) * po / (Nos_lacz * 2 * SinFi)))
                    If Ile_wkr < 2 Then Ile_wkr = 2
                End If
                ' naddatkowa nosnosc jesli nie ma wewnetrznego pasa
                Nuc(2) = System.Math.Abs(System.Math.Min(System.Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), System.Math.Abs(MG_SW(PW(AktPZ), 3))) - ((0.5) * (System.Math.Abs(MG_SW(PW(AktPZ) - 1, 4)) + System.Math.Abs(MG_SW(PW(AktPZ), 3)))))
                Ile_wkr2 = Int(0.99 + (Nuc(2) * po / (Nos_lacz * 2 * SinFi)))
                If Ile_wkr2 = 0 Then Ile_wkr2 = 1

            ' Any other PrzypadZak2 leaves Ile_wkr and Ile_wkr2 at whatever they held before.
            Case Else
        End Select

        ' More than 4 on either count stops here: a message is shown, nothing is saved and the
        ' dialog stays open.
        If Ile_wkr > 4 Or Ile_wkr2 > 4 Then
            t_do_lacz = t_do_lacz_zap
            Dim result As Integer = MsgBox(StrText, vbCritical, UwagaS)
            Exit Sub
        Else
            Dim powtor As MsgBoxResult
            Dim Zgoda3 As Boolean = False

            ' Overlap storage is considered only when BP761 is set; otherwise the results open
            ' without asking.
            If BP761 = True Then
                If Zakl_LP(1, AktPZ + n_do) > 0 Then 'jesli byla ustawiona optymalizacja zakladu Z, zapytalnik
                    ' With a stored pair, the question appears only when the current values differ
                    ' from it. A Yes with both sides equal to Zopt stores 0, which Zmiana_podpZ
                    ' reads as "use Zopt".
                    If (ZlokL <> Zakl_LP(1, AktPZ + n_do)) Or (ZlokP <> Zakl_LP(2, AktPZ + n_do)) Then
                        powtor = MsgBox(Zmi_Z, MsgBoxStyle.Information + MsgBoxStyle.YesNo, TextS1)
                        If powtor = MsgBoxResult.Yes Then
                            Zgoda3 = True
                            If ZlokL = Zopt And ZlokP = Zopt Then
                                Zakl_LP(1, AktPZ + n_do) = 0.0
                                Zakl_LP(2, AktPZ + n_do) = 0.0
                            Else
                                Zakl_LP(1, AktPZ + n_do) = ZlokL
                                Zakl_LP(2, AktPZ + n_do) = ZlokP
                            End If
                        End If
                    End If
                Else ' ale gdy nie byla - zapytalnik
                    ' Without a stored pair, the question appears only when either side differs
                    ' from Zopt.
                    If (ZlokL <> Zopt) Or (ZlokP <> Zopt) Then
                        powtor = MsgBox(Zmi_Z, MsgBoxStyle.Information + MsgBoxStyle.YesNo, TextS1)
                        If powtor = MsgBoxResult.Yes Then
                            Zgoda3 = True
                            Zakl_LP(1, AktPZ + n_do) = ZlokL
                            Zakl_LP(2, AktPZ + n_do) = ZlokP
                        End If
                    End If
                End If
            End If


            ' Geo.cfg is rewritten in full, since Output mode truncates it, and only after a Yes.
            ' It always gets a count line, 8 member lines, 9 support lines and 8 index lines,
            ' whatever Ile_L holds.
            If Zgoda3 = True Then
                FileOpen(1, Application.StartupPath & "\Configs\Geo.cfg", OpenMode.Output)
                PrintLine(1, Format(Ile_L, ""), "Liczba_pretow")
                For d = 1 To 8
                    PrintLine(1, Format(L(d), ""), Format(TypPrzes(d), ""), Format(Jy(d), "####0.00"), "L" & Format(d, ""))
                Next d
                For d = 1 To 9
                    ' A support with a stored pair is written as one space-separated string with
                    ' both overlaps rounded by "0". Other supports get the type and tag separated
                    ' by a print zone.
                    If Zakl_LP(1, d) > 0 Then
                        PrintLine(1, Format(TypPodp(d), "") & "   " & Format(Zakl_LP(1, d), "0") & "    " & Format(Zakl_LP(2, d), "0") & "    P" & Format(d, ""))
                    Else
                        PrintLine(1, Format(TypPodp(d), ""), "P" & Format(d, ""))
                    End If
                Next d
                For d = 1 To 8
                    PrintLine(1, Format(Nr_plus(d), ""), Format(Nr_doda(d), ""), Format(TypSzcze(d), ""))
                Next
                FileClose(1)
            End If
            ' SipZak2 and Nr_podp_Uc pass Nuc(2) and the support to the results dialog. This form
            ' closes only after that modal dialog returns.
            SipZak2 = Nuc(2) 'moment "wymruczany" i poprz. siły
            Nr_podp_Uc = AktPZ

            BP7_Wyniki_Za2.ShowDialog()
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Empty text shows the error and keeps the old state. Otherwise the typed support is
    ''' recomputed, the same way TextChanged does it.
    ''' </summary>
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        If TextBox1.Text = "" Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
            Exit Sub
        Else
            AktPZ = TextBox1.Text
            Zmiana_podpZ()
        End If
    End Sub
    ''' <summary>
    ''' Same logic as LostFocus: empty text is rejected, and anything else recomputes the support.
    ''' </summary>
    Private Sub btnOdswiez_MouseWheel(sender As Object, e As MouseEventArgs)
        If TextBox1.Text = "" Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
            Exit Sub
        Else
            AktPZ = TextBox1.Text
            Zmiana_podpZ()
        End If
    End Sub
    ''' <summary>
    ''' Only unlocks the combo and btnDalej and does not recompute, so it relies on Zmiana_podpZ
    ''' having already run for this text.
    ''' </summary>
    Private Sub btnAkcept_Click(sender As Object, e As EventArgs) Handles btnAkcept.Click
        If TextBox1.Text = "" Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
            Exit Sub
        Else
            AktPZ = TextBox1.Text
            btnDalej.Enabled = True
            cmbLaczniki.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' After BP7_ZmianaZZ closes, the labels are reloaded from ZlokL and ZlokP with general
    ''' formatting, so decimals are kept.
    ''' </summary>
    Private Sub btnZ_Click(sender As Object, e As EventArgs) Handles btnZ.Click
        BP7_ZmianaZZ.ShowDialog()
        lblZ.Text = Format(ZlokL, "") & " mm"
        lblZp.Text = Format(ZlokP, "") & " mm"
    End Sub
    ''' <summary>
    ''' Draws in a space 65 units wide, scaled by skala. Coordinates are stored in Integer
    ''' variables, so each scaled value is rounded. The parameters t1 and t2 hide the class arrays
    ''' of the same names.
    ''' </summary>
    Private Sub Rysowanko(ByVal t1 As Single, ByVal t2 As Single, ByVal t3 As Single, ByVal t4 As Single, ByVal ww As String)
        Dim w, h As Integer
        Dim ss, spz As String
        Dim t(4), gr(4), odl(4) As Single
        Dim nr(4) As Integer
        Dim skala As Single
        Dim o, p, r, s As Single
        Dim zak As Boolean
        Dim otw(4) As Single

        w = PictureBox1.Width
        h = PictureBox1.Height

        ' A new bitmap the size of PictureBox1 is made on each call, so the sketch always fills
        ' the box.
        If m_objObszarRysowania IsNot Nothing Then m_objObszarRysowania.Dispose()
        m_objObszarRysowania = New Bitmap(w, h, Imaging.PixelFormat.Format32bppArgb)
        If objCzcionka IsNot Nothing Then objCzcionka.Dispose()
        If objCzcionkam IsNot Nothing Then objCzcionkam.Dispose()
        objCzcionka = New Font("Times New Roman", 18, FontStyle.Bold)
        objCzcionkam = New Font("Times New Roman", 14, FontStyle.Bold)

        ' Lookup tables for sorts: thickness ranks 1 to 4 map to pen widths 4, 6, 8 and 10 and to
        ' gaps 1.5, 1.5, 2 and 2 units.
        gr(1) = 4 : gr(2) = 6 : gr(3) = 8 : gr(4) = 10
        odl(1) = 1.5 : odl(2) = 1.5 : odl(3) = 2 : odl(4) = 2

        objGrafika = Graphics.FromImage(m_objObszarRysowania)
        objGrafika.Clear(SystemColors.ButtonHighlight)

        rectGranice = New Rectangle(0, 0, m_objObszarRysowania.Width, _
                    m_objObszarRysowania.Height)

        rectGranice.Inflate(-2, -2)
        objGrafika.DrawRectangle(Pens.Orange, rectGranice)
        objGrafika.Dispose()
        objGrafika = Graphics.FromImage(m_objObszarRysowania)

        ss = Application.StartupPath

        ' Example: a 380 px wide box gives skala ≈ 5.85, so x = 30 falls at about 175 px.
        skala = w / 65
        ' Every "w" key shows the two-sided overlap dimension drawn below.
        zak = Mid(ww, 1, 1) = "w"

        PC1.Width = 3
        ' y = 21 is the base level of the sheets; each further sheet is drawn at a smaller y, that
        ' is, higher on screen.
        Dim y As Single = 21

        Dim x1, y1, x2, y2 As Integer
        Dim x As Double = 30
        x1 = x * skala
        y1 = y * skala
        x2 = 35.0 * skala : y2 = y1
        ' The grey block spans x 30 to 35 and y 21 to 25, between the two thick verticals drawn
        ' next.
        objGrafika.FillRectangle(drawBrush2, New Rectangle(x1, y1, 5.0 * skala, 4.0 * skala))
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)
        x1 = x * skala
        y1 = y * skala
        x2 = x1 : y2 = 25 * skala
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)

        x1 = 35.0 * skala
        y1 = y * skala
        x2 = x1 : y2 = 25 * skala
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)
        PC1.Width = 2
        PC11.Width = 2
        x1 = 29.0 * skala
        y1 = 32.0 * skala
        x2 = 36.0 * skala : y2 = y1
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)
        ' Ticks at 30 and 35 frame the "b" label. The tick at 32.4 sits on the lower line, and the
        ' line at y = 37 carries the L labels with Np_l and Np_p.
        wym(30, 29.5, skala)
        wym(35, 29.5, skala)
        wym(32.4, 34.5, skala)

        x1 = 2.5 * skala
        y1 = 37.0 * skala
        x2 = 62.5 * skala : y2 = 37.0 * skala
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)

        x1 = 31.0 * skala
        y1 = 27.5 * skala
        objGrafika.DrawString("b", objCzcionka, drawBrush1, x1, y1)

        x1 = 5.0 * skala
        y1 = 32.0 * skala
        objGrafika.DrawString("L", objCzcionka, drawBrush1, x1, y1)

        x1 = 8.0 * skala
        y1 = 33.0 * skala
        objGrafika.DrawString(Format(Np_l, "0"), objCzcionkam, drawBrush1, x1, y1)
        x1 = 55.0 * skala
        y1 = 32.0 * skala
        objGrafika.DrawString("L", objCzcionka, drawBrush1, x1, y1)

        x1 = 58.0 * skala
        y1 = 33.0 * skala
        objGrafika.DrawString(Format(Np_p, "0"), objCzcionkam, drawBrush1, x1, y1)

        ' p is the height of the overlap dimension line; layouts with more sheets use a smaller p,
        ' so the line clears the stack. An unlisted key leaves p at 0.
        Select Case ww
            Case "w1", "w2", "w3"
                p = 13
            Case "w4", "w5"
                p = 12
            Case "w6", "w7"
                p = 12
            Case "w51", "w71"
                p = 12
            Case "w8"
                p = 10
            Case "u1", "u2", "u3"
                p = 13
            Case "u4", "u7"
                p = 12
            Case "u8", "u9"
                p = 10
        End Select

        ' For "w" keys, the overlap runs from s = 15 to r = 50 with ticks at both ends and at
        ' 32.5. The left sheet ends at r and the right sheet starts at s.
        If zak Then
            'zakładka z tyłu
            o = 15
            s = o
            wym(s, p - 2.25, skala)
            r = 65 - o
            wym(r, p - 2.25, skala)
            wym(32.5, p - 2.25, skala)
            PC1.Width = 2
            x1 = (o - 2.0) * skala : y1 = p * skala
            x2 = (65.0 - o + 2.0) * skala : y2 = p * skala
            objGrafika.DrawLine(PC1, x1, y1, x2, y2)
            x1 = 21.0 * skala
            y1 = (p - 5.0) * skala
            objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)
            x1 = 39.0 * skala
            objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)
            x1 = 24.0 * skala
            y1 = (p - 3.5) * skala
            objGrafika.DrawString("L", objCzcionkam, drawBrush1, x1, y1)
            x1 = 41.5 * skala
            objGrafika.DrawString("P", objCzcionkam, drawBrush1, x1, y1)
        End If


        Dim ps As Integer

        Select Case ww
            ' Equal sheets share pen width 4, and their labels carry no subscript.
            Case "w1"
                PC21.Width = 4
                x1 = 2.5 * skala
                y1 = (y - 1.0) * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                x1 = (s) * skala
                y1 = (y - 2.5) * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, y - 1.0, skala, 1, "t", "")
                wym_t(53, y - 2.5, skala, 1, "t", "")
            ' The thicker sheet gets width 6. The left sheet sits at y-1 and the right one above
            ' it at y-2.5.
            Case "w2"
                If t1 > t2 Then
                    PC21.Width = 6 : PC22.Width = 4
                Else
                    PC21.Width = 4 : PC22.Width = 6
                End If
                If t1 = t2 Then
                    PC21.Width = 4 : PC22.Width = 4
                End If
                x1 = 2.5 * skala
                y1 = (y - 1.0) * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, y - 1.0, skala, 1, "t", "1")

                x1 = (s) * skala
                y1 = (y - 2.5) * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, y - 2.5, skala, 1, "t", "2")
            ' Same widths as "w2", but the vertical order is swapped: the left sheet is above the
            ' right one.
            Case "w3"
                If t1 > t2 Then
                    PC21.Width = 6 : PC22.Width = 4
                Else
                    PC21.Width = 4 : PC22.Width = 6
                End If
                If t1 = t2 Then
                    PC21.Width = 4 : PC22.Width = 4
                End If
                x1 = 2.5 * skala
                y1 = (y - 2.5) * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, y - 2.5, skala, 1, "t", "1")

                x1 = (s) * skala
                y1 = (y - 1.0) * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, y - 1.0, skala, 1, "t", "2")
            ' Three sheets: sorts sets the widths and gaps. The left sheet sits at y-1, and the
            ' right sheet and its doubler are stacked above it using o1 and then o2.
            Case "w4", "w5"
                t(1) = t1 : t(2) = t2 : t(3) = t3
                nr(1) = 1 : nr(2) = 2 : nr(3) = 3

                sorts(t, nr, 3, gr, odl)

                x1 = 2.5 * skala
                y1 = (y - 1.0) * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, y - 1.0, skala, 1, "t", "1")

                ' Example: y 21 with o1 1.5 moves the right sheet to 18.5, and o2 1.5 then puts
                ' the doubler at 17.
                y = y - 1.0 - o1
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, y, skala, 1, "t", "2")
                y = y - o2
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(53, y, skala, 2, "t", "3")
            ' Mirror of "w4": the right sheet is lowest, and the left sheet and the left doubler
            ' are stacked above it.
            Case "w6", "w7"
                t(1) = t1 : t(2) = t2 : t(3) = t3
                nr(1) = 1 : nr(2) = 2 : nr(3) = 3

                sorts(t, nr, 3, gr, odl)

                x1 = s * skala
                y1 = (y - 1.0) * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, y - 1.0, skala, 1, "t", "2")

                y = y - 1.0 - o2
                x1 = 2.5 * skala
                y1 = y * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, y, skala, 1, "t", "1")

                y = y - o1
                x1 = 2.5 * skala
                y1 = y * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(4.5, y, skala, 3, "t", "3")
            ' Left sheet lowest, right sheet above, and the left doubler on top.
            Case "w51"
                t(1) = t1 : t(2) = t2 : t(3) = t3
                nr(1) = 1 : nr(2) = 2 : nr(3) = 3

                sorts(t, nr, 3, gr, odl)

                x1 = 2.5 * skala
                y1 = (y - 1.0) * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, y - 1.0, skala, 1, "t", "1")

                y = y - 1.0 - o1
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, y, skala, 1, "t", "2")
                y = y - o2
                x1 = 2.5 * skala
                y1 = y * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(4.5, y, skala, 3, "t", "3")
            ' Right sheet lowest, left sheet above, and the right doubler on top with an
            ' upper-left leader.
            Case "w71"
                t(1) = t1 : t(2) = t2 : t(3) = t3
                nr(1) = 1 : nr(2) = 2 : nr(3) = 3

                sorts(t, nr, 3, gr, odl)

                x1 = s * skala
                y1 = (y - 1.0) * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, y - 1.0, skala, 1, "t", "2")

                y = y - 1.0 - o2
                x1 = 2.5 * skala
                y1 = y * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, y, skala, 1, "t", "1")

                y = y - o1
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(55, y, skala, 4, "t", "3")
            ' Four sheets from the bottom: left, left doubler (3), right (2) and right doubler
            ' (4). The gaps are o1, o3 and o2.
            Case "w8"
                t(1) = t1 : t(2) = t2 : t(3) = t3 : t(4) = t4
                nr(1) = 1 : nr(2) = 2 : nr(3) = 3 : nr(4) = 4

                sorts(t, nr, 4, gr, odl)

                x1 = 2.5 * skala
                y1 = (y - 1.0) * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, y - 1.0, skala, 1, "t", "1")

                y = y - 1.0 - o1
                x1 = 2.5 * skala
                y1 = y * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(4.5, y, skala, 2, "t", "3")

                y -= o3
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(50.5, y, skala, 1, "t", "2")

                y -= o2
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC24, x1, y1, x2, y2)
                wym_t(50.5, y, skala, 2, "t", "4")
            ' "u" keys set their own overlap span and one Z label inside each case. Before the
            ' sheets are drawn, s and r come from these assignments.
            Case "u1", "u2"
                o = 30
                s = o
                wym(s, p - 2.25, skala)
                r = 53
                wym(r, p - 2.25, skala)
                PC1.Width = 2
                x1 = (o - 2.0) * skala : y1 = p * skala
                x2 = (r + 2.0) * skala : y2 = p * skala
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)
                x1 = (o + 10.0) * skala
                y1 = (p - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)
                If ww = "u1" Then
                    PC21.Width = 4 : PC22.Width = 4
                    wym_t(4.5, y - 1.0, skala, 1, "t", "")
                    wym_t(53, y - 2.5, skala, 1, "t", "")
                Else
                    If t1 > t2 Then
                        PC21.Width = 6 : PC22.Width = 4
                    Else
                        PC21.Width = 4 : PC22.Width = 6
                    End If
                    If t1 = t2 Then
                        PC21.Width = 4 : PC22.Width = 4
                    End If
                    wym_t(4.5, y - 1.0, skala, 1, "t", "1")
                    wym_t(53, y - 2.5, skala, 1, "t", "2")
                End If
                x1 = 2.5 * skala
                y1 = (y - 1.0) * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                x1 = s * skala
                y1 = (y - 2.5) * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
            Case "u3"
                o = 12
                s = o
                wym(s, p - 2.25, skala)
                r = 35
                wym(r, p - 2.25, skala)
                PC1.Width = 2
                x1 = (o - 2.0) * skala : y1 = p * skala
                x2 = (r + 2.0) * skala : y2 = p * skala
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)
                x1 = (o + 10.0) * skala
                y1 = (p - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)
                If t1 > t2 Then
                    PC21.Width = 6 : PC22.Width = 4
                Else
                    PC21.Width = 4 : PC22.Width = 6
                End If
                If t1 = t2 Then
                    PC21.Width = 4 : PC22.Width = 4
                End If
                wym_t(4.5, y - 2.5, skala, 1, "t", "1")
                wym_t(53, y - 1.0, skala, 1, "t", "2")
                x1 = s * skala
                y1 = (y - 1.0) * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                x1 = 2.5 * skala
                y1 = (y - 2.5) * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
            Case "u4"
                o = 12
                s = o
                wym(s, p - 2.25, skala)
                r = 35
                wym(r, p - 2.25, skala)
                PC1.Width = 2
                x1 = (o - 2.0) * skala : y1 = p * skala
                x2 = (r + 2.0) * skala : y2 = p * skala
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)
                x1 = (o + 10.0) * skala
                y1 = (p - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)
                t(1) = t1 : t(2) = t2 : t(3) = t3
                nr(1) = 1 : nr(2) = 2 : nr(3) = 3

                sorts(t, nr, 3, gr, odl)

                x1 = s * skala
                y1 = (y - 1.0) * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, y - 1.0, skala, 1, "t", "2")

                y = y - 1.0 - o2
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(53, y, skala, 2, "t", "3")

                y -= o3
                x1 = 2.5 * skala
                y1 = y * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(2.5, y, skala, 1, "t", "1")
            Case "u7"
                o = 30
                s = o
                wym(s, p - 2.25, skala)
                r = 53
                wym(r, p - 2.25, skala)
                PC1.Width = 2
                x1 = (o - 2.0) * skala : y1 = p * skala
                x2 = (r + 2.0) * skala : y2 = p * skala
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)
                x1 = (o + 10.0) * skala
                y1 = (p - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)
                t(1) = t1 : t(2) = t2 : t(3) = t3
                nr(1) = 1 : nr(2) = 2 : nr(3) = 3

                sorts(t, nr, 3, gr, odl)

                x1 = 2.5 * skala
                y1 = (y - 1.0) * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, y - 1.0, skala, 1, "t", "1")

                y = y - 1.0 - o1
                x1 = 2.5 * skala
                y1 = y * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(10, y, skala, 2, "t", "3")

                y -= o3
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, y, skala, 2, "t", "2")
            Case "u8"
                o = 12
                s = o
                wym(s, p - 2.25, skala)
                r = 35
                wym(r, p - 2.25, skala)
                PC1.Width = 2
                x1 = (o - 2.0) * skala : y1 = p * skala
                x2 = (r + 2.0) * skala : y2 = p * skala
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)
                x1 = (o + 10.0) * skala
                y1 = (p - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)
                t(1) = t1 : t(2) = t2 : t(3) = t3 : t(4) = t4
                nr(1) = 1 : nr(2) = 2 : nr(3) = 3 : nr(4) = 4

                sorts(t, nr, 4, gr, odl)

                x1 = s * skala
                y1 = (y - 1.0) * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, y - 1.0, skala, 1, "t", "2")

                y = y - 1.0 - o2
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC24, x1, y1, x2, y2)
                wym_t(53, y, skala, 2, "t", "4")

                y -= o4
                x1 = 2.5 * skala
                y1 = y * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(2.5, y, skala, 1, "t", "1")

                y -= o1
                x1 = 2.5 * skala
                y1 = y * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(2.5, y, skala, 2, "t", "3")
            Case "u9"
                o = 30
                s = o
                wym(s, p - 2.25, skala)
                r = 53
                wym(r, p - 2.25, skala)
                PC1.Width = 2
                x1 = (o - 2.0) * skala : y1 = p * skala
                x2 = (r + 2.0) * skala : y2 = p * skala
                objGrafika.DrawLine(PC1, x1, y1, x2, y2)
                x1 = (o + 10.0) * skala
                y1 = (p - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x1, y1)
                t(1) = t1 : t(2) = t2 : t(3) = t3 : t(4) = t4
                nr(1) = 1 : nr(2) = 2 : nr(3) = 3 : nr(4) = 4

                sorts(t, nr, 4, gr, odl)

                x1 = 2.5 * skala
                y1 = (y - 1.0) * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC21, x1, y1, x2, y2)
                wym_t(4.5, y - 1.0, skala, 1, "t", "1")

                y = y - 1.0 - o1
                x1 = 2.5 * skala
                y1 = y * skala
                x2 = r * skala : y2 = y1
                objGrafika.DrawLine(PC23, x1, y1, x2, y2)
                wym_t(4.5, y, skala, 2, "t", "3")

                y -= o3
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC22, x1, y1, x2, y2)
                wym_t(53, y, skala, 1, "t", "2")

                y -= o2
                x1 = s * skala
                y1 = y * skala
                x2 = 62.5 * skala : y2 = y1
                objGrafika.DrawLine(PC24, x1, y1, x2, y2)
                wym_t(53, y, skala, 2, "t", "4")
        End Select

        ' Clearing no lets Paint draw. The graphics object is released, and Invalidate makes
        ' PictureBox1 repaint with the new bitmap.
        no = False

        objGrafika.Dispose()
        no = False
        PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Sorts tt ascending with a stable insertion sort, moving nury along with it. Arrays are
    ''' references, so the caller's t and nr are reordered. Each sheet then receives a pen width and
    ''' a gap from its rank.
    ''' </summary>
    Public Sub sorts(ByVal tt() As Single, ByVal nury() As Integer, ByVal kk As Integer, ByVal grubos() As Single, ByVal odl() As Single)
        Dim buf, jj, i As Integer
        Dim bufs As Single

        ' sortuj tylko parametry liczace sie do przekroju zakładki
        ' kk=ilosc parametrów do sortowania

        For jj = 2 To kk ' robimy (kk-1) przejsc
            bufs = tt(jj) : buf = nury(jj) ' bufs=tablica glowna tt() buf=tablica podrzedna parametrów,
            i = jj - 1
            ' Only strictly thicker entries are shifted, so equal thicknesses keep their order.
            While i >= 1 AndAlso Not (tt(i) <= bufs)  'najmniejszy poprzedni, skacze sie jesli "bufs" wiekszy od poprzednika
                tt(i + 1) = tt(i) : nury(i + 1) = nury(i) 'grubszy niz "bufs" jest przesuwany do tylu .......
                i = i - 1 ' sprawdzany element wyrzuconego z tablicy wczesniejszego podniesiony .......
            End While
            tt(i + 1) = bufs : nury(i + 1) = buf 'jest odpowiednio przesuniety i element (bufs) jest zwrócony
        Next jj
        ' The rank rises only when a thickness is strictly larger than the one before it, so equal
        ' sheets share width and gap. Example: t 0.6, 0.8, 0.6 sorts to nr 1, 3, 2 with ranks 1,
        ' 1, 2, giving PC21 and PC23 width 4 and PC22 width 6.
        jj = 1
        'odl() - etykiety wymiarow z listy parametrow od prawej
        Select Case nury(1)
            Case 1
                PC21.Width = grubos(jj) : o1 = odl(jj)
            Case 2
                PC22.Width = grubos(jj) : o2 = odl(jj)
            Case 3
                PC23.Width = grubos(jj) : o3 = odl(jj)
            Case 4
                PC24.Width = grubos(jj) : o4 = odl(jj)
        End Select
        If (tt(2) > tt(1)) Then
            jj = jj + 1
        Else
            jj = jj
        End If
        Select Case nury(2)
            Case 1
                PC21.Width = grubos(jj) : o1 = odl(jj)
            Case 2
                PC22.Width = grubos(jj) : o2 = odl(jj)
            Case 3
                PC23.Width = grubos(jj) : o3 = odl(jj)
            Case 4
                PC24.Width = grubos(jj) : o4 = odl(jj)
        End Select

        If (tt(3) > tt(2)) Then
            jj = jj + 1
        Else
            jj = jj
        End If
        Select Case nury(3)
            Case 1
                PC21.Width = grubos(jj) : o1 = odl(jj)
            Case 2
                PC22.Width = grubos(jj) : o2 = odl(jj)
            Case 3
                PC23.Width = grubos(jj) : o3 = odl(jj)
            Case 4
                PC24.Width = grubos(jj) : o4 = odl(jj)
        End Select

        ' The fourth rank is assigned only when four thicknesses were sorted.
        If kk > 3 Then
            If (tt(4) > tt(3)) Then
                jj = jj + 1
            Else
                jj = jj
            End If
            Select Case nury(4)
                Case 1
                    PC21.Width = grubos(jj) : o1 = odl(jj)
                Case 2
                    PC22.Width = grubos(jj) : o2 = odl(jj)
                Case 3
                    PC23.Width = grubos(jj) : o3 = odl(jj)
                Case 4
                    PC24.Width = grubos(jj) : o4 = odl(jj)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Draws a vertical tick 4 units long downward from (x, y), with a 0.8-unit square centred near
    ''' x at y+1.9. It leaves PC1 at width 2.
    ''' </summary>
    Public Sub wym(ByVal x As Single, ByVal y As Single, ByVal ska As Single)
        Dim x1, y1, x2, y2 As Integer
        PC1.Width = 2
        x1 = x * ska : y1 = y * ska
        x2 = x1 : y2 = (y + 4.0) * ska
        objGrafika.DrawLine(PC1, x1, y1, x2, y2)
        x1 = (x + 0.25 - 0.6) * ska : y1 = (y + 1.9) * ska
        x2 = 0.8 * ska : y2 = 0.8 * ska
        rectProstokat.X = x1
        rectProstokat.Y = y1
        rectProstokat.Width = x2
        rectProstokat.Height = y2
        objGrafika.DrawRectangle(PC11, rectProstokat)
    End Sub
    ''' <summary>
    ''' Draws a two-segment leader from (x, y) and puts "t" at its end, with the subscript t1 drawn
    ''' only when it has text. typ picks the direction: 1 down-right, 2 up-right, 3 a horizontal run
    ''' at y-5 then a slant to (x+8, y), and 4 a run leftward then a slant to (x-3, y).
    ''' </summary>
    Public Sub wym_t(ByVal x As Single, ByVal y As Single, ByVal ska As Single, ByVal typ As Integer, ByVal t As String, ByVal t1 As String)
        Dim x1, y1, x2, y2 As Integer

        Select Case typ
            Case 1
                ' prawa górna strzałka
                x1 = x * ska : y1 = y * ska
                x2 = (x + 5.0) * ska : y2 = (y + 5.0) * ska
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 : y1 = y2
                x2 = (x + 8.0) * ska : y2 = y1
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = (x + 5.0F) * ska : y1 = (y + 0.5) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)
                If t1 <> "" Then
                    x1 = (x + 6.5) * ska : y1 = (y + 1.5) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
            Case 2
                ' prawa dolna strzałka
                x1 = x * ska : y1 = y * ska
                x2 = (x + 5.0) * ska : y2 = (y - 5.0) * ska
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 : y1 = y2
                x2 = (x + 8.0) * ska : y2 = y1
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = (x + 5.0F) * ska : y1 = (y - 10.0) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)
                If t1 <> "" Then
                    x1 = (x + 6.5) * ska : y1 = (y - 8.5) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
            Case 3
                ' lewa dolna strzałka
                x1 = (x + 1.0) * ska : y1 = (y - 5.0) * ska
                x2 = (x + 5.0) * ska : y2 = y1
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 : y1 = y2
                x2 = (x + 8.0) * ska : y2 = y * ska
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = (x + 1.0) * ska : y1 = (y - 10.0) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)
                If t1 <> "" Then
                    x1 = (x + 2.5) * ska : y1 = (y - 8.5) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
            Case 4
                ' lewa górna strzałka
                x1 = (x + 5.0) * ska : y1 = (y - 5.0) * ska
                x2 = (x + 1.0) * ska : y2 = y1
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 : y1 = y2
                x2 = (x - 3.0) * ska : y2 = y * ska
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = (x + 3.0) * ska : y1 = (y - 10.0) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)
                If t1 <> "" Then
                    x1 = (x + 4.5) * ska : y1 = (y - 8.5) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Copies the last finished bitmap at full size; nothing is drawn before the first Rysowanko.
    ''' </summary>
    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If no Then Exit Sub
        Dim objGraphics As Graphics = e.Graphics
        objGraphics.DrawImage(m_objObszarRysowania, 0, 0,
            m_objObszarRysowania.Width, m_objObszarRysowania.Height)
    End Sub
End Class
