Imports System.Drawing
Imports System.Collections.Generic

''' <summary>
''' The statics as B7_Geom0.btnDalej runs them after the loads dialog: Zapisz_Stat writes the
''' analysis input from the geometry and the loads, then the path without point loads (Belka_Intrf_F
''' and BelkaR_F for fold 0, passes 0 and 1) or the fold path (BelkaR_F fold by fold), then the chart.
''' </summary>
Public Class StatykaTests

    ''' <summary>Geometry and loads as B7_Geom0 and the loads dialog leave them: spans of 6000 mm on
    ''' plain supports, J 25 cm4/m, one load q over the whole length with factor 1.00, no self-weight.
    ''' Geo.cfg as B7_Geom0.Zapisz_Geo writes it.</summary>
    Friend Shared Sub Belka(przesla As Integer, q As Single)
        App1 = Application.StartupPath
        Ile_L = przesla
        TotalL1 = 0
        For i = 1 To 8
            L(i) = If(i <= przesla, 6000, 0) : Jy(i) = 25 : TypPrzes(i) = 1
            If i <= przesla Then TotalL1 += 6000
        Next
        For i = 1 To 9
            TypPodp(i) = 1 : Zakl_LP(1, i) = 0 : Zakl_LP(2, i) = 0
        Next
        Z_Zak = 0.1
        Uw_cwl = 0
        Ile_qc = 1
        q1c(1) = q : q2c(1) = q : q1o(1) = q : q2o(1) = q : x1q(1) = 0 : x2q(1) = TotalL1 : Wspqc(1) = 1
        Ile_Pc = 0
        Using w As New StreamWriter(Okna.Plik("Configs\Geo.cfg"))
            w.WriteLine(przesla & " Liczba_pretow")
            For i = 1 To 8
                w.WriteLine(L(i) & " 1 25.00 L" & i)
            Next
            For i = 1 To 9
                w.WriteLine("1 P" & i)
            Next
            For i = 1 To 8
                w.WriteLine("0 0 0")
            Next
        End Using
    End Sub

    ''' <summary>The path without point loads, as btnDalej runs it.</summary>
    Friend Shared Sub BezSkupionych()
        Dim ii_f As Integer
        Zapisz_Stat()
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
        Next
    End Sub

    ''' <summary>The fold path as btnDalej runs it, for the folds 1 to n_fald; returns the folds
    ''' that were analysed (BelkaR_F left jj_f non-zero), with the last one's results left in MG_.</summary>
    Private Shared Function Faldy() As List(Of Integer)
        Dim liczone As New List(Of Integer)
        Zapisz_Stat()
        podzia = podzia_kop : j_nf = j_nf_kop
        For ip = 1 To 7
            For jp = 1 To 10
                Pc_nf_0(ip, jp) = 0
                Pc_nf_1(ip, jp) = 0
            Next
        Next
        For ii_f = 1 To n_fald
            jj_f = ii_f
            For KT1 = 0 To 1
                For ip = 1 To 7
                    For jp = 1 To 10
                        Pc_nf(ip, jp) = If(KT1 = 0, Pc_nf_0(ip, jp), Pc_nf_1(ip, jp))
                    Next
                Next
                BelkaR_F(jj_f, KT1, NP, NL, NR, MG_RR, MG_SW, MG_DS, MG_MP, MG_RE, MG_UG, MG_UGP, MG_MPP)
                If jj_f = 0 Then Exit For
                For ip = 1 To 7
                    For jp = 1 To 10
                        If KT1 = 0 Then Pc_nf_0(ip, jp) = Pc_nf(ip, jp) Else Pc_nf_1(ip, jp) = Pc_nf(ip, jp)
                    Next
                Next
            Next
            If jj_f <> 0 Then liczone.Add(ii_f)
        Next
        Return liczone
    End Function

    Private Shared Function Suma_reakcji() As Single
        Dim s As Single = 0
        For r = 1 To NR
            s += MG_RE(r, 2)
        Next
        Return s
    End Function

    <Fact>
    Public Sub Dwa_przesla_daja_moment_podporowy_reakcje_i_wykres()
        Using o As New Okna()
            Belka(2, 1.0!)
            BezSkupionych()
            Assert.Equal(3, NP)
            Assert.Equal(-4.5, MG_SW(1, 6), 3)
            Assert.Equal(-4.5, MG_SW(2, 5), 3)
            Assert.Equal(3, NR)
            Assert.Equal(2.25, MG_RE(1, 2), 3)
            Assert.Equal(7.5, MG_RE(2, 2), 3)
            Assert.Equal(2.25, MG_RE(3, 2), 3)

            File.Delete(Okna.Plik("Wykres.bmp"))
            Using w As New BP7_Wykres()
                w.ShowDialog()
            End Using
            ' Deflection green, moment magenta, shear red.
            Dim kolory As New HashSet(Of Integer)
            Using b As New Bitmap(Okna.Plik("Wykres.bmp"))
                For x = 0 To b.Width - 1
                    For y = 0 To b.Height - 1
                        kolory.Add(b.GetPixel(x, y).ToArgb())
                    Next
                Next
            End Using
            Assert.Contains(Color.Green.ToArgb(), kolory)
            Assert.Contains(Color.Magenta.ToArgb(), kolory)
            Assert.Contains(Color.Red.ToArgb(), kolory)
        End Using
    End Sub

    <Fact>
    Public Sub Jedno_przeslo_daje_moment_przeslowy_a_ciezar_wlasny_dochodzi_z_GammaCwla()
        Using o As New Okna()
            Belka(1, 1.0!)
            BezSkupionych()
            Assert.Equal(2, NP)
            Assert.Equal(4.5, MG_MP(1), 3)

            ' Self-weight gk 0.2 over the whole beam: characteristic 1.2, design 1.5 + 1.35 * 0.2.
            Uw_cwl = 1 : GammaCwla = 1.35 : Wybr_t_nr = 2 : gk(2) = 0.2
            q1o(1) = 1.5 : q2o(1) = 1.5
            BezSkupionych()
            Assert.Equal((1.5 + 0.27) * 4.5, MG_MP(1), 3)
            Assert.Equal(5 * 1.2 * 6 ^ 4 / 384 / (210000000.0 * 25 * 0.00000001) * 1000, MG_UG(1, 1), 1)
        End Using
    End Sub

    ''' <summary>A lap at support 2 (Z_Zak 0.1 of 6000 each side) adds the lap's ends as nodes, with
    ''' both sheets' J over the lap, as the report and the chart read them; laps at every support of
    ''' eight spans fill the node arrays.</summary>
    <Fact>
    Public Sub Zaklad_dodaje_wezly_na_koncach_z_podwojnym_J()
        Using o As New Okna()
            Belka(2, 1.0!)
            TypPodp(2) = 5
            BezSkupionych()
            Assert.Equal(5, NP)
            Assert.Equal({1, -1, 5, -2, 1}, TypW.Skip(1).Take(5).ToArray())
            Assert.Equal({0!, 5.4!, 6.0!, 6.6!, 12.0!}, Wspol_W.Take(5).Select(Function(x) CSng(Math.Round(x, 3))).ToArray())
            Assert.Equal({25.0!, 50.0!, 50.0!, 25.0!}, Jstat.Skip(1).Take(4).ToArray())
            Assert.Equal(0.6!, DoW2Z(2), 3)
            Assert.Equal({"1 0.000 1 25.000", "2 5.400 0 50.000", "3 6.000 1 50.000", "4 6.600 0 25.000", "5 12.000 1 0.000"},
                         File.ReadAllLines(Okna.Plik("Configs\Dostat.cfg")))
            Assert.Equal(12.0, Suma_reakcji(), 3)
            Assert.Equal(3, NR)

            ' The most the form allows: 8 spans with laps at all 7 inner supports, 23 nodes.
            Belka(8, 1.0!)
            For i = 2 To 8
                TypPodp(i) = 5
            Next
            BezSkupionych()
            Assert.Equal(23, NP)
            Assert.Equal(9, NR)
            Assert.Equal(48.0, Suma_reakcji(), 2)

            ' Laps of 0.1 x 6000 on both sides of a 1200 mm middle span meet in one point, an
            ' element of zero length: the statics stop both passes, and the next beam is solved.
            Belka(3, 1.0!)
            L(2) = 1200 : TotalL1 = 13200 : x2q(1) = TotalL1
            TypPodp(2) = 5 : TypPodp(3) = 5
            BezSkupionych()
            Assert.Equal(8, NP)
            Belka(2, 1.0!)
            BezSkupionych()
            Assert.Equal(12.0, Suma_reakcji(), 3)
        End Using
    End Sub

    ''' <summary>A point load of 2 kN at mid-span 1 on fold 1 (pitch 0.2 m, 4 folds): only fold 1 is
    ''' analysed, and its reactions carry the strip's 1.00 x 0.2 x 12 plus 0.52 of the load; loads
    ''' on several folds share out to their neighbours at their own points.</summary>
    <Fact>
    Public Sub Sila_skupiona_na_faldzie_liczona_na_sciezce_fald()
        Using o As New Okna()
            Belka(2, 1.0!)
            Ile_Pc = 1
            obc_P(1, 1) = 2 : obc_P(2, 1) = 2 : obc_P(3, 1) = 3000 : obc_P(4, 1) = 1 : obc_P(5, 1) = 1 : obc_P(6, 1) = 0
            n_fald = 4 : podzia_kop = 0.2 : j_nf_kop = 0.2 : s_fald = 200
            Assert.Equal({1}, Faldy())
            Assert.Equal(0.2 * 12 + 0.52 * 2, Suma_reakcji(), 3)
            Assert.True(File.ReadAllText(Okna.Plik("Strn\A0.dan")).Contains("Sila"))

            ' The same load on the last fold of a sheet with 7 folds.
            obc_P(5, 1) = 7 : n_fald = 7
            Assert.Equal({7}, Faldy())
            Assert.Equal(0.2 * 12 + 0.52 * 2, Suma_reakcji(), 3)

            ' A load on fold 3 at 1500 mm, then two equal loads on fold 1 at mid-span 1 and one on
            ' fold 2 at 1500 mm: fold 2 takes both fold-1 side shares, 0.24 x 2 each, at mid-span,
            ' and at 1500 mm the fold-3 side share 0.18 x 2 with its own 0.64 x 2.
            Ile_Pc = 4
            Dim fald = {3, 1, 1, 2}, x = {1500, 3000, 3000, 1500}
            For k = 1 To 4
                obc_P(1, k) = 2 : obc_P(2, k) = 2 : obc_P(3, k) = x(k - 1) : obc_P(4, k) = 1 : obc_P(5, k) = fald(k - 1) : obc_P(6, k) = 0
            Next
            n_fald = 4
            Faldy()
            Assert.Equal(2, nPc_nf(2))
            Assert.Equal(1.5!, Pc_xod(2, 1)) : Assert.Equal(0.18 * 2 + 0.64 * 2, Pc_nf(2, 1), 3)
            Assert.Equal(3.0!, Pc_xod(2, 2)) : Assert.Equal(2 * 0.24 * 2, Pc_nf(2, 2), 3)
        End Using
    End Sub

    ''' <summary>The whole path as a user takes it: start screen, Data II, the first S320 sheet,
    ''' two spans of 6000 mm, one distributed load of 1.00 kN/m2 over the whole length (the loads
    ''' dialog's defaults), then the statics, the chart and the report, which is closed with Exit.</summary>
    <Fact>
    Public Sub Geometria_obciazenie_statyka_i_wykres_przez_B7_Geom0()
        Using o As New Okna()
            ' A new run of the program: the geometry form reads Geo.cfg.
            Ile_L = 0
            Dim wita = o.Start()
            Dim M_podp, R1, R2, R3 As Single
            File.Delete(Okna.Plik("Wykres.bmp"))
            o.Gdy(Of BP7_Danebc)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Wybblachy)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of B7_Geom0)(Sub(f)
                                   f.rbL2.Checked = True
                                   f.txbL1.Text = "6000" : f.txbL2.Text = "6000"
                                   f.btnDalej.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDodaj_obc.PerformClick())
            o.Gdy(Of BP7_Belka_qc)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDalej.PerformClick())
            ' Back on the report returns to the loads dialog; a second load doubles the results.
            o.Gdy(Of BP7_Wyniki2)(Sub(f) f.tbWroc.PerformClick())
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDodaj_obc.PerformClick())
            o.Gdy(Of BP7_Belka_qc)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Wyniki2)(Sub(f)
                                      M_podp = MG_SW(1, 6) : R1 = MG_RE(1, 2) : R2 = MG_RE(2, 2) : R3 = MG_RE(3, 2)
                                      f.tbExit.PerformClick()
                                  End Sub)
            wita.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.Equal(-9.0, M_podp, 3)
            Assert.Equal(4.5, R1, 3)
            Assert.Equal(15.0, R2, 3)
            Assert.Equal(4.5, R3, 3)
            Assert.True(File.Exists(Okna.Plik("Wykres.bmp")))
            Assert.Contains("15.00", File.ReadAllText(Okna.Plik("BP.wyd"), System.Text.Encoding.Unicode))
        End Using
    End Sub
End Class
