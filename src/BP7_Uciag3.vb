Imports System.Math
''' <summary>
''' Lets the user pick an intermediate support, shows the two adjacent spans and sheet thicknesses,
''' draws the lapped joint and works out how many screws it needs. Load chooses a starting support
''' and calls Zmiana_podpU, which also reruns on every change of the support text: it sorts the two
''' span sections into a case, draws that case through Rysowanko and fills the connector list from
''' Laczni1.txt with entries suited to the thinnest sheet. btnAkcept must be pressed before btnDalej
''' is enabled. btnDalej then reads per-thickness values for the chosen connector from Laczni2.txt,
''' combines them for the case and computes Ile_wkr. The steps share state through form fields and
''' through globals such as t1A, t2B, t3L, t3P, t_do_lacz, PrzypadUci2 and Zlok.
''' </summary>
Public Class BP7_Uciag3

    ''' <summary>
    ''' robS first holds the drawing code (u1 to u9) chosen in Zmiana_podpU; btnDalej later reuses
    ''' it for message text and as a target for values it reads and discards. robSU is the label of
    ''' the last entry in the list, the user-defined connector.
    ''' </summary>
    Dim robS, robSU, TextS, TextS1 As String
    ''' <summary>
    ''' Support number taken from TextBox1; it is shifted by n_do before it indexes TypPrzes and
    ''' TypPodp.
    ''' </summary>
    Dim AktPU As Integer
    ''' <summary>
    ''' GrupU sorts the pair of span sections around the support into groups 0 to 4. Each
    ''' Zmiana_podpU run resets it, and it picks the branch that sets PrzypadUci2 and robS.
    ''' </summary>
    Dim GrupU As Integer = 0
    Dim NrPl As Integer
    Dim fs As System.IO.FileStream
    ''' <summary>
    ''' n_do is 1 when TypPodp(1) is 3 and 0 otherwise. Licznik_wczyt counts the accepted catalogue
    ''' entries, and Wybr_lacz is the 1-based list position chosen in btnDalej.
    ''' </summary>
    Dim Wybr_lacz, Licznik_wczyt, Nr_rob, n_do As Integer
    ''' <summary>
    ''' po, fi and hbl are passed to Wyroznik with Ident and then read. po is forced to 1 when
    ''' podzia is below 0.999, and fi is used in degrees: btnDalej converts it to radians.
    ''' </summary>
    Dim po, fi, hbl, sinfi As Single
    ''' <summary>
    ''' Parallel 1-based arrays with one slot per accepted catalogue entry, in the same order as
    ''' cmbLaczniki: catalogue number, tmin, tmax, count of tabulated thicknesses and displayed
    ''' name. Slot 0 is never written.
    ''' </summary>
    Dim Numer_zaakcept(110) As Integer
    Dim t1(110) As Single : Dim t2(110) As Single : Dim Ile_t_laczz(110) As Single
    Dim Nazwaz(110) As String
    ''' <summary>
    ''' Off-screen bitmap that Rysowanko draws into and Picture1_Paint copies onto PictureBox1;
    ''' every redraw replaces it with a new bitmap.
    ''' </summary>
    Dim m_objObszarRysowania As Bitmap
    Dim objGrafika As Graphics
    Dim rectGranice As Rectangle
    ''' <summary>
    ''' PC1 and PC11 draw outlines, dimension ticks and leaders. PC21 to PC24 draw sheets 1 to 4,
    ''' and their widths are set either directly in Rysowanko or by sorts from each sheet's
    ''' thickness rank.
    ''' </summary>
    Private PC1 As New Pen(Color.Black)
    Private PC11 As New Pen(Color.Black)
    Private PC2 As New Pen(Color.Brown)
    Private PC21 As New Pen(Color.Brown)
    Private PC22 As New Pen(Color.Brown)
    Private PC23 As New Pen(Color.Brown)
    Private PC24 As New Pen(Color.Brown)
    Dim objCzcionka As Font
    Dim objCzcionkam As Font
    Dim drawBrush1 As New SolidBrush(Color.DodgerBlue)
    Dim drawBrush2 As New SolidBrush(Color.LightGray)
    Dim rectProstokat As New Rectangle
    ''' <summary>
    ''' Stays True until the first drawing is made, so Picture1_Paint never touches the bitmap field
    ''' while it is still empty.
    ''' </summary>
    Dim no As Boolean = True
    ''' <summary>
    ''' Vertical gaps, in drawing units, left after sheets 1 to 4 when they are stacked; sorts sets
    ''' them from each sheet's thickness rank.
    ''' </summary>
    Dim o1, o2, o3, o4 As Single
    Dim Np_l, Np_p As Integer
    ''' <summary>
    ''' Last support number that passed validation; a rejected entry is replaced in TextBox1 by this
    ''' value.
    ''' </summary>
    Dim AktPU_old As Integer
    Dim Ile_prop_lacz As Integer
    Dim Ile_t_lacz As Integer
    ''' <summary>
    ''' fyb is set from StalWyb in Load and compared with each catalogue entry's fybmin. A StalWyb
    ''' outside 1 to 4 leaves fyb at 0, so any entry with a positive fybmin is rejected.
    ''' </summary>
    Dim fybmin As Integer
    Dim fyb As Integer
    Dim i As Integer
    Dim Numer As Integer
    Dim tmin As Single
    Dim tmax As Single
    Dim Nazlacz As String
    Dim Producent As String
    Dim Robident As String
    Dim AkceptL As Boolean

    ''' <summary>
    ''' Sets the language texts and fyb, picks the starting support and runs Zmiana_podpU. The
    ''' connector list stays disabled until btnAkcept is pressed.
    ''' </summary>
    Private Sub BP7_Uciag3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Jezyk doubles as the language case and as the index of the next-button image in
        ' imlPrzyciski.
        btnDalej.Image = imlPrzyciski.Images.Item(Jezyk)
        Me.Label1.Text = Msgtxt(31)
        Me.Label2.Text = Ident & "   " & "t = " & CStr(IdentGr) & " mm"
        Select Case Jezyk
            Case 0
                Me.Text = "Połączenie uciąglające II"
                robSU = "Łącznik użytkownika"
                TextS = "Nieprawidłowy numer podpory!"
                TextS1 = "Uwaga:"
                btnAkcept.Text = "Potwierdź"
                btnZ.Text = "Zmień Z"
            Case 1
                Me.Text = "Continuity joint II"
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
                Me.Text = "Toldásos kötés II"
                robSU = "felhasználó kötőeleme"
                TextS = "Rossz a támaszték száma!"
                TextS1 = "Vigyáz:"
                btnAkcept.Text = "Jóváhagyás"
                btnZ.Text = "Változtásd Z-t"
            Case 4
                Me.Text = "Prodloužený spoj II"
                robSU = "Uživatelský spoj"
                TextS = "Neplatné číslo podpory!"
                TextS1 = "Pozor:"
                btnAkcept.Text = "Potvrdit"
                btnZ.Text = "Změnit Z"
        End Select
        ' Maps the steel choice to the fyb value that the catalogue filter compares with fybmin.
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
        With Me
            ' Searches from support 3 upward for the first support of type 1. If none is found,
            ' the loop leaves i at Ile_L, so AktPU becomes Ile_L - 1; if Ile_L - 1 is below 3, the
            ' loop never runs and i stays 3. Example: TypPodp(3) = 2 and TypPodp(4) = 1 give i = 4
            ' and AktPU = 3.
            For i = 3 To Ile_L - 1
                If TypPodp(i) = 1 Then
                    Exit For
                End If
            Next i
        End With
        If TypPodp(1) = 3 Then
            n_do = 1
        Else
            n_do = 0
        End If

        AktPU = i - 1 'index PU - tego co na wejście
        AktPU_old = AktPU
        ' Assigning the text raises TextChanged, which already runs Zmiana_podpU for this AktPU;
        ' the explicit call below then repeats it.
        TextBox1.Text = Format(AktPU)
        Zmiana_podpU()
        ' The width b is shown only here, so it does not change when the support changes.
        lblb.Text = Format(b, "###0") & " " & "mm"
        cmbLaczniki.Enabled = False
    End Sub

    Private Sub btnMBL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim X As Integer
        X = Shell(Application.StartupPath & "\" & "Styki\MBL.exe", AppWinStyle.NormalFocus, True, 10000)
    End Sub

    ''' <summary>
    ''' Checks AktPU, shows the spans and thicknesses, picks the joint case, redraws and rebuilds
    ''' the connector list. A rejected number shows TextS, clears Kontynuacja and writes AktPU_old
    ''' back into TextBox1. That assignment raises TextChanged, which reruns this method with the
    ''' old value.
    ''' </summary>
    Private Sub Zmiana_podpU()
        ' t(1) to t(4) collect the thicknesses passed to Rysowanko; an entry not set by the chosen
        ' case stays 0.
        Dim t As Single() = New Single(4) {}
        ' Rejects a number whose shifted value AktPU + n_do is 2, or that exceeds Ile_L - 1.
        ' Example: with n_do = 0, AktPU = 2 is rejected; with n_do = 1, AktPU = 1 is rejected.
        If AktPU + n_do = 2 Or AktPU > Ile_L - 1 Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            TextBox1.Text = Format(AktPU_old, "0")
            Kontynuacja = False
            Exit Sub
        End If
        ' The support in shifted numbering, TypPodp(AktPU + n_do), must be of type 1; otherwise
        ' the number is rejected the same way.
        If TypPodp(AktPU + n_do) <> 1 Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            TextBox1.Text = Format(AktPU_old, "0")
            Kontynuacja = False
            Exit Sub
        End If
        ' From here on the number counts as accepted. The left span is L(AktPU) and the right span
        ' L(AktPU + 1); Np_l and Np_p keep those two indexes.
        AktPU_old = AktPU
        lblL1.Text = Format(L(AktPU), "#####0") & " " & "mm" : lblIndex1.Text = AktPU
        lblL2.Text = Format(L(AktPU + 1), "#####0") & " " & "mm" : lblIndex2.Text = AktPU + 1
        Np_l = AktPU
        Np_p = AktPU + 1
        lblIndex1.Text = Format(Np_l, "0")
        lblIndex2.Text = Format(Np_p, "0")
        Call Wyroznik(Ident, po, fi, hbl)
        ' When podzia is below 0.999, po is fixed at 1 whatever Wyroznik returned; btnDalej
        ' repeats the same rule.
        If podzia < 0.999 Then
            po = 1
        End If
        ' Zlok is recomputed from hbl and both spans on every support change, so a Z set earlier
        ' through btnZ is replaced. Zopt keeps the computed value.
        Zlok = Opty_Z(hbl, L(AktPU), L(AktPU + 1))
        Zopt = Zlok
        lblZ.Text = Format(Zopt, "###0") & " " & "mm"
        lblt2.Visible = True : Label8.Visible = True : lblIndex4.Visible = True : lblIndex3.Visible = True
        lblt3.Visible = False : Label10.Visible = False : Label11.Visible = False
        lblt4.Visible = False : Label12.Visible = False : Label13.Visible = False
        ' The extra thicknesses, the drawing code and the group start empty, so that only the
        ' section types below can set them.
        t3P = 0
        t3L = 0
        robS = ""
        GrupU = 0
        ' Section type of the left span, at index AktPU + n_do - 1. Types 1 and 3 take the base
        ' thickness tt(Wybr_t_nr), and types 2 and 5 take the thickness found through Nr_plus.
        ' Types 3 and 5 also add an extra sheet t3L from Nr_doda and raise GrupU to 1 or 2.
        Select Case TypPrzes(AktPU + n_do - 1)
            Case 1
                t1A = tt(Wybr_t_nr)
            Case 2
                t1A = tt(Nr_plus(AktPU + n_do - 1))
            Case 3
                t1A = tt(Wybr_t_nr)
                t3L = tt(Nr_doda(AktPU + n_do - 1))
                GrupU = 1
            Case 4
            Case 5
                t1A = tt(Nr_plus(AktPU + n_do - 1))
                t3L = tt(Nr_doda(AktPU + n_do - 1))
                GrupU = 2
        End Select
        ' The same mapping for the right span, at index AktPU + n_do, gives t2B and t3P. A right
        ' type 3 raises GrupU to 1 only if the left side has not already made it 2.
        Select Case TypPrzes(AktPU + n_do)
            Case 1
                t2B = tt(Wybr_t_nr)
            Case 2
                t2B = tt(Nr_plus(AktPU + n_do))
            Case 3
                t2B = tt(Wybr_t_nr)
                t3P = tt(Nr_doda(AktPU + n_do))
                If GrupU < 2 Then GrupU = 1
            Case 4
            Case 5
                t2B = tt(Nr_plus(AktPU + n_do))
                t3P = tt(Nr_doda(AktPU + n_do))
                GrupU = 2
        End Select
        ' Mixed pairs override the grouping: left 2 with right 3 becomes group 3, left 3 with
        ' right 2 becomes group 4, and 3 on both sides becomes group 2. Example: left 3 and right
        ' 3 first give GrupU 1, and the last test turns it into 2.
        If TypPrzes(AktPU + n_do - 1) = 2 And TypPrzes(AktPU + n_do) = 3 Then GrupU = 3
        If TypPrzes(AktPU + n_do - 1) = 3 And TypPrzes(AktPU + n_do) = 2 Then GrupU = 4
        If GrupU = 1 Then
            If TypPrzes(AktPU + n_do - 1) = 3 And TypPrzes(AktPU + n_do) = 3 Then GrupU = 2
        End If
        lblt1.Text = Format(t1A, "#0.00") & " " & "mm" : t(1) = t1A
        lblt2.Text = Format(t2B, "#0.00") & " " & "mm" : t(2) = t2B

        ' t_do_lacz becomes the thinnest sheet in the joint: the branches below lower it with any
        ' extra sheet, and it filters the catalogue. Example: t1A 0.7, t2B 1.0 and t3P 0.5 give
        ' 0.5.
        t_do_lacz = Min(t1A, t2B)

        ' Group 0 has no extra sheets. When the thicknesses differ by more than 0.01, u3 is chosen
        ' if the right sheet is thicker and u2 if the left one is. Within 0.01 they count as
        ' equal: u1 is drawn and the second thickness row is hidden. Example: 0.70 and 0.75 give
        ' rr = -0.05, so u3.
        Select Case GrupU
            Case 0
                Dim rr As Single
                rr = t1A - t2B
                If rr < -0.01 Then
                    robS = "u3"
                    PrzypadUci2 = 3
                    lblt2.Visible = True : Label8.Visible = True : lblIndex4.Visible = True : lblIndex3.Visible = True
                ElseIf rr > 0.01 Then
                    robS = "u2"
                    PrzypadUci2 = 2
                    lblt2.Visible = True : Label8.Visible = True : lblIndex4.Visible = True : lblIndex3.Visible = True
                Else
                    robS = "u1"
                    PrzypadUci2 = 1
                    lblt2.Visible = False : Label8.Visible = False : lblIndex4.Visible = False : lblIndex3.Visible = False
                End If
                lblt3.Visible = False : Label10.Visible = False : Label11.Visible = False
                lblt4.Visible = False : Label12.Visible = False : Label13.Visible = False
            Case 1 'grupa lewa 2 lub 3 ręczne
                lblt3.Visible = True : Label10.Visible = True : Label11.Visible = True
                lblt4.Visible = False : Label12.Visible = False : Label13.Visible = False
                ' Only the right side has an extra sheet. The case number depends on the left
                ' section type (1 gives 4, 2 gives 5), the drawing is u4, and t3P is shown as t3.
                If t3L < 0.01 Then
                    Select Case TypPrzes(AktPU + n_do - 1)
                        Case 1
                            PrzypadUci2 = 4
                            robS = "u4"
                        Case 2
                            PrzypadUci2 = 5
                            robS = "u4"
                    End Select
                    lblt3.Text = Format(t3P, "#0.00") & " " & "mm" : t(3) = t3P
                    t_do_lacz = Min(t_do_lacz, t3P)
                End If

                ' Only the left side has an extra sheet, the mirror case: right type 1 gives 6 and
                ' type 2 gives 7, the drawing is u7, and t3L is shown as t3.
                If t3P < 0.01 Then
                    Select Case TypPrzes(AktPU + n_do)
                        Case 1
                            PrzypadUci2 = 6
                            robS = "u7"
                        Case 2
                            PrzypadUci2 = 7
                            robS = "u7"
                    End Select
                    lblt3.Text = Format(t3L, "#0.00") & " " & "mm" : t(3) = t3L
                    t_do_lacz = Min(t_do_lacz, t3L)
                End If
                lblt4.Visible = False : Label12.Visible = False : Label13.Visible = False
                ' robS is still empty only when neither extra sheet was below 0.01. Both extras
                ' are then shown, as t3 and t4, and u8 or u9 is chosen by which of them is
                ' thicker.
                If robS = "" Then
                    lblt3.Text = Format(t3L, "#0.00") & " " & "mm" : t(3) = t3L
                    Label10.Visible = True : Label11.Visible = True
                    lblt4.Text = Format(t3P, "#0.00") & " " & "mm" : t(4) = t3P
                    lblt4.Visible = True : Label12.Visible = True : Label13.Visible = True
                    If t3P > t3L Then
                        robS = "u8"
                    Else
                        robS = "u9"
                    End If
                End If
            ' With both extras present the case is 8: u8 if the right extra is thicker and u9
            ' otherwise, and both extras lower t_do_lacz. With one extra missing, the missing side
            ' is zeroed and the present one is shown as t3. Only a right extra gives u4 with case
            ' 82; only a left extra gives u7 with case 81.
            Case 2  'podpory ręczne
                PrzypadUci2 = 8
                If t3L > 0.01 And t3P > 0.01 Then
                    If t3P > t3L Then
                        robS = "u8"
                    Else
                        robS = "u9"
                    End If
                    lblt3.Text = Format(t3L, "#0.00") & " " & "mm" : t(3) = t3L
                    lblt4.Text = Format(t3P, "#0.00") & " " & "mm" : t(4) = t3P
                    t_do_lacz = Min(t_do_lacz, t3P)
                    t_do_lacz = Min(t_do_lacz, t3L)
                    lblt3.Visible = True : Label10.Visible = True : Label11.Visible = True
                    lblt4.Visible = True : Label12.Visible = True : Label13.Visible = True
                Else
                    If t3L < 0.01 Then
                        t3L = 0
                        robS = "u4"
                    Else
                        lblt3.Text = Format(t3L, "#0.00") & " " & "mm" : PrzypadUci2 = 81 : t(3) = t3L
                        lblt3.Visible = True : Label10.Visible = True : Label11.Visible = True
                        t_do_lacz = Min(t_do_lacz, t3L)
                    End If
                    If t3P < 0.01 Then
                        t3P = 0
                        robS = "u7"
                    Else
                        lblt3.Text = Format(t3P, "#0.00") & " " & "mm" : PrzypadUci2 = 82 : t(3) = t3P
                        lblt3.Visible = True : Label10.Visible = True : Label11.Visible = True
                        t_do_lacz = Min(t_do_lacz, t3P)
                    End If
                End If
            ' Left type 2 with right type 3 is case 5, drawn as u4, and t3P can lower t_do_lacz.
            Case 3
                PrzypadUci2 = 5
                robS = "u4"
                lblt3.Text = Format(t3P, "#0.00") & " " & "mm" : t(3) = t3P
                t_do_lacz = Min(t_do_lacz, t3P)
                lblt3.Visible = True : Label10.Visible = True : Label11.Visible = True
                lblt4.Visible = False : Label12.Visible = False : Label13.Visible = False
            ' Left type 3 with right type 2 is case 7, drawn as u7, and t3L can lower t_do_lacz.
            Case 4
                PrzypadUci2 = 7
                robS = "u7"
                lblt3.Text = Format(t3L, "#0.00") & " " & "mm" : t(3) = t3L
                lblt4.Visible = False : Label12.Visible = False : Label13.Visible = False
                t_do_lacz = Min(t_do_lacz, t3L)
                lblt3.Visible = True : Label10.Visible = True : Label11.Visible = True
                lblt4.Visible = False : Label12.Visible = False : Label13.Visible = False
        End Select
        ' Redraws the joint before the list is rebuilt, so the picture matches the chosen case
        ' even if the catalogue read below fails.
        Call Rysowanko(t(1), t(2), t(3), t(4), robS)

        ' The counter and the parallel arrays are refilled from slot 1 on every run, in step with
        ' the cleared list.
        Licznik_wczyt = 0

        cmbLaczniki.Items.Clear()
        NrPl = FreeFile() 'dla róznych ini dla każdego połączenia
        ' Laczni1.txt starts with the number of entries. Each entry then gives its catalogue
        ' number, its name read as a whole line, tmin, tmax, fybmin, the count of tabulated
        ' thicknesses and the maker.
        FileOpen(NrPl, System.Windows.Forms.Application.StartupPath & "\" & "Styki\Laczni1.txt", OpenMode.Input)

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
            ' An entry is kept only when fyb reaches fybmin and t_do_lacz lies within tmin to
            ' tmax, bounds included. Example: t_do_lacz 0.7 with tmin 0.5, tmax 1.5 and fybmin 280
            ' is kept for fyb 320 and dropped for fyb 250.
            If fyb < fybmin Then
                AkceptL = False
            End If
            If t_do_lacz < tmin Then
                AkceptL = False
            End If
            If t_do_lacz > tmax Then
                AkceptL = False
            End If
            ' An accepted entry takes the next slot, so slot k matches list index k - 1. Numer is
            ' kept so that the entry's record can be found in Laczni2.txt.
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

        ' The user-defined entry is always last; btnDalej relies on this to tell it apart from
        ' catalogue entries.
        cmbLaczniki.Items.Add(robSU)

        ' Shows the first entry, which is the user-defined one when no catalogue entry passed the
        ' filter.
        cmbLaczniki.Text = cmbLaczniki.Items.Item(0).ToString
        ' Each support change disables the next step again until btnAkcept confirms the support.
        btnDalej.Enabled = False

    End Sub
    Private Sub btnMBL_Click()
        Dim X As Integer
        X = Shell(Application.StartupPath & "\" & "Styki\MBL.exe", AppWinStyle.NormalFocus, True, 10000)
    End Sub

    ''' <summary>
    ''' Turns the chosen connector into a per-screw value Nos_lacz and computes the screw count
    ''' Ile_wkr from the support loads. Above 4 screws it warns and stays open; otherwise it opens
    ''' the results and closes this form.
    ''' </summary>
    Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click
        Dim i1, n1, n2, n3, n5, n6 As Integer
        Dim t_najm As Single = t_do_lacz
        Dim sinfi As Single
        Dim Lacztxt As String
        Dim nostal(16) As Single
        Dim d(16) As Single
        Dim b As Boolean
        b = True
        Select Case Jezyk
            Case 0
                Lacztxt = "Liczba wkrętów > 4 !"
                robS = "Podana wartość jest poza dopuszczalnym zakresem!"
            Case 1
                Lacztxt = "Connectors number > 4 !"
                robS = "Given value is outside of the admissible scope!"
            Case 2
                Lacztxt = "Число винтов > 4 !"
                robS = "Данное значение вне допускаемого интервала!"
            Case 3
                Lacztxt = "Összekötök száma > 4 !"
                robS = "Given value is outside of the admissible scope!"
            Case 4
                Lacztxt = "Počet spojovací prvků > 4 !"
                robS = "Given value is outside of the admissible scope!"
        End Select
        ' AktPU is read again from the box, so the support confirmed here is the one used for the
        ' loads below.
        AktPU = CInt(TextBox1.Text)
        ' A grid of sheet thicknesses. A thickness is turned into its 1-based position in this
        ' grid, and that position indexes nostal. 1.2 is not in the grid and is mapped to position
        ' 14 wherever it occurs.
        d(1) = 0.4
        d(2) = 0.5
        d(3) = 0.55 : d(4) = 0.6 : d(5) = 0.63
        d(6) = 0.7 : d(7) = 0.75
        d(8) = 0.8
        d(9) = 0.88 : d(10) = 0.9 : d(11) = 1
        d(12) = 1.1 : d(13) = 1.13 : d(14) = 1.15
        d(15) = 1.25 : d(16) = 1.5
        Call Wyroznik(Ident, po, fi, hbl)
        If podzia < 0.999 Then
            po = 1
        End If

        ' SelectedIndex is -1 when nothing is selected; that gives 0, which is then mapped to the
        ' first entry.
        Wybr_lacz = cmbLaczniki.SelectedIndex + 1

        If Wybr_lacz = 0 Then Wybr_lacz = 1

        ' Positions 1 to Count - 1 are catalogue entries. The last position is the user-defined
        ' entry, which goes to BP7_LaczniU.
        If Wybr_lacz < cmbLaczniki.Items.Count Then
            ' n5 is the grid position of the connector's tmin, and n6 the position of its last
            ' tabulated thickness. Example: tmin 0.5 gives n5 = 2, and 5 tabulated thicknesses
            ' give n6 = 6, covering 0.5 to 0.7.
            For i1 = 1 To 16
                If t1(Wybr_lacz) = d(i1) Then
                    n5 = i1
                    Exit For
                End If
            Next i1
            n6 = n5 + Ile_t_laczz(Wybr_lacz) - 1
            ' Laczni2.txt holds one record a line: Numer - 1 lines are skipped, then n2 is read,
            ' then one value per tabulated thickness into nostal(n5) to nostal(n6).
            FileOpen(1, System.Windows.Forms.Application.StartupPath & "\" & "Styki\Laczni2.txt", OpenMode.Input)
            n3 = Numer_zaakcept(Wybr_lacz) - 1
            For i1 = 1 To n3
                LineInput(1)
            Next i1
            Input(1, n2)
            For i1 = n5 To n6
                Input(1, nostal(i1))
            Next i1
            FileClose(1)
            ' Looks up the grid position of the thinnest sheet. Its nostal value becomes Nos_lacz,
            ' which every case not recomputed below keeps.
            If t_do_lacz = 1.2F Then
                n1 = 14
            Else
                For i1 = 1 To 16
                    If t_do_lacz = d(i1) Then
                        n1 = i1
                        Exit For
                    End If
                Next i1
            End If
            Nos_lacz = nostal(n1)
            NazwaWkr = Nazwaz(Wybr_lacz)
        Else
            ' On this path nostal is never read from the file.
            BP7_LaczniU.ShowDialog()
            If Not Kontynuacja Then Exit Sub
            ' Its capacity, given for t_do_lacz, stands for every thickness below.
            For i1 = 0 To 16 : nostal(i1) = Nos_lacz : Next i1
        End If
        Select Case PrzypadUci2
            ' Joints with one extra sheet. Nos_lacz3 keeps the value for the thinnest sheet, and
            ' Nos_lacz1 and Nos_lacz2 are looked up for t1A and t2B. A thickness at or above the
            ' connector's last tabulated one uses position n6.
            Case 4, 5, 6, 7
                Nos_lacz3 = Nos_lacz
                If t1A = 1.2F Then
                    n1 = 14
                Else
                    t_do_lacz = t1A
                    If d(n6) <= t_do_lacz Then
                        n1 = n6
                    Else
                        For i1 = 1 To 16
                            If t_do_lacz = d(i1) Then
                                n1 = i1
                                Exit For
                            End If
                        Next i1
                    End If
                End If
                Nos_lacz1 = nostal(n1)
                If t2B = 1.2F Then
                    n1 = 14
                Else
                    t_do_lacz = t2B
                    If d(n6) <= t_do_lacz Then
                        n1 = n6
                    Else
                        For i1 = 1 To 16
                            If t_do_lacz = d(i1) Then
                                n1 = i1
                                Exit For
                            End If
                        Next i1
                    End If
                End If
                Nos_lacz2 = nostal(n1)
                ' Cases 4 and 5 (extra sheet on the right) take Min(Nos_lacz1, Nos_lacz2 +
                ' Nos_lacz3); cases 6 and 7 are the mirror. Example: Nos_lacz1 1.2, Nos_lacz2 0.8
                ' and Nos_lacz3 0.6 in case 4 give Min(1.2, 1.4) = 1.2.
                If PrzypadUci2 = 4 Or PrzypadUci2 = 5 Then Nos_lacz = Min(Nos_lacz1, Nos_lacz2 + Nos_lacz3) Else Nos_lacz = Min(Nos_lacz1 + Nos_lacz3, Nos_lacz2)
            ' Both extras: Nos_lacz3 is taken at the thinner extra, Nos_lacz2 at the thicker one
            ' and Nos_lacz1 at t1A. The result is Nos_lacz1 plus the smaller of the other two.
            ' Example: 1.0, 0.7 and 0.5 give 1.5. t_do_lacz is overwritten along the way.
            Case 8
                t_do_lacz = Min(t3L, t3P)
                If t_do_lacz = 1.2F Then
                    n1 = 14
                Else
                    If d(n6) <= t_do_lacz Then
                        n1 = n6
                    Else
                        For i1 = 1 To 16
                            If d(i1) = t_do_lacz Then
                                n1 = i1
                                Exit For
                            End If
                        Next i1
                    End If
                End If
                Nos_lacz3 = nostal(n1)

                t_do_lacz = Max(t3L, t3P)
                If t_do_lacz = 1.2F Then
                    n1 = 14
                Else
                    If d(n6) <= t_do_lacz Then
                        n1 = n6
                    Else
                        For i1 = 1 To 16
                            If d(i1) = t_do_lacz Then
                                n1 = i1
                                Exit For
                            End If
                        Next i1
                    End If
                End If
                Nos_lacz2 = nostal(n1)

                If t1A = 1.2F Then
                    n1 = 14
                Else
                    If d(n6) <= t1A Then
                        n1 = n6
                    Else
                        For i1 = 1 To 16
                            If d(i1) = t1A Then
                                n1 = i1
                                Exit For
                            End If
                        Next i1
                    End If
                End If

                Nos_lacz1 = nostal(n1)
                Nos_lacz = Min(Nos_lacz1 + Nos_lacz2, Nos_lacz1 + Nos_lacz3)
            ' Cases 1 to 3, 81 and 82 keep the Nos_lacz found for the thinnest sheet, or whatever
            ' Nos_lacz holds after BP7_LaczniU.
            Case Else
        End Select
        t_do_lacz = t_najm
        ' The lever arm starts at Zlok - 60. Muc is the absolute value in column 5 of MG_SW at row
        ' PW(AktPU). Quc is the larger absolute value of column 4 in the row before and column 3
        ' in that row.
        A_ram = Zlok - 60
        Muc = Abs(MG_SW(PW(AktPU), 5))
        Quc = Max(Abs(MG_SW(PW(AktPU) - 1, 4)), Abs(MG_SW(PW(AktPU), 3)))
        ' fi is in degrees; 57.29577951301523 is degrees per radian.
        sinfi = Sin(fi / 57.29577951301523)
        ' Screws = (Muc / (0.001 * A_ram) + Quc) * po / (2 * Nos_lacz * sin fi), rounded up by
        ' adding 0.99 before Int. Example: Zlok 560, Muc 2, Quc 1, po 1, Nos_lacz 1 and fi 90 give
        ' A_ram 500, (4 + 1) / 2 = 2.5, and so 3.
        Ile_wkr = Int(0.99 + (Abs(Muc) / (0.001 * A_ram) + Quc) * po / (Nos_lacz * 2 * sinfi))

        ' A non-zero count is recomputed with the shorter arm Zlok - 110 and then held to at least
        ' 2. The example above gives 5.44 / 2 = 2.72, still 3. A first result of 0 skips this pass
        ' and is passed on as 0.
        If Ile_wkr >= 1 Then
            A_ram = Zlok - 110
            Ile_wkr = Int(0.99 + (Abs(Muc) / (0.001 * A_ram) + Quc) * po / (Nos_lacz * 2 * sinfi))
            If Ile_wkr < 2 Then
                Ile_wkr = 2
            End If
        End If

        ' Above 4 screws the form stays open with a warning, so another connector or support can
        ' be tried.
        If Ile_wkr > 4 Then
            MsgBox(Lacztxt, MsgBoxStyle.Critical, UwagaS)
        Else
            Nr_podp_Uc = AktPU
            BP7_Wyniki_Uc2.ShowDialog()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Non-numeric text, such as an empty box while typing, only disables the next step; every
    ''' numeric change reruns the whole support update.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Not IsNumeric(TextBox1.Text) Then
            btnDalej.Enabled = False
            Exit Sub
        End If
        AktPU = CInt(TextBox1.Text)
        Zmiana_podpU()
    End Sub

    ''' <summary>
    ''' Confirms the support and unlocks the connector list and the next step; a non-numeric entry
    ''' is rejected with the support message.
    ''' </summary>
    Private Sub btnAkcept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAkcept.Click
        If Not IsNumeric(TextBox1.Text) Then
            MsgBox(TextS, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
            Exit Sub
        End If
        AktPU = CInt(TextBox1.Text)
        btnDalej.Enabled = True
        cmbLaczniki.Enabled = True
    End Sub

    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' BP7_ZmianaZ works on the global Zlok; only the label is refreshed here, and the lever arm in
    ''' btnDalej uses Zlok.
    ''' </summary>
    Private Sub btnZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZ.Click
        BP7_ZmianaZ.ShowDialog()
        lblZ.Text = Format(Zlok, "") & " " & "mm"

    End Sub

    ''' <summary>
    ''' Draws the support, the dimension marks and the lapped sheets for code ww into a fresh bitmap
    ''' the size of PictureBox1, on a grid 65 units wide. t1 to t4 set line widths and stacking,
    ''' either directly or through sorts. Codes starting with w use a narrower support and a
    ''' symmetric Z layout.
    ''' </summary>
    Private Sub Rysowanko(ByVal t1 As Single, ByVal t2 As Single, ByVal t3 As Single, ByVal t4 As Single, ByVal ww As String)
        Dim wymg, wymp, wyse, katod As Single
        Dim robocze, x, y, szer, katdo As Integer
        Dim ld, pd, po As Single
        Dim ex As String

        ' Local 1-based arrays: tt and nt carry thicknesses and sheet numbers into sorts, and dt
        ' and ktt give the pen width and gap for thickness ranks 1 to 4.
        Dim tt(4) As Single
        Dim dt(4) As Single
        Dim ktt(4) As Single
        Dim nt(4) As Integer

        szer = PictureBox1.Width
        katdo = PictureBox1.Height

        If m_objObszarRysowania IsNot Nothing Then m_objObszarRysowania.Dispose()
        m_objObszarRysowania = New Bitmap(szer, katdo, Imaging.PixelFormat.Format32bppArgb)

        If objCzcionka IsNot Nothing Then objCzcionka.Dispose()
        If objCzcionkam IsNot Nothing Then objCzcionkam.Dispose()
        objCzcionka = New System.Drawing.Font("Times New Roman", 18, System.Drawing.FontStyle.Bold)
        objCzcionkam = New System.Drawing.Font("Times New Roman", 14, System.Drawing.FontStyle.Bold)
        ' The thinnest rank is drawn 4 px wide with a gap of 1.5 units; ranks 3 and 4 get 8 and 10
        ' px with a gap of 2.
        dt(1) = 4 : dt(2) = 6 : dt(3) = 8 : dt(4) = 10
        ktt(1) = 1.5 : ktt(2) = 1.5 : ktt(3) = 2 : ktt(4) = 2
        objGrafika = Graphics.FromImage(m_objObszarRysowania)
        objGrafika.Clear(SystemColors.ButtonHighlight)
        rectGranice = New Rectangle(0, 0, m_objObszarRysowania.Width, m_objObszarRysowania.Height)
        rectGranice.Inflate(-2, -2)
        objGrafika.DrawRectangle(Pens.Orange, rectGranice)
        objGrafika.Dispose()
        objGrafika = Graphics.FromImage(m_objObszarRysowania)
        ex = Application.StartupPath
        Dim skala As Single
        ' One drawing unit in pixels. Example: a box 376 px wide gives skala = 376 / 65 ≈ 5.785.
        skala = szer / 65
        ' w codes draw the support from unit 30 to 35; u codes draw it from 25 to 40 with a wider
        ' block.
        If Mid(ww, 1, 1) = "w" Then
            wymg = 30
            wymp = 35
            wyse = 5
        Else
            wymg = 25
            wymp = 40
            wyse = 15
        End If
        ' katod = 21 is the top of the support and the level of the lowest sheet. Each sheet
        ' stacked above subtracts its gap, because y grows downward.
        katod = 21
        Me.PC1.Width = 3
        x = katod * skala : y = wymg * skala : robocze = katod * skala
        x = wymg * skala : y = katod * skala
        ' Gray support block; for u codes it spans units 25 to 40 across and 21 to 25 down.
        objGrafika.FillRectangle(drawBrush2, New Rectangle(x, y, CInt(wyse * skala), CInt(4 * skala)))
        x = wymg * skala : y = katod * skala
        Dim ox, oy As Integer
        ox = wymp * skala : oy = katod * skala
        objGrafika.DrawLine(PC1, x, y, ox, oy)
        x = wymg * skala : y = katod * skala
        ox = x : oy = 25 * skala
        objGrafika.DrawLine(PC1, x, y, ox, oy)
        x = wymp * skala : y = katod * skala
        ox = x : oy = 25 * skala
        objGrafika.DrawLine(PC1, x, y, ox, oy)
        Me.PC1.Width = 2
        Me.PC11.Width = 2
        ' A line at unit 32 under the support, with ticks at both support edges; together with the
        ' b label it dimensions the support width.
        x = (wymg - 1) * skala : y = 32 * skala : ox = (wymp + 1) * skala : oy = y
        objGrafika.DrawLine(PC1, x, y, ox, oy)
        Call wym(wymg, 29.5, skala)
        Call wym(wymp, 29.5, skala)
        Call wym(32.4, 34.5, skala)
        ' Span axis at unit 37 with L(i-1) on the left and L(i) on the right.
        x = 2.5 * skala : y = 37 * skala
        ox = 62.5 * skala : oy = 37 * skala
        objGrafika.DrawLine(PC1, x, y, ox, oy)
        x = 31 * skala : y = 27.5 * skala
        objGrafika.DrawString("b", objCzcionka, drawBrush1, x, y)
        x = 5 * skala : y = 32 * skala
        objGrafika.DrawString("L", objCzcionka, drawBrush1, x, y)
        x = 8 * skala : y = 33 * skala
        objGrafika.DrawString("i-1", objCzcionkam, drawBrush1, x, y)
        x = 55 * skala : y = 32 * skala
        objGrafika.DrawString("L", objCzcionka, drawBrush1, x, y)
        x = 58 * skala : y = 33 * skala
        objGrafika.DrawString("i", objCzcionkam, drawBrush1, x, y)
        Dim rr As Single
        ' rr is the level of the Z dimension line: 13 for two sheets, 12 for three and 10 for
        ' four, so it stays above the stacked sheets.
        Select Case ww
            Case "w1", "w2", "w3" : rr = 13
            Case "w4", "w5" : rr = 12
            Case "w6", "w7" : rr = 12
            Case "w51", "w71" : rr = 12
            Case "w8" : rr = 10
            Case "u1", "u2", "u3" : rr = 13
            Case "u4", "u7" : rr = 12
            Case "u8", "u9" : rr = 10
        End Select

        ' w codes draw a Z on each side of the support, from unit 15 to the middle and from the
        ' middle to 50.
        If Mid(ww, 1, 1) = "w" Then
            po = 15
            ld = po
            Call wym(ld, rr - 2.25, skala)
            pd = 65 - po
            Call wym(pd, rr - 2.25, skala)
            Call wym(32.5, rr - 2.25, skala)
            Me.PC1.Width = 2
            x = (po - 2) * skala : y = rr * skala : ox = (65 - po + 2) * skala : oy = rr * skala
            objGrafika.DrawLine(PC1, x, y, ox, oy)
            x = 21 * skala : y = (rr - 5) * skala
            objGrafika.DrawString("Z", objCzcionka, drawBrush1, x, y)
            x = 39 * skala : y = (rr - 5) * skala
            objGrafika.DrawString("Z", objCzcionka, drawBrush1, x, y)
            x = 24 * skala : y = (rr - 3.5) * skala
            objGrafika.DrawString("L", objCzcionkam, drawBrush1, x, y)
            x = 41.5 * skala : y = (rr - 3.5) * skala
            objGrafika.DrawString("P", objCzcionkam, drawBrush1, x, y)
        End If

        Select Case ww
            Case "w1"
                Me.PC21.Width = 4
                x = 2.5 * skala : y = (katod - 1) * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                x = ld * skala : y = (katod - 2.5) * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(4.5, katod - 1, skala, 1, "t", "")
                Call wym_t(53, katod - 2.5, skala, 1, "t", "")
            Case "w2"

                ' The thicker of the two sheets is drawn 6 px and the thinner 4 px; equal
                ' thicknesses are both drawn 4 px.
                If t1 > t2 Then
                    Me.PC21.Width = 6
                    Me.PC22.Width = 4
                Else
                    Me.PC21.Width = 4
                    Me.PC22.Width = 6
                End If
                If t1 = t2 Then
                    Me.PC21.Width = 4
                    Me.PC22.Width = 4
                End If
                x = 2.5 * skala : y = (katod - 1) * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(4.5, katod - 1, skala, 1, "t", "1")
                x = ld * skala : y = (katod - 2.5) * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(53, katod - 2.5, skala, 1, "t", "2")
            Case "w3"

                If t1 > t2 Then
                    Me.PC21.Width = 6
                    Me.PC22.Width = 4
                Else
                    Me.PC21.Width = 4
                    Me.PC22.Width = 6
                End If
                If t1 = t2 Then
                    Me.PC21.Width = 4
                    Me.PC22.Width = 4
                End If
                x = 2.5 * skala : y = (katod - 2.5) * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(4.5, katod - 2.5, skala, 1, "t", "1")
                x = ld * skala : y = (katod - 1) * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(53, katod - 1, skala, 1, "t", "2")

            ' Three sheets with the extra on the right: t1 at the bottom, then t2 and t3 stacked
            ' above with gaps from sorts.
            Case "w4", "w5"
                tt(1) = t1 : tt(2) = t2 : tt(3) = t3 : nt(1) = 1 : nt(2) = 2 : nt(3) = 3
                Call sorts(tt, nt, 3, dt, ktt)
                x = 2.5 * skala : y = (katod - 1) * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(4.5, katod - 1, skala, 1, "t", "1")
                katod = katod - 1 - o1
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(53, katod, skala, 1, "t", "2")
                katod = katod - o2
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC23, x, y, ox, oy)
                Call wym_t(53, katod, skala, 2, "t", "3")
            ' Three sheets with the extra on the left: t2 at the bottom, then t1 and t3 above it.
            Case "w6", "w7" 'w wyciachnięciu ręczna
                tt(1) = t1 : tt(2) = t2 : tt(3) = t3 : nt(1) = 1 : nt(2) = 2 : nt(3) = 3
                Call sorts(tt, nt, 3, dt, ktt)
                x = ld * skala : y = (katod - 1) * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(53, katod - 1, skala, 1, "t", "2")
                katod = katod - 1 - o2
                x = 2.5 * skala : y = katod * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(4.5, katod, skala, 1, "t", "1")
                katod = katod - o1
                x = 2.5 * skala : y = katod * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC23, x, y, ox, oy)
                Call wym_t(4.5, katod, skala, 3, "t", "3")
            Case "w51"

                tt(1) = t1 : tt(2) = t2 : tt(3) = t3 : nt(1) = 1 : nt(2) = 2 : nt(3) = 3
                Call sorts(tt, nt, 3, dt, ktt)
                x = 2.5 * skala : y = (katod - 1) * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(4.5, katod - 1, skala, 1, "t", "1")
                katod = katod - 1 - o1
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(53, katod, skala, 1, "t", "2")
                katod = katod - o2
                x = 2.5 * skala : y = katod * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC23, x, y, ox, oy)
                Call wym_t(4.5, katod, skala, 3, "t", "3")
            Case "w71"

                tt(1) = t1 : tt(2) = t2 : tt(3) = t3 : nt(1) = 1 : nt(2) = 2 : nt(3) = 3
                Call sorts(tt, nt, 3, dt, ktt)
                x = ld * skala : y = (katod - 1) * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(53, katod - 1, skala, 1, "t", "2")
                katod = katod - 1 - o2
                x = 2.5 * skala : y = katod * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(4.5, katod, skala, 1, "t", "1")
                katod = katod - o1
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC23, x, y, ox, oy)
                Call wym_t(55, katod, skala, 4, "t", "3")

            Case "w8"
                ' Four sheets: left t1 and t3 stacked first, then right t2 and t4 above them.
                tt(1) = t1 : tt(2) = t2 : tt(3) = t3 : tt(4) = t4 : nt(1) = 1 : nt(2) = 2 : nt(3) = 3 : nt(4) = 4
                Call sorts(tt, nt, 4, dt, ktt)
                x = 2.5 * skala : y = (katod - 1) * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(4.5, katod - 1, skala, 1, "t", "1")
                katod = katod - 1 - o1
                x = 2.5 * skala : y = katod * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC23, x, y, ox, oy)
                Call wym_t(4.5, katod, skala, 2, "t", "3")
                katod = katod - o3
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(50.5, katod, skala, 1, "t", "2")
                katod = katod - o2
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC24, x, y, ox, oy)
                Call wym_t(50.5, katod, skala, 2, "t", "4")
            ' Z runs from the middle of the support (32.5) to 53. The left sheet ends at 53 and
            ' the right sheet starts at 28.75, so they overlap over the lap. u1 draws both 4 px
            ' with plain t labels; u2 draws the thicker one 6 px.
            Case "u1", "u2"
                po = (wymg) + ((wymp) - (wymg)) * 0.5
                ld = po
                Call wym(ld, rr - 2.25, skala)
                pd = 53
                Call wym(pd, rr - 2.25, skala)
                Me.PC1.Width = 2
                x = (po - 2) * skala : y = rr * skala : ox = (pd + 2) * skala : oy = rr * skala
                objGrafika.DrawLine(PC1, x, y, ox, oy)
                x = (po + 8) * skala : y = (rr - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x, y)
                If ww = "u1" Then
                    Me.PC21.Width = 4
                    Me.PC22.Width = 4
                    Call wym_t(4.5, katod - 1, skala, 1, "t", "")
                    Call wym_t(53, katod - 2.5, skala, 1, "t", "")
                Else
                    If t1 > t2 Then
                        Me.PC21.Width = 6
                        Me.PC22.Width = 4
                    Else
                        Me.PC21.Width = 4
                        Me.PC22.Width = 6
                    End If
                    If t1 = t2 Then
                        Me.PC21.Width = 4
                        Me.PC22.Width = 4
                    End If

                    Call wym_t(4.5, katod - 1, skala, 1, "t", "1")
                    Call wym_t(53, katod - 2.5, skala, 1, "t", "2")
                End If
                x = 2.5 * skala : y = (katod - 1) * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                ld = (wymg) + ((wymp) - (wymg)) * 0.25
                x = ld * skala : y = (katod - 2.5) * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)

            ' Mirror of u2: Z runs from 12 to the middle of the support, the right sheet starts at
            ' 12 and the left sheet ends at 36.25.
            Case "u3"
                po = 12
                ld = po
                Call wym(ld, rr - 2.25, skala)
                pd = (wymg) + ((wymp) - (wymg)) * 0.5
                Call wym(pd, rr - 2.25, skala)
                Me.PC1.Width = 2
                x = (po - 2) * skala : y = rr * skala : ox = (pd + 2) * skala : oy = rr * skala
                objGrafika.DrawLine(PC1, x, y, ox, oy)
                x = (po + 8) * skala : y = (rr - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x, y)

                If t1 > t2 Then
                    Me.PC21.Width = 6
                    Me.PC22.Width = 4
                Else
                    Me.PC21.Width = 4
                    Me.PC22.Width = 6
                End If
                If t1 = t2 Then
                    Me.PC21.Width = 4
                    Me.PC22.Width = 4
                End If
                Call wym_t(4.5, katod - 2.5, skala, 1, "t", "1")
                Call wym_t(53, katod - 1, skala, 1, "t", "2")

                x = ld * skala : y = (katod - 1) * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                pd = (wymg) + ((wymp) - (wymg)) * 0.75
                x = 2.5 * skala : y = (katod - 2.5) * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)

            ' Right sheet t2 is drawn lowest from unit 12 on, the right extra t3 above it, and the
            ' left sheet t1 on top, ending at 36.25. Example: o2 = 1.5 and o3 = 2 put t2 at 20, t3
            ' at 18.5 and t1 at 16.5.
            Case "u4"
                po = 12
                ld = po
                Call wym(ld, rr - 2.25, skala)
                pd = (wymg) + ((wymp) - (wymg)) * 0.5
                Call wym(pd, rr - 2.25, skala)
                Me.PC1.Width = 2
                x = (po - 2) * skala : y = rr * skala : ox = (pd + 2) * skala : oy = rr * skala
                objGrafika.DrawLine(PC1, x, y, ox, oy)
                x = (po + 8) * skala : y = (rr - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x, y)

                tt(1) = t1 : tt(2) = t2 : tt(3) = t3 : nt(1) = 1 : nt(2) = 2 : nt(3) = 3
                Call sorts(tt, nt, 3, dt, ktt)

                x = ld * skala : y = (katod - 1) * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(53, katod - 1, skala, 1, "t", "2")
                katod = katod - 1 - o2
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC23, x, y, ox, oy)
                Call wym_t(53, katod, skala, 2, "t", "3")
                pd = (wymg) + ((wymp) - (wymg)) * 0.75
                katod = katod - o3
                x = 2.5 * skala : y = katod * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(2.5, katod, skala, 1, "t", "1")

            ' Mirror of u4: left t1 lowest and the left extra t3 above it, both ending at 53, with
            ' the right sheet t2 on top from 28.75.
            Case "u7"
                po = (wymg) + ((wymp) - (wymg)) * 0.5
                ld = po
                Call wym(ld, rr - 2.25, skala)
                pd = 53
                Call wym(pd, rr - 2.25, skala)
                Me.PC1.Width = 2
                x = (po - 2) * skala : y = rr * skala : ox = (pd + 2) * skala : oy = rr * skala
                objGrafika.DrawLine(PC1, x, y, ox, oy)
                x = (po + 8) * skala : y = (rr - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x, y)

                tt(1) = t1 : tt(2) = t2 : tt(3) = t3 : nt(1) = 1 : nt(2) = 2 : nt(3) = 3
                Call sorts(tt, nt, 3, dt, ktt)
                x = 2.5 * skala : y = (katod - 1) * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(4.5, katod - 1, skala, 1, "t", "1")
                katod = katod - 1 - o1
                x = 2.5 * skala : y = katod * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC23, x, y, ox, oy)
                Call wym_t(10, katod, skala, 2, "t", "3")
                ld = (wymg) + ((wymp) - (wymg)) * 0.25
                katod = katod - o3
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(53, katod, skala, 2, "t", "2")

            ' Both extras, with Z from 12 to the middle of the support: right t2, then the right
            ' extra t4, then left t1 and the left extra t3, each raised by its own gap.
            Case "u8"
                po = 12
                ld = po
                Call wym(ld, rr - 2.25, skala)
                pd = (wymg) + ((wymp) - (wymg)) * 0.5
                Call wym(pd, rr - 2.25, skala)
                Me.PC1.Width = 2
                x = (po - 2) * skala : y = rr * skala : ox = (pd + 2) * skala : oy = rr * skala
                objGrafika.DrawLine(PC1, x, y, ox, oy)
                x = (po + 9) * skala : y = (rr - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x, y)

                tt(1) = t1 : tt(2) = t2 : tt(3) = t3 : tt(4) = t4 : nt(1) = 1 : nt(2) = 2 : nt(3) = 3 : nt(4) = 4
                Call sorts(tt, nt, 4, dt, ktt)
                x = ld * skala : y = (katod - 1) * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(53, katod - 1, skala, 1, "t", "2")
                katod = katod - 1 - o2
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC24, x, y, ox, oy)
                Call wym_t(53, katod, skala, 2, "t", "4")
                pd = (wymg) + ((wymp) - (wymg)) * 0.75
                katod = katod - o4
                x = 2.5 * skala : y = katod * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(2.5, katod, skala, 1, "t", "1")
                katod = katod - o1
                x = 2.5 * skala : y = katod * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC23, x, y, ox, oy)
                Call wym_t(2.5, katod, skala, 2, "t", "3")

            ' Mirror of u8: left t1 and t3 end at 53, and right t2 and t4 start at 28.75 above
            ' them.
            Case "u9"
                po = (wymg) + ((wymp) - (wymg)) * 0.5
                ld = po
                Call wym(ld, rr - 2.25, skala)
                pd = 53
                Call wym(pd, rr - 2.25, skala)
                Me.PC1.Width = 2
                x = (po - 2) * skala : y = rr * skala : ox = (pd + 2) * skala : oy = rr * skala
                objGrafika.DrawLine(PC1, x, y, ox, oy)
                x = (po + 8) * skala : y = (rr - 4.5) * skala
                objGrafika.DrawString("Z", objCzcionka, drawBrush1, x, y)

                tt(1) = t1 : tt(2) = t2 : tt(3) = t3 : tt(4) = t4 : nt(1) = 1 : nt(2) = 2 : nt(3) = 3 : nt(4) = 4
                Call sorts(tt, nt, 4, dt, ktt)
                x = 2.5 * skala : y = (katod - 1) * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC21, x, y, ox, oy)
                Call wym_t(4.5, katod - 1, skala, 1, "t", "1")
                katod = katod - 1 - o1
                x = 2.5 * skala : y = katod * skala
                ox = pd * skala : oy = y
                objGrafika.DrawLine(PC23, x, y, ox, oy)
                Call wym_t(4.5, katod, skala, 2, "t", "3")

                ld = (wymg) + ((wymp) - (wymg)) * 0.25
                katod = katod - o3
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC22, x, y, ox, oy)
                Call wym_t(53, katod, skala, 1, "t", "2")
                katod = katod - o2
                x = ld * skala : y = katod * skala
                ox = 62.5 * skala : oy = y
                objGrafika.DrawLine(PC24, x, y, ox, oy)
                Call wym_t(53, katod, skala, 2, "t", "4")
        End Select

        ' Clearing no lets Picture1_Paint copy the bitmap, and Invalidate asks for that paint.
        no = False
        objGrafika.Dispose()
        no = False
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Ranks the kk thicknesses and gives each sheet's pen the width grubos(rank) and its gap field
    ''' o1 to o4 the value odl(rank). Example: t1 1.0, t2 0.7 and t3 1.0 give PC22 4 px with o2 1.5,
    ''' and PC21 and PC23 both 6 px with gaps 1.5.
    ''' </summary>
    Public Sub sorts(ByVal tt() As Single, ByVal nury() As Integer, ByVal kk As Integer, ByVal grubos() As Single, ByVal odl() As Single)
        Dim i, r, v As Integer
        Dim w As Single
        ' Insertion sort of tt(1..kk) into ascending order, moving the sheet numbers in nury with
        ' them; equal values keep their order. Arrays are reference types, so the caller's tt and
        ' nt are reordered too.
        For i = 2 To kk
            w = tt(i)
            v = nury(i)
            r = i - 1
            While r >= 1
                If tt(r) <= w Then Exit While
                tt(r + 1) = tt(r)
                nury(r + 1) = nury(r)
                r = r - 1
            End While
            tt(r + 1) = w
            nury(r + 1) = v
        Next i
        ' The rank rises only when a thickness is strictly greater than the one before, so equal
        ' sheets share a width and a gap.
        i = 1
        Select Case nury(1)
            Case 1
                Me.PC21.Width = grubos(i) : o1 = odl(i)
            Case 2
                Me.PC22.Width = grubos(i) : o2 = odl(i)
            Case 3
                Me.PC23.Width = grubos(i) : o3 = odl(i)
            Case 4
                Me.PC24.Width = grubos(i) : o4 = odl(i)
        End Select
        If tt(2) > tt(1) Then i = i + 1 Else i = i
        Select Case nury(2)
            Case 1
                Me.PC21.Width = grubos(i) : o1 = odl(i)
            Case 2
                Me.PC22.Width = grubos(i) : o2 = odl(i)
            Case 3
                Me.PC23.Width = grubos(i) : o3 = odl(i)
            Case 4
                Me.PC24.Width = grubos(i) : o4 = odl(i)
        End Select
        If tt(3) > tt(2) Then i = i + 1 Else i = i
        Select Case nury(3)
            Case 1
                Me.PC21.Width = grubos(i) : o1 = odl(i)
            Case 2
                Me.PC22.Width = grubos(i) : o2 = odl(i)
            Case 3
                Me.PC23.Width = grubos(i) : o3 = odl(i)
            Case 4
                Me.PC24.Width = grubos(i) : o4 = odl(i)
        End Select
        ' The fourth sheet is ranked only for four-sheet codes; with kk = 3, PC24 and o4 keep
        ' their previous values.
        If kk > 3 Then
            If tt(4) > tt(3) Then i = i + 1 Else i = i
            Select Case nury(4)
                Case 1
                    Me.PC21.Width = grubos(i) : o1 = odl(i)
                Case 2
                    Me.PC22.Width = grubos(i) : o2 = odl(i)
                Case 3
                    Me.PC23.Width = grubos(i) : o3 = odl(i)
                Case 4
                    Me.PC24.Width = grubos(i) : o4 = odl(i)
            End Select
        End If
    End Sub

    Public Sub wym(ByVal x As Single, ByVal y As Single, ByVal ska As Single)
        Dim X1, Y1, X2, Y2 As Integer

        X1 = CInt(x * ska) : Y1 = CInt(y * ska) : X2 = X1 : Y2 = CInt((y + 4) * ska)
        objGrafika.DrawLine(PC1, X1, Y1, X2, Y2)
        X1 = CInt((x + 0.25 - 0.6) * ska) : Y1 = CInt((y + 1.9) * ska)
        X2 = CInt(0.8 * ska) : Y2 = CInt(0.8 * ska)
        rectProstokat.X = X1
        rectProstokat.Y = Y1
        rectProstokat.Width = X2
        rectProstokat.Height = Y2
        objGrafika.DrawRectangle(PC11, rectProstokat)
    End Sub

    ''' <summary>
    ''' Draws a leader from point (x, y) to a label t, with t1 as a smaller subscript when it is not
    ''' empty. Type 1 runs 5 units down-right, then 3 units across. Type 2 does the same upward.
    ''' Type 3 starts across and then slopes to (x + 8, y). Type 4 mirrors type 3 to the left,
    ''' ending at x - 3.
    ''' </summary>
    Public Sub wym_t(ByVal x As Single, ByVal y As Single, ByVal ska As Single, ByVal typ As Integer, ByVal t As String, ByVal t1 As String)
        Dim x1, y1, x2, y2 As Integer
        Select Case typ
            Case 1
                x1 = x * ska : y1 = y * ska : x2 = (x + 5) * ska : y2 = (y + 5) * ska
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 : y1 = y2 : x2 = (x + 8) * ska : y2 = y1
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = (x + 5) * ska : y1 = (y + 0.5) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)
                If t1 <> "" Then
                    x1 = (x + 6.5) * ska : y1 = (y + 1.5) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
            Case 2
                x1 = x * ska : y1 = y * ska : x2 = (x + 5) * ska : y2 = (y - 5) * ska
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 : y1 = y2 : x2 = (x + 8) * ska : y2 = y1
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = (x + 5) * ska : y1 = (y - 10) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)
                If t1 <> "" Then
                    x1 = (x + 6.5) * ska : y1 = (y - 8.5) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
            Case 3
                x1 = (x + 1) * ska : y1 = (y - 5) * ska : x2 = (x + 5) * ska : y2 = y1
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 : y1 = y2 : x2 = (x + 8) * ska : y2 = y * ska
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = (x + 1) * ska : y1 = (y - 10) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)
                If t1 <> "" Then
                    x1 = (x + 2.5) * ska : y1 = (y - 8.5) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
            Case 4
                x1 = (x + 5) * ska : y1 = (y - 5) * ska : x2 = (x + 1) * ska : y2 = y1
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = x2 : y1 = y2 : x2 = (x - 3) * ska : y2 = y * ska
                objGrafika.DrawLine(PC11, x1, y1, x2, y2)
                x1 = (x + 3) * ska : y1 = (y - 10) * ska
                objGrafika.DrawString(t, objCzcionka, drawBrush1, x1, y1)
                If t1 <> "" Then
                    x1 = (x + 4.5) * ska : y1 = (y - 8.5) * ska
                    objGrafika.DrawString(t1, objCzcionkam, drawBrush1, x1, y1)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Copies the off-screen drawing unscaled at 0,0 over the PictureBox; before the first drawing,
    ''' no is True and nothing is painted.
    ''' </summary>
    Private Sub Picture1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim objGrafika As Graphics
        If no Then
            Exit Sub
        End If
        objGrafika = e.Graphics
        objGrafika.DrawImage(m_objObszarRysowania, 0, 0, m_objObszarRysowania.Width, m_objObszarRysowania.Height)
    End Sub


End Class
