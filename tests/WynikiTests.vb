Imports System.Text
Imports System.Drawing
Imports System.Collections.Generic

''' <summary>
''' The results report BP7_Wyniki2 on the statics' two-span example (2 x 6000 mm, 1.00 kN/m2 over
''' the whole length, no self-weight): its page, its toolbar (comment, logo, print, print with
''' choice, export, back, exit) and the renderer stand-in stubs\W98_prt that draws and prints it.
''' The sheet is chosen by BP7_Wybblachy from the shipped Baza tables; the geometry and the loads
''' are set as the geometry form and the loads dialog leave them, and the statics and the chart
''' run as B7_Geom0 runs them.
''' </summary>
Public Class WynikiTests

    Private Shared ReadOnly Wyjscia() As String = {"$a2.emf", "W98_prt_druk.png", "W98_prt_drukW.png", "W98_prt_eksport.png"}

    ''' <summary>Runs the chain up to the report: sheet, geometry, loads, statics, chart.</summary>
    Private Shared Sub DwaPrzesla(o As Okna, Optional podpora2 As Integer = 1)
        o.Start()
        Ister_wyb = 1
        o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                     Ident = f.cmbBlachy.Text : IdentGr = f.cmbGrubosci.Text
                                     f.btnWroc.PerformClick()
                                 End Sub)
        Using w As New BP7_Wybblachy() : w.ShowDialog() : End Using
        Ile_L = 2 : TotalL1 = 12000
        For i = 1 To 8
            L(i) = If(i <= 2, 6000, 0) : Jy(i) = Jk(Wybr_t_nr) : TypPrzes(i) = 1
        Next
        For i = 1 To 9
            TypPodp(i) = If(i = 2, podpora2, 1) : Zakl_LP(1, i) = 0 : Zakl_LP(2, i) = 0
        Next
        Ile_qc = 1 : q1c(1) = 1 : q2c(1) = 1 : q1o(1) = 1 : q2o(1) = 1 : x1q(1) = 0 : x2q(1) = 12000 : Wspqc(1) = 1
        Ile_Pc = 0 : Uw_cwl = 0
        Dim J = NaszFor(Jk(Wybr_t_nr), "0.00")
        File.WriteAllText(Okna.Plik("Configs\Geo.cfg"), "2 Liczba_pretow" & vbLf & "6000 1 " & J & " L1" & vbLf & "6000 1 " & J & " L2" & vbLf &
                          String.Concat(Enumerable.Range(3, 6).Select(Function(i) "0 1 " & J & " L" & i & vbLf)) &
                          String.Concat(Enumerable.Range(1, 9).Select(Function(i) "1 P" & i & vbLf)))
        Zapisz_Stat()
        podzia = 1 : j_nf = 1
        BP_StatF.Belka_Intrf_F()
        Dim ii_f = 0
        For iil = 0 To 1
            BP_StatF.BelkaR_F(ii_f, iil, NP, NL, NR, MG_RR, MG_SW, MG_DS, MG_MP, MG_RE, MG_UG, MG_UGP, MG_MPP)
        Next
        Using w As New BP7_Wykres() : w.ShowDialog() : End Using
        For Each p In Wyjscia
            File.Delete(Okna.Plik(p))
        Next
    End Sub

    Private Shared Function Raport() As String
        Return File.ReadAllText(Okna.Plik("BP.wyd"), Encoding.Unicode)
    End Function

    ''' <summary>The report's texts (the line after each text record), joined by "|".</summary>
    Private Shared Function Teksty() As String
        Dim linie = File.ReadAllLines(Okna.Plik("BP.wyd"), Encoding.Unicode)
        Dim t As New StringBuilder("|")
        For k = 0 To linie.Length - 2
            If linie(k).StartsWith("3,") Then t.Append(linie(k + 1)).Append("|")
        Next
        Return t.ToString()
    End Function

    <Fact>
    Public Sub Raport_pokazuje_strone_z_danymi_wezlami_reakcjami_i_momentami_a_Wroc_wraca()
        Using o As New Okna()
            DwaPrzesla(o)
            Dim obraz As Image = Nothing
            o.Gdy(Of BP7_Wyniki2)(Sub(f)
                                      obraz = f.Picture2.Image
                                      f.tbWroc.PerformClick()
                                  End Sub)
            Kontynuacja = True
            Using w As New BP7_Wyniki2() : w.ShowDialog() : End Using
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.NotNull(obraz)
            Assert.Equal(675, obraz.Width)
            Dim t = Teksty()
            Assert.Contains("|" & Nagl4 & "|", t)
            Assert.Contains("| = 6000|", t)
            ' The node table: numbers, x in mm, support codes.
            Dim podp = Msgtxt(42)
            Assert.Contains("|" & Msgtxt(77) & "|x =|" & Msgtxt(78) & "|1|0|2|6000|3|12000|" & podp & "|" & podp & "|" & podp & "|", t)
            ' The support checks with the reactions and the support moment, then the span moments.
            Assert.Contains("|1 : (6.13)        R|", t)
            Assert.Contains("| = 2.25 / ", t)
            Assert.Contains("| = 7.50 / ", t)
            Assert.Contains("|2 : (6.7)          |M|", t)
            Assert.Contains("| = 4.50 / ", t)
            Assert.Contains("|3 : (6.13)        R|", t)
            Assert.Contains("|1 - 2 (6.7)       M|", t)
            Assert.Contains("|2 - 3 (6.7)       M|", t)
            Assert.Equal(2, t.Split({"| = 2.53 / "}, StringSplitOptions.None).Length - 1)
            ' Back: the caller goes on to the loads dialog again.
            Assert.Equal(0, Tryb_powrotu)
            Assert.True(Kontynuacja)
        End Using
    End Sub

    <Fact>
    Public Sub Komentarz_przebudowuje_raport_z_nowym_tytulem_a_Zakoncz_zapisuje_go_w_BP7cfg()
        Using o As New Okna()
            DwaPrzesla(o)
            Dim przed As Byte() = Nothing, po As Byte() = Nothing
            Dim zamknieta As BP7_Wyniki2 = Nothing
            o.Gdy(Of BP7_Wyniki2)(Sub(f)
                                      przed = File.ReadAllBytes(Okna.Plik("$a2.emf"))
                                      f.tbKoment.PerformClick()
                                  End Sub)
            Dim pokazany As String = ""
            o.Gdy(Of BP7_Koment)(Sub(f)
                                     pokazany = f.txbNagl4.Text
                                     f.txbNagl4.Text = "Hala magazynowa w Opolu"
                                     f.txbNagl6.Text = "Dach, pole 2"
                                     f.btnDalej.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Wyniki2)(Sub(f)
                                      po = File.ReadAllBytes(Okna.Plik("$a2.emf"))
                                      zamknieta = f
                                      f.tbExit.PerformClick()
                                  End Sub)
            Kontynuacja = True
            Dim w As New BP7_Wyniki2()
            w.ShowDialog()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.Equal("Obliczenia blachy trapezowej", pokazany)
            Dim r = Raport()
            Assert.Contains("Hala magazynowa w Opolu", r)
            Assert.Contains("Dach, pole 2", r)
            ' The preview was drawn again from the rebuilt report.
            Assert.NotEqual(przed, po)
            Dim cfg = File.ReadAllLines(Okna.Plik("Configs\BP7.cfg"))
            Assert.Equal("Hala magazynowa w Opolu", cfg(10))
            Assert.Equal("Dach, pole 2", cfg(11))
            ' Exit: the caller closes the geometry form as well.
            Assert.Equal(5, Tryb_powrotu)
            Assert.False(Kontynuacja)
            Assert.False(zamknieta.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Komentarz_Wroc_zostawia_tytul()
        Using o As New Okna()
            DwaPrzesla(o)
            Dim tytul = Nagl4, opis = Nagl6
            o.Gdy(Of BP7_Wyniki2)(Sub(f) f.tbKoment.PerformClick())
            o.Gdy(Of BP7_Koment)(Sub(f)
                                     f.txbNagl4.Text = "Inny tytul"
                                     f.txbNagl6.Text = "Inny opis"
                                     f.btnWroc.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Wyniki2)(Sub(f) f.tbWroc.PerformClick())
            Using w As New BP7_Wyniki2() : w.ShowDialog() : End Using
            Assert.True(o.Wszystko)
            Assert.Equal(tytul, Nagl4)
            Assert.Equal(opis, Nagl6)
            Assert.DoesNotContain("Inny", Raport())
        End Using
    End Sub

    <Fact>
    Public Sub Logo_z_innym_wyborem_daje_inny_obraz_w_naglowku()
        Using o As New Okna()
            DwaPrzesla(o)
            Dim naglowek As String = "", podglad As Boolean
            o.Gdy(Of BP7_Wyniki2)(Sub(f)
                                      File.Delete(Okna.Plik("$a2.emf"))
                                      f.tbLogo.PerformClick()
                                  End Sub)
            o.Gdy(Of BP7_logo)(Sub(f)
                                   If f.rbtLogo0.Checked Then f.rbtLogo3.Checked = True
                                   f.btnDalej.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Wyniki2)(Sub(f)
                                      naglowek = Raport()
                                      podglad = File.Exists(Okna.Plik("$a2.emf"))
                                      f.tbWroc.PerformClick()
                                  End Sub)
            JezykL = 0
            Using w As New BP7_Wyniki2() : w.ShowDialog() : End Using
            Assert.True(o.Wszystko)
            Assert.Equal(3, JezykL)
            Assert.Contains("\Logos\BPlogow.bmp", naglowek)
            Assert.DoesNotContain("BPlogon", naglowek)
            ' The preview was drawn again from the rebuilt report.
            Assert.True(podglad)
            Dim cfg = File.ReadAllLines(Okna.Plik("Configs\BP7.cfg"))(0).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal("3", cfg(1))
        End Using
    End Sub

    ''' <summary>Print, print with a printer choice and export each run the renderer with their
    ''' mode, export on the report shown, print and print with choice on the report rebuilt for
    ''' them. The stand-in keeps each page in its own file.</summary>
    <Fact>
    Public Sub Drukuj_DrukujZWyborem_i_Eksport_docieraja_do_renderera()
        Using o As New Okna()
            DwaPrzesla(o)
            Dim wyniki As New List(Of Boolean)
            o.Gdy(Of BP7_Wyniki2)(Sub(f)
                                      f.tbEMF.PerformClick()
                                      wyniki.Add(File.Exists(Okna.Plik("W98_prt_eksport.png")))
                                      ' Each print rebuilds the report before the renderer runs.
                                      File.Delete(Okna.Plik("BP.wyd"))
                                      f.tbPrint.PerformClick()
                                      wyniki.Add(File.Exists(Okna.Plik("W98_prt_druk.png")))
                                      wyniki.Add(File.Exists(Okna.Plik("BP.wyd")))
                                      File.Delete(Okna.Plik("BP.wyd"))
                                      f.tbPrintW.PerformClick()
                                      wyniki.Add(File.Exists(Okna.Plik("W98_prt_drukW.png")))
                                      wyniki.Add(File.Exists(Okna.Plik("BP.wyd")))
                                      f.tbWroc.PerformClick()
                                  End Sub)
            Using w As New BP7_Wyniki2() : w.ShowDialog() : End Using
            Assert.True(o.Wszystko)
            Assert.Equal({True, True, True, True, True}, wyniki.ToArray())
            Assert.StartsWith("1,", File.ReadAllLines(Okna.Plik("W_KK.txt"))(0))
        End Using
    End Sub

    ''' <summary>Span 1 of its own thickness (TypPrzes 2) under Norma 2010: an end support that is
    ''' rm-rm has twice the resistance of an rm one, both of that thickness.</summary>
    <Fact>
    Public Sub Podpora_rm_rm_ma_dwa_razy_nosnosc_rm_blachy_przesla()
        Using o As New Okna()
            DwaPrzesla(o)
            Norma = 2010
            TypPrzes(1) = 2 : Nr_plus(1) = If(Wybr_t_nr < Ile_t, Wybr_t_nr + 1, Wybr_t_nr - 1)
            Dim R As New List(Of Double)
            For Each typ In {1, 4}
                TypPodp(1) = typ
                o.Gdy(Of BP7_Wyniki2)(Sub(f) f.tbWroc.PerformClick())
                Using w As New BP7_Wyniki2() : w.ShowDialog() : End Using
                Dim t = Teksty()
                Dim reakcja = "| = 2.25 / "
                Dim k = t.IndexOf(reakcja) + reakcja.Length
                R.Add(CzytajSng(t.Substring(k, t.IndexOf(" = ", k) - k)))
            Next
            Assert.True(o.Wszystko)
            ' Both are printed to 0.01.
            Assert.InRange(R(1), 2 * R(0) - 0.02, 2 * R(0) + 0.02)
        End Using
    End Sub

    ''' <summary>A lap at support 2 and an added sheet on both spans, whose own sheet is the chosen
    ''' one: own + added (TypPrzes 5) on either side then reads as chosen + added (TypPrzes 3), and
    ''' the report is the same.</summary>
    <Fact>
    Public Sub Zaklad_z_blachami_dodanymi_liczy_kazda_strone_raz()
        Using o As New Okna()
            DwaPrzesla(o, 5)
            Dim d = If(Wybr_t_nr < Ile_t, Wybr_t_nr + 1, Wybr_t_nr - 1)
            Dim raporty As New List(Of String)
            For Each p In {(3, 3), (5, 3), (3, 5)}
                TypPrzes(1) = p.Item1 : TypPrzes(2) = p.Item2
                For i = 1 To 2 : Nr_plus(i) = Wybr_t_nr : Nr_doda(i) = d : Next
                o.Gdy(Of BP7_Wyniki2)(Sub(f) f.tbWroc.PerformClick())
                Using w As New BP7_Wyniki2() : w.ShowDialog() : End Using
                raporty.Add(Teksty())
            Next
            Assert.True(o.Wszystko)
            Assert.Equal(raporty(0), raporty(1))
            Assert.Equal(raporty(0), raporty(2))
        End Using
    End Sub
End Class
