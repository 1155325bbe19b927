Imports System.Collections.Generic

''' <summary>
''' The (6.27) check of one span, BP7_F627, opened from the report's 627 button after BP7_Pytanie3,
''' on the statics' two-span example (2 x 6000 mm, 1.00 kN/m2 over the whole beam, no self-weight):
''' the span's resistances from the report's own routine, the governing point among the span's
''' stations, and the ratio |M_Ed| / M_Rd + (2 |V_Ed| / V_Rd - 1)².
''' </summary>
Public Class F627Tests

    ''' <summary>A sheet of one thickness in the layout the report reads (Baza\x.dan, xp.dan, xn.dan
    ''' and BazaN\xV.dan), chosen as BP7_Wybblachy leaves it. Spans 1000/2000/3000 mm. The p row gives
    ''' M_Rd = 12 * 2² / 8 * 1.025 = 6.15 (first span below 99 % of q1·L1/L). The n row given here
    ''' gives Mp_Rd, used for negative moments. The V file gives V_Rd.</summary>
    Private Shared Sub Blacha(wiersz_n As String, VRd As String)
        File.WriteAllLines(Okna.Plik("Baza\BT627.dan"), {"BT627 proba", "1, t [mm], gk [kN/m2]", "3", "L [mm]", "1000, 2000, 3000", "1.00, 0.10"})
        File.WriteAllLines(Okna.Plik("Baza\BT627p.dan"), {"25.00", "q [kN/m2]", "40.0, 12.0, 5.0", "-", "-", "-"})
        File.WriteAllLines(Okna.Plik("Baza\BT627n.dan"), {"25.00", "q [kN/m2]", wiersz_n, "-", "-", "-"})
        Directory.CreateDirectory(Okna.Plik("BazaN"))
        File.WriteAllLines(Okna.Plik("BazaN\BT627V.dan"), {VRd})
        blstl(1) = "BT627" : Nr_plikuS = "1" : blstlV(1) = "BT627V" : Nr_plikuV = "1"
        Pozytyw = True : Wybr_t_nr = 1 : Ile_t = 1 : tt(1) = 1 : Norma = 2010 : b = 100
    End Sub

    ''' <summary>Both spans' governing points. Where |V_Ed| > 0.5 V_Rd the shear term counts. With
    ''' V_Rd 6 kN/m the inner support governs (M -4.5 against Mp_Rd 10 * 2² / 8 * 1.025 = 5.125, V
    ''' 3.75). With V_Rd 40 the term drops and Mp_Rd 13 * 3² / 8 = 14.625 (last span, unscaled), so
    ''' the span moment 2.53125 at 2250 mm from the end support governs against M_Rd 6.15.</summary>
    <Fact>
    Public Sub Punkt_miarodajny_przesla_z_nosnosciami_raportu()
        Using o As New Okna()
            StatykaTests.Belka(2, 1.0!)
            StatykaTests.BezSkupionych()
            Blacha("40.0, 10.0, 4.0", "6.0")
            Using f As New BP7_F627()
                f.Sprawdz627(1)
                Assert.Equal(6000, f.x_627, 1)
                Assert.Equal(-4.5, f.M_Ed, 3)
                Assert.Equal(3.75, Math.Abs(f.V_Ed), 3)
                Assert.Equal(5.125, f.M_Rd, 3)
                Assert.Equal(6.0, f.V_Rd, 3)
                Assert.True(f.Scinanie)
                Assert.Equal(4.5 / 5.125 + (2 * 3.75 / 6 - 1) ^ 2, f.Wsp627, 4)
                Dim V1 = f.V_Ed
                f.Sprawdz627(2)
                Assert.Equal(0, f.x_627, 1)
                Assert.Equal(-4.5, f.M_Ed, 3)
                Assert.Equal(-V1, f.V_Ed, 3)
                Assert.Equal(4.5 / 5.125 + (2 * 3.75 / 6 - 1) ^ 2, f.Wsp627, 4)

                Blacha("40.0, 20.0, 13.0", "40.0")
                f.Sprawdz627(1)
                Assert.Equal(2250, f.x_627, 0)
                Assert.Equal(2.53125, f.M_Ed, 3)
                Assert.Equal(0, f.V_Ed, 3)
                Assert.Equal(6.15, f.M_Rd, 3)
                Assert.False(f.Scinanie)
                Assert.Equal(2.53125 / 6.15, f.Wsp627, 4)
                f.Sprawdz627(2)
                Assert.Equal(3750, f.x_627, 0)
                Assert.Equal(2.53125 / 6.15, f.Wsp627, 4)
            End Using
        End Using
    End Sub

    ''' <summary>Span 2 reinforced with a second sheet (TypPrzes 3, Nr_doda 2), as the report takes it:
    ''' both sheets' resistances add, Mp_Rd 5.125 + 15 * 2² / 8 * 1.025 = 12.8125 and V_Rd 6 + 4, so
    ''' at the inner support |V_Ed| 3.75 stays under half of V_Rd and the ratio is 4.5 / 12.8125.
    ''' Span 1 keeps the one sheet.</summary>
    <Fact>
    Public Sub Przeslo_wzmocnione_sumuje_nosnosci_obu_blach()
        Using o As New Okna()
            StatykaTests.Belka(2, 1.0!)
            TypPrzes(2) = 3 : Nr_doda(2) = 2
            StatykaTests.BezSkupionych()
            Blacha("40.0, 10.0, 4.0", "6.0")
            File.WriteAllLines(Okna.Plik("Baza\BT627.dan"), {"BT627 proba", "2, t [mm], gk [kN/m2]", "3", "L [mm]", "1000, 2000, 3000", "1.00, 0.10", "1.25, 0.12"})
            File.AppendAllLines(Okna.Plik("Baza\BT627p.dan"), {"60.0, 18.0, 7.0", "-", "-", "-"})
            File.AppendAllLines(Okna.Plik("Baza\BT627n.dan"), {"60.0, 15.0, 6.0", "-", "-", "-"})
            File.WriteAllLines(Okna.Plik("BazaN\BT627V.dan"), {"6.0", "4.0"})
            Ile_t = 2 : tt(2) = 1.25
            Using f As New BP7_F627()
                f.Sprawdz627(2)
                Assert.Equal(0, f.x_627, 1)
                Assert.Equal(-4.5, f.M_Ed, 3)
                Assert.Equal(12.8125, f.M_Rd, 3)
                Assert.Equal(10.0, f.V_Rd, 3)
                Assert.False(f.Scinanie)
                Assert.Equal(4.5 / 12.8125, f.Wsp627, 4)
                f.Sprawdz627(1)
                Assert.Equal(5.125, f.M_Rd, 3)
                Assert.Equal(6.0, f.V_Rd, 3)
            End Using
        End Using
    End Sub

    ''' <summary>A lap at support 2 (lap ends at 5400 and 6600 mm): the lap pieces are checked at the
    ''' support with both sheets, so span 1 ends at the lap end, which governs with the statics'
    ''' moment and shear there.</summary>
    <Fact>
    Public Sub Przeslo_z_zakladem_konczy_sie_na_koncu_zakladu()
        Using o As New Okna()
            StatykaTests.Belka(2, 1.0!)
            TypPodp(2) = 5
            StatykaTests.BezSkupionych()
            Blacha("40.0, 10.0, 4.0", "6.0")
            Using f As New BP7_F627()
                f.Sprawdz627(1)
                Assert.Equal(5400, f.x_627, 1)
                Assert.Equal(MG_SW(1, 6), f.M_Ed, 4)
                Assert.Equal(MG_SW(1, 4), f.V_Ed, 4)
                Dim MRd = If(f.M_Ed < 0, 5.125, 6.15)
                Dim czlon = If(Math.Abs(f.V_Ed) > 3, (2 * Math.Abs(f.V_Ed) / 6 - 1) ^ 2, 0)
                Assert.Equal(Math.Abs(f.M_Ed) / MRd + czlon, f.Wsp627, 4)
                f.Sprawdz627(2)
                Assert.Equal(600, f.x_627, 1)
            End Using
        End Using
    End Sub

    ''' <summary>Answers BP7_Pytanie3 with span n.</summary>
    Private Shared Function Przeslo(n As String) As Action(Of BP7_Pytanie3)
        Return Sub(f)
                   f.txbNumer.Text = n
                   f.btnDalej.PerformClick()
               End Sub
    End Function

    ''' <summary>The job as a user does it: in the report, 627 with span 1 shows span 1's governing
    ''' point, span 2 its own, spans 5 and -1 are refused with Pytanie3's message and a valid number
    ''' afterwards still opens the check.</summary>
    <Fact>
    Public Sub Raport_627_pokazuje_punkt_miarodajny_wybranego_przesla()
        Using o As New Okna()
            o.Start()
            ' The sheet as BP7_Wybblachy leaves it, from the shipped tables.
            Ister_wyb = 1
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                         Ident = f.cmbBlachy.Text : IdentGr = f.cmbGrubosci.Text
                                         f.btnWroc.PerformClick()
                                     End Sub)
            Using w As New BP7_Wybblachy() : w.ShowDialog() : End Using
            StatykaTests.Belka(2, 1.0!)
            StatykaTests.BezSkupionych()
            Using w As New BP7_Wykres() : w.ShowDialog() : End Using
            Kontynuacja = True

            Dim widoki As New List(Of (x As Single, M As Single, V As Single, MRd As Single, VRd As Single, Wsp As Single, Teksty As String))
            Dim Zapisz = Sub(f As BP7_F627)
                             widoki.Add((f.x_627, f.M_Ed, f.V_Ed, f.M_Rd, f.V_Rd, f.Wsp627,
                                         String.Join("|", f.lblPrzeslo.Text, f.lblPunkt.Text, f.lblMEd.Text, f.lblVEd.Text, f.lblMRd.Text, f.lblVRd.Text, f.lblWynik.Text)))
                             f.btnWroc.PerformClick()
                         End Sub
            o.Gdy(Of BP7_Wyniki2)(Sub(f)
                                      f.tb627.PerformClick()
                                      f.tb627.PerformClick()
                                      f.tb627.PerformClick()
                                      f.tbWroc.PerformClick()
                                  End Sub)
            o.Gdy(Of BP7_Pytanie3)(Przeslo("1"))
            o.Gdy(Of BP7_F627)(Zapisz)
            o.Gdy(Of BP7_Pytanie3)(Przeslo("2"))
            o.Gdy(Of BP7_F627)(Zapisz)
            o.Gdy(Of BP7_Pytanie3)(Przeslo("5"))
            o.GdyKomunikat()
            o.Gdy(Of BP7_Pytanie3)(Przeslo("-1"))
            o.GdyKomunikat()
            o.Gdy(Of BP7_Pytanie3)(Przeslo("1"))
            o.Gdy(Of BP7_F627)(Zapisz)
            Global.BP763.My.MyProject.Forms.BP7_Wyniki2.ShowDialog()

            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.Equal({"Zły numer przęsła", "Zły numer przęsła"}, o.Komunikaty)
            Assert.Equal(3, widoki.Count)
            Dim p1 = widoki(0), p2 = widoki(1)
            ' Span 1 and span 2 mirror each other about the inner support.
            Assert.Equal(6000, p1.x + p2.x, 0)
            Assert.Equal(p1.M, p2.M, 3)
            Assert.Equal(p1.V, -p2.V, 3)
            Assert.Equal(p1, widoki(2))
            For Each p In {p1, p2}
                Dim czlon = If(Math.Abs(p.V) > 0.5 * p.VRd, (2 * Math.Abs(p.V) / p.VRd - 1) ^ 2, 0)
                Assert.Equal(Math.Abs(p.M) / p.MRd + czlon, p.Wsp, 4)
                Assert.Contains("x = " & Format(p.x, "####0") & " mm", p.Teksty)
                Assert.Contains("M_Ed = " & Format(p.M, "##0.00"), p.Teksty)
                Assert.Contains("V_Ed = " & Format(p.V, "##0.00"), p.Teksty)
                Assert.Contains("M_Rd = " & Format(p.MRd, "##0.00"), p.Teksty)
                Assert.Contains("V_Rd = " & Format(p.VRd, "##0.00"), p.Teksty)
                Assert.Contains(Format(100 * p.Wsp, "##0.0") & " %", p.Teksty)
            Next
            ' The report's own check of the inner support's moment uses the same M_Rd.
            Assert.Contains(" = " & Format(Math.Abs(p1.M), "##0.00") & " / " & Format(p1.MRd, "###0.00") & " = ",
                            File.ReadAllText(Okna.Plik("BP.wyd"), Text.Encoding.Unicode))
            Assert.StartsWith("Przęsło nr 1|", p1.Teksty)
            Assert.StartsWith("Przęsło nr 2|", p2.Teksty)
        End Using
    End Sub
End Class
