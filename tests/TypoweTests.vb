''' <summary>The typical task: "Pełne" and "Typowy" on the start screen open BP7_Dane, whose
''' Continue opens the sheet choice in mode 2 and then the same geometry, loads, statics and report
''' as the non-typical task.</summary>
Public Class TypoweTests

    ''' <summary>Starts the start screen with Pełne (Perfo 0) and Typowy (Zadan 0) checked.</summary>
    Private Shared Function StartTypowy(o As Okna) As BP7_Wita
        Dim w = o.Start()
        w.rbt1.Checked = True
        w.rbt3.Checked = True
        Return w
    End Function

    ''' <summary>What BP7_Dane shows: scheme number, spans, span, design and characteristic load,
    ''' deflection limit.</summary>
    Private Shared Function Pokazane(f As BP7_Dane) As String
        Dim s = Array.FindIndex({f.rbtSchemat0, f.rbtSchemat1, f.rbtSchemat2, f.rbtSchemat3, f.rbtSchemat4}, Function(r) r.Checked)
        Return String.Join(" ", s, f.nudPrzes.Value, f.txbL.Text, f.txbObcOb.Text, f.txbObcCh.Text, f.txbUgie.Text)
    End Function

    <Fact>
    Public Sub Typowy_otwiera_dane_z_wartosciami_z_BP7cfg()
        Using o As New Okna()
            Dim w = StartTypowy(o)
            Dim widac As String = ""
            o.Gdy(Of BP7_Dane)(Sub(f)
                                   widac = Pokazane(f)
                                   f.btnWroc.PerformClick()
                               End Sub)
            w.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            ' The shipped BP7.cfg: scheme 1 (two spans), 6000 mm, 1.35 and 1.00 kN/m2, L/200.
            Assert.Equal("1 2 6000 1.35 1.00 200", widac)
            Assert.True(w.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Schemat_dluzszy_niz_14_m_odrzucony_z_komunikatem_i_zostaje()
        Using o As New Okna()
            Dim w = StartTypowy(o)
            Dim zostal As Boolean
            Dim cfg = File.ReadAllText(Okna.Plik("Configs\BP7.cfg"))
            ' Two spans of 7500 mm make a 15 m sheet.
            o.Gdy(Of BP7_Dane)(Sub(f)
                                   f.rbtSchemat1.Checked = True
                                   f.txbL.Text = "7500"
                                   f.btnDalej.PerformClick()
                                   zostal = f.Visible
                                   f.btnWroc.PerformClick()
                               End Sub)
            o.GdyKomunikat()
            w.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.True(zostal)
            Assert.Contains("14 m", o.Komunikaty.Single())
            Assert.Equal(6000, LKK)
            Assert.Equal(cfg, File.ReadAllText(Okna.Plik("Configs\BP7.cfg")))
        End Using
    End Sub

    <Fact>
    Public Sub Schemat_rowno_14_m_przyjety()
        Using o As New Okna()
            Dim w = StartTypowy(o)
            ' Two spans of 7000 mm make exactly 14 m, which is allowed.
            o.Gdy(Of BP7_Dane)(Sub(f)
                                   f.rbtSchemat1.Checked = True
                                   f.txbL.Text = "7000"
                                   f.btnDalej.PerformClick()
                                   f.btnWroc.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f) f.btnWroc.PerformClick())
            w.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Komunikaty)
            Assert.Equal(7000, LKK)
        End Using
    End Sub

    <Fact>
    Public Sub Nowe_wartosci_sa_w_BP7cfg_przy_nastepnym_starcie()
        Using o As New Okna()
            Dim w = StartTypowy(o)
            o.Gdy(Of BP7_Dane)(Sub(f)
                                   f.rbtSchemat3.Checked = True
                                   f.nudPrzes.Value = 4
                                   f.txbL.Text = "3000"
                                   f.txbObcOb.Text = "2.00"
                                   f.txbObcCh.Text = "1.50"
                                   f.txbUgie.Text = "300"
                                   f.btnDalej.PerformClick()
                                   f.btnWroc.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f) f.btnWroc.PerformClick())
            w.btnDalej.PerformClick()
            w.Close()
            Global.BP763.My.MyProject.Forms.BP7_Dane.Dispose()

            Dim w2 = StartTypowy(o)
            Dim widac As String = ""
            o.Gdy(Of BP7_Dane)(Sub(f)
                                   widac = Pokazane(f)
                                   f.btnWroc.PerformClick()
                               End Sub)
            w2.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Equal("3 4 3000 2.00 1.50 300", widac)
        End Using
    End Sub

    ''' <summary>Lapped schemes list the BPZ tables of the grade (S320: BPZ10 to BPZ24); Back on the
    ''' sheet choice returns to the data form.</summary>
    <Fact>
    Public Sub Dalej_otwiera_wybor_blach_w_trybie_2_z_blachami_schematu()
        Using o As New Okna()
            Dim w = StartTypowy(o)
            Dim blachy As New List(Of String), grubosci As New List(Of String)
            Dim tryb As Integer, plik As String = "", wrocil As Boolean
            o.Gdy(Of BP7_Dane)(Sub(f)
                                   f.rbtSchemat4.Checked = True
                                   f.btnDalej.PerformClick()
                                   wrocil = f.Visible
                                   f.btnWroc.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        tryb = Ister_wyb
                                        plik = Nr_plikuS
                                        blachy.AddRange(f.cmbBlachy.Items.Cast(Of String))
                                        grubosci.AddRange(f.cmbGrubosci.Items.Cast(Of String))
                                        f.btnWroc.PerformClick()
                                    End Sub)
            w.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Equal(2, tryb)
            Assert.Equal(15, blachy.Count)
            Assert.Equal("BTZ20 S320", blachy(0))
            Assert.Equal("BTZ150 S320", blachy(14))
            Assert.Equal("10", plik)
            Assert.Equal({"0.75", "0.88", "1.00"}, grubosci)
            Assert.True(wrocil)
        End Using
    End Sub

    <Fact>
    Public Sub Jedno_przeslo_listuje_blachy_gatunku()
        Using o As New Okna()
            Dim w = StartTypowy(o)
            Dim blachy As New List(Of String)
            o.Gdy(Of BP7_Dane)(Sub(f)
                                   f.rbtSchemat0.Checked = True
                                   f.btnDalej.PerformClick()
                                   f.btnWroc.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        blachy.AddRange(f.cmbBlachy.Items.Cast(Of String))
                                        f.btnWroc.PerformClick()
                                    End Sub)
            w.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Equal(nbl320, blachy.Count)
        End Using
    End Sub

    ''' <summary>Two spans of 6000 mm with 1.35 / 1.00 kN/m2 go through the sheet choice, the
    ''' prefilled geometry and loads to the statics and the report, then Back through each form to
    ''' the start screen.</summary>
    <Fact>
    Public Sub Dwa_przesla_po_6000_do_raportu()
        Using o As New Okna(120)
            Dim w = StartTypowy(o)
            Dim geometria As String = "", obciazenie As String = "", raport As String = ""
            Dim reakcja As Single
            o.Gdy(Of BP7_Dane)(Sub(f)
                                   f.rbtSchemat1.Checked = True
                                   f.txbL.Text = "6000"
                                   f.txbObcOb.Text = "1.35"
                                   f.txbObcCh.Text = "1.00"
                                   f.btnDalej.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of B7_Geom0)(Sub(f)
                                   geometria = String.Join(" ", f.rbL2.Checked, f.txbL1.Text, f.txbL2.Text)
                                   f.btnDalej.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f)
                                     obciazenie = String.Join(" ", Ile_qc, q1c(1), q1o(1), x1q(1), x2q(1))
                                     f.btnDalej.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Wyniki2)(Sub(f)
                                      reakcja = MG_RE(2, 2)
                                      raport = File.ReadAllText(Okna.Plik("BP.wyd"), Text.Encoding.Unicode)
                                      f.tbWroc.PerformClick()
                                  End Sub)
            ' Back from each form in turn: the loads dialog shows again, then the geometry, then
            ' the typical data.
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnWroc.PerformClick())
            o.Gdy(Of B7_Geom0)(Sub(f) f.btnWroc.PerformClick())
            o.Gdy(Of BP7_Dane)(Sub(f) f.btnWroc.PerformClick())
            w.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.Equal("True 6000 6000", geometria)
            Assert.Equal("1 1 1.35 0 12000", obciazenie)
            ' Middle support of two equal spans: 1.25 q L = 1.25 * 1.35 * 6 = 10.125 kN per metre.
            Assert.Equal(10.125, Math.Abs(reakcja), 2)
            Assert.Contains("6000", raport)
            Assert.True(w.Visible)
        End Using
    End Sub

    ''' <summary>Lapped scheme 3, three spans of 4000 mm, 2.00 / 1.50 kN/m2, BTZ85 S320 1.00 mm
    ''' (BPZ20): the report takes its resistances from the tables of the sheet at blstl(20), BT85,
    ''' and its shear table from BazaN by the same position.</summary>
    <Fact>
    Public Sub Zakladkowy_schemat_do_raportu_z_nosnosciami_blachy()
        Using o As New Okna(120)
            Dim w = StartTypowy(o)
            Dim t As String = "", plik As String = ""
            o.Gdy(Of BP7_Dane)(Sub(f)
                                   f.rbtSchemat3.Checked = True
                                   f.nudPrzes.Value = 3
                                   f.txbL.Text = "4000"
                                   f.txbObcOb.Text = "2.00"
                                   f.txbObcCh.Text = "1.50"
                                   f.btnDalej.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        f.cmbBlachy.SelectedIndex = 10
                                        f.cmbGrubosci.SelectedIndex = 2
                                        plik = blstl(Nr_plikuS) & " " & blstlV(Nr_plikuV)
                                        f.btnDalej.PerformClick()
                                    End Sub)
            o.Gdy(Of B7_Geom0)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Wyniki2)(Sub(f)
                                      t = String.Join("|", File.ReadAllLines(Okna.Plik("BP.wyd"), Text.Encoding.Unicode))
                                      f.tbExit.PerformClick()
                                  End Sub)
            w.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.Equal("BT85 BT85V", plik)
            Assert.Contains("|BTZ85 S320  t = 1.00 mm|", t)
            ' Baza\BT85p.dan, 1.00 mm: R_Rd = 104.00 x 500 / 2000, M_Rd = 23.00 x 2.0² / 8 x 1.025;
            ' BazaN\BT85V.dan: V_Rd 60.00. The statics: end reaction 3.16, span moment 2.49.
            Assert.Contains("| = 3.16 / 26.00 = 12.1%|", t)
            Assert.Contains("| = 2.49 / 11.79|", t)
            Assert.Contains("| = 4.44 / 60.00 = 7.4 %|", t)
        End Using
    End Sub
End Class
