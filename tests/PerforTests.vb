Imports System.Text
Imports System.Collections.Generic

''' <summary>
''' Perforated sheets (start screen "Perforowane", Perfo = 1): the sheet choice lists the
''' perforated catalogue blstlP (Baza\blP320.txt, blP350.txt) and reads their Baza tables, the
''' blSty key is found by the number after "=" in the sheet's header, and the report BP71_WynikiP
''' takes its resistances from the sheet's Perfor\BPer&lt;n&gt; tables.
''' </summary>
Public Class PerforTests

    ''' <summary>Start screen with Perforowane and Nietypowy, as a user sets them.</summary>
    Private Shared Function StartPerfor(o As Okna) As BP7_Wita
        Dim wita = o.Start()
        ' As a new run of the program leaves it, whatever an earlier test's report left.
        Tryb_powrotu = 0
        wita.rbt2.Checked = True
        wita.rbt4.Checked = True
        Return wita
    End Function

    ''' <summary>Continue from the start screen and the data form (S320, then S350 and Negatyw)
    ''' reaches the sheet choice, which lists only the perforated sheet of that grade, reads its
    ''' thicknesses and its p or n table, and finds its own blSty record (no pitch dialog). Back on
    ''' the start screen with full sheets, the same sheet choice lists the full-sheet catalogue.</summary>
    <Fact>
    Public Sub Wybor_blachy_pokazuje_blachy_perforowane_i_czyta_ich_tablice()
        Using o As New Okna()
            Dim wita = StartPerfor(o)
            Dim lista1 As String() = Nothing, lista2 As String() = Nothing
            Dim grub As String() = Nothing
            Dim Jk1 As Single, Jk2 As Single, plik1 As String = "", plik2 As String = ""
            Dim po1 As Single, fald1 As Integer, po2 As Single, fald2 As Integer
            o.Gdy(Of BP7_Danebc)(Sub(f)
                                     f.rbtS320.Checked = True : f.rbtPozytyw.Checked = True
                                     f.btnDalej.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        lista1 = f.cmbBlachy.Items.Cast(Of String).ToArray()
                                        grub = f.cmbGrubosci.Items.Cast(Of String).ToArray()
                                        f.cmbGrubosci.SelectedIndex = 2
                                        Jk1 = Jk(Wybr_t_nr) : plik1 = Nr_plikuS
                                        po1 = podzia_kop : fald1 = n_fald
                                        f.btnWroc.PerformClick()
                                    End Sub)
            o.Gdy(Of BP7_Danebc)(Sub(f)
                                     f.rbtS350.Checked = True : f.rbtNegatyw.Checked = True
                                     f.btnDalej.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        lista2 = f.cmbBlachy.Items.Cast(Of String).ToArray()
                                        f.cmbGrubosci.SelectedIndex = 0
                                        Jk2 = Jk(Wybr_t_nr) : plik2 = Nr_plikuS
                                        po2 = podzia_kop : fald2 = n_fald
                                        f.btnWroc.PerformClick()
                                    End Sub)
            o.Gdy(Of BP7_Danebc)(Sub(f) f.btnWroc.PerformClick())
            wita.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.Equal({"BTP55=1 S320"}, lista1)
            Assert.Equal({"0.75", "0.88", "1.00"}, grub)
            ' Baza\BTP55p.dan line 1, third thickness; Baza\BTP85n.dan line 1, first thickness.
            Assert.Equal(31.6!, Jk1)
            Assert.Equal("1", plik1)
            Assert.Equal({"BTP85=2 S350"}, lista2)
            Assert.Equal(57.6!, Jk2)
            Assert.Equal("2", plik2)
            ' Baza\blSty.txt: BTP55=1, 0.1875, 70, 55, 5 and BTP85=2, 0.2800, 70, 85, 4.
            Assert.Equal(0.1875!, po1) : Assert.Equal(5, fald1)
            Assert.Equal(0.28!, po2) : Assert.Equal(4, fald2)

            Dim lista3 As String() = Nothing
            wita.rbt1.Checked = True
            o.Gdy(Of BP7_Danebc)(Sub(f)
                                     f.rbtS320.Checked = True
                                     f.btnDalej.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        lista3 = f.cmbBlachy.Items.Cast(Of String).ToArray()
                                        f.btnWroc.PerformClick()
                                    End Sub)
            o.Gdy(Of BP7_Danebc)(Sub(f) f.btnWroc.PerformClick())
            wita.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Equal({"BT20 S320", "BT150 S320"}, {lista3.First(), lista3.Last()})
        End Using
    End Sub

    ''' <summary>The report's texts (the line after each text record), joined by "|".</summary>
    Private Shared Function Teksty() As String
        Dim linie = File.ReadAllLines(Okna.Plik("BP.wyd"), Encoding.Unicode)
        Dim t As New StringBuilder("|")
        For k = 0 To linie.Length - 2
            If linie(k).StartsWith("3,") Then t.Append(linie(k + 1)).Append("|")
        Next
        Return t.ToString()
    End Function

    ''' <summary>BTP55 0.75 mm (Pozytyw, b = 100 mm) chosen in the sheet choice, on two spans of
    ''' 2000 mm with 1.00 kN/m2, as the geometry form and the loads dialog leave them; then
    ''' Zapisz_Stat as B7_Geom0 runs it.</summary>
    Private Shared Sub BTP55_dwa_przesla(o As Okna)
        StartPerfor(o)
        Ister_wyb = 1 : StalW(3) = 1 : StalW(4) = 0 : Pozytyw = True : Wybr_t_nr = 1
        o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                    Ident = f.cmbBlachy.Text : IdentGr = f.cmbGrubosci.Text
                                    f.btnWroc.PerformClick()
                                End Sub)
        Using w As New BP7_Wybblachy() : w.ShowDialog() : End Using
        b = 100 : Norma = 2010 : Uw_cwl = 0
        Ile_L = 2 : TotalL1 = 4000
        For i = 1 To 8
            L(i) = If(i <= 2, 2000, 0) : Jy(i) = Jk(Wybr_t_nr) : TypPrzes(i) = 1
        Next
        For i = 1 To 9
            TypPodp(i) = 1 : Zakl_LP(1, i) = 0 : Zakl_LP(2, i) = 0
        Next
        Ile_qc = 1 : q1c(1) = 1 : q2c(1) = 1 : q1o(1) = 1 : q2o(1) = 1 : x1q(1) = 0 : x2q(1) = 4000 : Wspqc(1) = 1
        Ile_Pc = 0
        Geometria()
    End Sub

    ''' <summary>Geo.cfg as B7_Geom0 writes it for L and TypPodp, then Zapisz_Stat.</summary>
    Private Shared Sub Geometria()
        File.WriteAllText(Okna.Plik("Configs\Geo.cfg"), Ile_L & " Liczba_pretow" & vbLf &
                          String.Concat(Enumerable.Range(1, 8).Select(Function(i) L(i) & " 1 22.40 L" & i & vbLf)) &
                          String.Concat(Enumerable.Range(1, 9).Select(Function(i) TypPodp(i) & " P" & i & vbLf)))
        Zapisz_Stat()
    End Sub

    ''' <summary>The statics without point loads (podzia 1), as B7_Geom0 runs them.</summary>
    Private Shared Sub Statyka()
        podzia = 1 : j_nf = 1
        BP_StatF.Belka_Intrf_F()
        For iil = 0 To 1
            BP_StatF.BelkaR_F(0, iil, NP, NL, NR, MG_RR, MG_SW, MG_DS, MG_MP, MG_RE, MG_UG, MG_UGP, MG_MPP)
        Next
    End Sub

    ''' <summary>The chart, then the report window as B7_Geom0 shows them, left with Back; returns
    ''' the report's texts.</summary>
    Private Shared Function Raport(o As Okna) As String
        Using w As New BP7_Wykres() : w.ShowDialog() : End Using
        File.Delete(Okna.Plik("BP.wyd"))
        o.Gdy(Of BP71_WynikiP)(Sub(f) f.tbWroc.PerformClick())
        Kontynuacja = True
        Using w As New BP71_WynikiP() : w.ShowDialog() : End Using
        Assert.True(o.Wszystko)
        ' Back: B7_Geom0 shows the loads dialog again.
        Assert.Equal(0, Tryb_powrotu)
        Assert.True(Kontynuacja)
        Return Teksty()
    End Function

    ''' <summary>The path without point loads (podzia 1). From Perfor\BPer1.dan (spans 500, 750,
    ''' 1000, ...): BPer1p.dan row 1 gives R_Rd = 28.00 x 500 / 2000 = 7.00 and, at 1000 mm where
    ''' p x L first drops below 0.97 x 28.00 x 500, M_Rd = 12.80 x 1.0² / 8 x 1.025 = 1.64;
    ''' BPer1n.dan row 1 gives Mp_Rd = 12.00 / 8 x 1.025 = 1.54; RB_Rd = 7.00 x 2 (0.5 + √(0.02 x
    ''' 100 / 0.75)) / (0.5 + √(0.2 / 0.75)) = 29.38. The statics give reactions 0.75, 2.50, 0.75,
    ''' support moment -0.50 and span moments 0.28.</summary>
    <Fact>
    Public Sub Raport_perforowany_ma_nosnosci_z_tablic_Perfor_i_wartosci_statyki()
        Using o As New Okna()
            BTP55_dwa_przesla(o)
            Statyka()
            Dim t = Raport(o)
            Assert.Contains("|BTP55=1 S320  t = 0.75 mm|", t)
            Assert.Contains("| = 22.40|", t)
            Assert.Contains("|1 (6.13)        R|", t)
            Assert.Equal(2, t.Split({"| = 0.75 / 7.00 = 10.7%|"}, StringSplitOptions.None).Length - 1)
            Assert.Contains("|2 (6.13)        R|", t)
            Assert.Contains("| = 2.50 / 29.38 = 8.5%|", t)
            Assert.Contains("|2 (6.7)          |M|", t)
            Assert.Contains("| = 0.50 / 1.54 = 32.5 %|", t)
            Assert.Contains("|) / 1.25 = (0.50 / 1.54 + 2.50 / 29.38) / 1.25 = |32.8 %|", t)
            Assert.Contains("|1 - 2 (6.7)       M|", t)
            Assert.Equal(2, t.Split({"| = 0.28 / 1.64|"}, StringSplitOptions.None).Length - 1)
            Assert.Contains("|" & Msgtxt(50) & "  32.8 %|", t)
            ' No point loads: no point-load checks.
            Assert.DoesNotContain("|" & Msgtxt(72) & "|", t)

            ' Then an overhang of 250 mm and a span of 1000 mm: support 3's check reads the
            ' reaction it prints, not the earlier beam's 0.75 left past this beam's two, and the
            ' span's deflection is listed beside the overhang's.
            Ile_L = 2 : L(1) = 250 : L(2) = 1000 : TotalL1 = 1250 : x2q(1) = 1250 : TypPodp(1) = 3
            Geometria()
            Statyka()
            t = Raport(o)
            Assert.Contains("|3 (6.13)        R|", t)
            Assert.Contains("| = 0.47 / 7.00 = 6.7%|", t)
            Assert.Contains("|" & Msgtxt(50) & "  6.7 %|", t)
            Assert.Contains("|2 - 3    max: ", t)
        End Using
    End Sub

    ''' <summary>The fold path: 1 kN at x = 1000 mm on fold 1 (pitch 0.1875 m and 5 folds from the
    ''' sheet's blSty record), as B7_Geom0 runs it. The resistances are per fold (R_Rd 7.00 x
    ''' 0.1875 = 1.31, M_Rd 1.64 x 0.1875 = 0.31), and the worst point, with a positive moment, is
    ''' checked against M_Rd; the maximum utilisation is that check's, not one against the smaller
    ''' Mp_Rd.</summary>
    <Fact>
    Public Sub Sila_skupiona_na_faldzie_sprawdzana_z_nosnoscia_swojego_znaku()
        Using o As New Okna()
            BTP55_dwa_przesla(o)
            Ile_Pc = 1
            obc_P(1, 1) = 1 : obc_P(2, 1) = 1 : obc_P(3, 1) = 1000 : obc_P(4, 1) = 1 : obc_P(5, 1) = 1 : obc_P(6, 1) = 0
            Assert.Equal(0.1875!, podzia_kop) : Assert.Equal(5, n_fald)
            podzia = podzia_kop : j_nf = j_nf_kop
            For ip = 1 To 7
                For jp = 1 To 10
                    Pc_nf(ip, jp) = 0
                Next
            Next
            jj_f = 1
            For KT1 = 0 To 1
                BP_StatF.BelkaR_F(jj_f, KT1, NP, NL, NR, MG_RR, MG_SW, MG_DS, MG_MP, MG_RE, MG_UG, MG_UGP, MG_MPP)
            Next
            jj_f = -1
            Dim t = Raport(o)
            Assert.Contains("| = 0.34 / 1.31 = 26.0%|", t)
            Assert.Contains("|" & Msgtxt(73) & " " & Msgtxt(74) & "  x=1000mm     |M|", t)
            Assert.Contains("| = 0.25 / 0.31 = 80.6 %|", t)
            Assert.Contains("| = 94.7%|" & Msgtxt(50) & "  94.7 %|", t)
        End Using
    End Sub

    ''' <summary>The whole path as a new user takes it: Perforowane and Nietypowy, Continue through
    ''' the data form and the perforated sheet list to the geometry (two spans of 2000 mm), the
    ''' loads (1.00 kN/m2 over the whole length), the statics and the perforated report; Back in
    ''' the report shows the loads dialog again, and Exit closes everything but the start screen,
    ''' as on the full-sheet path.</summary>
    <Fact>
    Public Sub Perforowane_od_startu_do_raportu_a_Wroc_i_Zakoncz_jak_dla_pelnych()
        Using o As New Okna()
            Dim wita = StartPerfor(o)
            Dim raporty As New List(Of String)
            o.Gdy(Of BP7_Danebc)(Sub(f)
                                     f.rbtS320.Checked = True : f.rbtPozytyw.Checked = True
                                     f.txbB.Text = "100"
                                     f.btnDalej.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        f.cmbGrubosci.SelectedIndex = 0
                                        f.btnDalej.PerformClick()
                                    End Sub)
            o.Gdy(Of B7_Geom0)(Sub(f)
                                   f.rbL2.Checked = True
                                   f.txbL1.Text = "2000" : f.txbL2.Text = "2000"
                                   f.btnDalej.PerformClick()
                               End Sub)
            ' The loads dialog's own load: 1.00 kN/m2 over the whole length, factor 1.00.
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDodaj_obc.PerformClick())
            o.Gdy(Of BP7_Belka_qc)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP71_WynikiP)(Sub(f)
                                       raporty.Add(Teksty())
                                       f.tbWroc.PerformClick()
                                   End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP71_WynikiP)(Sub(f)
                                       raporty.Add(Teksty())
                                       f.tbExit.PerformClick()
                                   End Sub)
            wita.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.Equal(2, raporty.Count)
            For Each t In raporty
                Assert.Contains("|BTP55=1 S320  t = 0.75 mm|", t)
                ' BPer1p.dan: R_Rd 7.00; the statics: end reactions 0.75 (see the report test above).
                Assert.Equal(2, t.Split({"| = 0.75 / 7.00 = 10.7%|"}, StringSplitOptions.None).Length - 1)
                Assert.Contains("| = 0.50 / 1.54 = 32.5 %|", t)
                Assert.Contains("|" & Msgtxt(50) & "  32.8 %|", t)
            Next
            Assert.Equal(5, Tryb_powrotu)
            Assert.Equal({"BP7_Wita"}, Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).Select(Function(f) f.GetType().Name).ToArray())
        End Using
    End Sub

    ''' <summary>Perforowane and Typowy: the typical data (two spans of 2000 mm, 1.00 kN/m2), the
    ''' perforated sheet list, the prefilled geometry and loads and the statics reach the perforated
    ''' report with the BPer1 resistances, as on the non-typical path.</summary>
    <Fact>
    Public Sub Perforowane_typowe_do_raportu_z_tablic_Perfor()
        Using o As New Okna(120)
            Dim wita = StartPerfor(o)
            wita.rbt3.Checked = True
            Dim t As String = "", lista As String() = Nothing
            o.Gdy(Of BP7_Dane)(Sub(f)
                                   f.rbtSchemat1.Checked = True
                                   f.txbL.Text = "2000"
                                   f.txbObcOb.Text = "1.00"
                                   f.txbObcCh.Text = "1.00"
                                   f.btnDalej.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        lista = f.cmbBlachy.Items.Cast(Of String).ToArray()
                                        f.cmbGrubosci.SelectedIndex = 0
                                        f.btnDalej.PerformClick()
                                    End Sub)
            o.Gdy(Of B7_Geom0)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP71_WynikiP)(Sub(f)
                                       t = Teksty()
                                       f.tbExit.PerformClick()
                                   End Sub)
            wita.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.Equal({"BTP55=1 S320"}, lista)
            Assert.Contains("|BTP55=1 S320  t = 0.75 mm|", t)
            Assert.Equal(2, t.Split({"| = 0.75 / 7.00 = 10.7%|"}, StringSplitOptions.None).Length - 1)
            Assert.Contains("| = 0.50 / 1.54 = 32.5 %|", t)
        End Using
    End Sub
End Class
