''' <summary>Data II (BP7_Danebc), the sheet choice (BP7_Wybblachy) and BP7_Podz, reached as the
''' program reaches them: start screen with "Pełne" and "Nietypowy" (the shipped BP7.cfg), Continue.</summary>
Public Class DaneIITests

    ''' <summary>
    ''' Turns the combo's items into their ToString texts, so that whole lists can be compared with
    ''' Assert.Equal.
    ''' </summary>
    Private Shared Function Pozycje(c As ComboBox) As String()
        Return c.Items.Cast(Of Object)().Select(Function(x) x.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub DaneII_pokazuje_cfg_odrzuca_zaklad_030_zapisuje_012_a_Wyjscie_zamyka_program()
        Using o As New Okna()
            Dim wita = o.Start()
            ' Each snapshot starts at the opposite of what the assertions expect: ciez True, the
            ' others False or empty. If the Data II handler never ran, the checks fail instead of
            ' passing on defaults.
            Dim b0 = "", z0 = "", poz = False, s320 = False, ciez = True, g135 = False, zWidac = False
            ' wyborPo030 starts at -1, so the later check for 0 shows that it was copied from
            ' wybor after the first Continue. wybor counts how many times the sheet choice opened.
            Dim zPo030 = "", zakPo030 As Single, wyborPo030 = -1, wybor = 0
            ' The whole Data II visit is one handler. It reads the values loaded from BP7.cfg,
            ' makes two Continue attempts and then exits, so the form sees the clicks in exactly
            ' this order.
            o.Gdy(Of BP7_Danebc)(Sub(f)
                                     b0 = f.txbB.Text : z0 = f.txtZ.Text : zWidac = f.txtZ.Visible
                                     poz = f.rbtPozytyw.Checked : s320 = f.rbtS320.Checked
                                     ciez = f.chkCiezWl.Checked : g135 = f.rbt135.Checked
                                     ' Continue with 0.30 returns at once: the box is put back to
                                     ' the previous factor and Z_Zak keeps it. Because wybor is
                                     ' read right after, it still being 0 proves the sheet choice
                                     ' did not open.
                                     f.txtZ.Text = "0.30" : f.btnDalej.PerformClick()
                                     zPo030 = f.txtZ.Text : zakPo030 = Z_Zak : wyborPo030 = wybor
                                     ' With 0.12 this Continue opens BP7_Wybblachy modally. Its
                                     ' handler counts the opening and leaves with Back, so control
                                     ' is back on Data II before Exit is clicked.
                                     f.txtZ.Text = "0.12" : f.btnDalej.PerformClick()
                                     f.btnExit.PerformClick()
                                 End Sub)
            ' Only one handler is queued for the sheet choice, so a second opening would leave the
            ' run unfinished.
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                wybor += 1
                f.btnWroc.PerformClick()
            End Sub)
            ' Nothing runs until the start screen's Continue opens Data II. Every queued handler
            ' fires inside this call.
            wita.btnDalej.PerformClick()

            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            ' BP7.cfg: b 1000, lap factor 0.10, positive, S320, no self-weight, factor 1.35.
            Assert.Equal("1000", b0)
            Assert.Equal("0.10", z0)
            Assert.True(zWidac)
            Assert.True(poz)
            Assert.True(s320)
            Assert.False(ciez)
            Assert.True(g135)
            ' 0.30 lies above Zak_Ma: put back, and the sheet choice does not open.
            Assert.Equal("0.10", zPo030)
            Assert.Equal(0.1!, zakPo030)
            Assert.Equal(0, wyborPo030)
            ' 0.12 is kept, saved, and the sheet choice opens.
            Assert.Equal(1, wybor)
            Assert.Equal(0.12!, Z_Zak)
            Dim cfg = File.ReadAllLines(Okna.Plik("Configs\BP7.cfg"))
            ' cfg(5) is the sixth line of BP7.cfg. It starts with the width, then the saved
            ' factor, then its label.
            Assert.Matches("^1000\s+0\.12\s+b Z_Zak", cfg(5))
            ' The changed factor rewrites Geo.cfg, which keeps its 26 lines and the span.
            Dim geo = File.ReadAllLines(Okna.Plik("Configs\Geo.cfg"))
            Assert.Equal(26, geo.Length)
            Assert.StartsWith("6000", geo(1))
            Assert.Matches("^1\s+P1$", geo(9))
            ' Exit on Data II closes the start screen too.
            Assert.True(wita.IsDisposed OrElse Not wita.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Wybor_blachy_listuje_blachy_gatunku_i_grubosci_a_Dalej_otwiera_geometrie()
        Using o As New Okna()
            Dim wita = o.Start()
            ' The arrays start empty, so the length and content checks fail if a sheet-choice
            ' handler never ran.
            Dim bl320 As String() = {}, gr20 As String() = {}, gr85 As String() = {}, bl350 As String() = {}, gr350 As String() = {}
            Dim jk85 As Single = 0, gk85 As Single = 0, sf20 As Single = 0, nf20 = 0, geom = 0
            Dim bazaN350 = "", identGeom = ""
            ' First pass with the shipped grade S320. Continue goes straight to the sheet choice.
            o.Gdy(Of BP7_Danebc)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        bl320 = Pozycje(f.cmbBlachy) : gr20 = Pozycje(f.cmbGrubosci)
                                        sf20 = s_fald : nf20 = n_fald
                                        ' Index 10 is the eleventh entry, BT85 S320. Selecting it
                                        ' refills the thicknesses and the table globals, so Jk(2)
                                        ' and gk(2) are read for BT85's second thickness.
                                        f.cmbBlachy.SelectedIndex = 10
                                        gr85 = Pozycje(f.cmbGrubosci) : jk85 = Jk(2) : gk85 = gk(2)
                                        ' Continue opens B7_Geom0, which records Ident and leaves
                                        ' with Back. The sheet choice then comes up again, and the
                                        ' next queued handler backs out of it to Data II.
                                        f.btnDalej.PerformClick()
                                    End Sub)
            o.Gdy(Of B7_Geom0)(Sub(f)
                geom += 1
                identGeom = Ident
                f.btnWroc.PerformClick()
            End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f) f.btnWroc.PerformClick())
            o.Gdy(Of BP7_Danebc)(Sub(f)
                ' Switching to S350 before Continue changes the sheet list: 14 entries, starting
                ' with BT25 S350.
                f.rbtS350.Checked = True
                f.btnDalej.PerformClick()
            End Sub)
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        bl350 = Pozycje(f.cmbBlachy) : gr350 = Pozycje(f.cmbGrubosci)
                                        ' Nr_plikuV indexes blstlV, the list of shear-table names.
                                        ' It is read without selecting anything in this pass.
                                        bazaN350 = blstlV(CInt(Nr_plikuV))
                                        f.btnWroc.PerformClick()
                                    End Sub)
            ' Third Data II opening: Exit ends the run.
            o.Gdy(Of BP7_Danebc)(Sub(f) f.btnExit.PerformClick())
            wita.btnDalej.PerformClick()

            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.Equal(15, bl320.Length)
            Assert.Equal({"BT20 S320", "BT85 S320"}, {bl320(0), bl320(10)})
            Assert.Equal({"0.75", "0.88", "1.00"}, gr20)
            ' BT20 is in blSty.txt: pitch 0.1375 m, 7 folds.
            Assert.Equal(137.5!, sf20)
            Assert.Equal(7, nf20)
            Assert.Equal({"0.75", "0.88", "1.00"}, gr85)
            Assert.Equal(95.0!, jk85)
            Assert.Equal(0.1!, gk85)
            Assert.Equal(1, geom)
            Assert.Equal("BT85 S320", identGeom)
            Assert.Equal(14, bl350.Length)
            Assert.Equal("BT25 S350", bl350(0))
            Assert.Equal({"0.75", "0.88", "1.00"}, gr350)
            ' The remembered eleventh place gives BT100 S350, whose shear table the report reads from
            ' BazaN by the same position.
            Assert.Equal("BT100_350V", bazaN350)
            Assert.True(File.Exists(Okna.Plik("BazaN\BT100_350V.dan")))
        End Using
    End Sub

    <Fact>
    Public Sub Blacha_spoza_blSty_pyta_BP7_Podz_i_bierze_jej_wartosci_a_Wroc_lub_ujemna_podzialka_rezygnuje()
        Using o As New Okna()
            Dim sty = Okna.Plik("Baza\blSty.txt")
            ' Drops BT25's line from blSty.txt before the program starts. BT25, at index 1, then
            ' has no stored pitch, height or folds, and selecting it asks BP7_Podz for them.
            File.WriteAllLines(sty, File.ReadAllLines(sty).Where(Function(l) Not l.StartsWith("BT25,")).ToArray())
            Dim wita = o.Start()
            Dim po, hb, sf, jn As Single, nf = 0, grub As String() = {}, wysWidac = False
            Dim poWroc, poUjemna, sf20 As Single, nfWroc = 0
            o.Gdy(Of BP7_Danebc)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        ' This selection opens BP7_Podz modally. Its first handler
                                        ' enters 0 folds, gets a message, then corrects the folds
                                        ' to 4, and the globals are read only after it returns.
                                        f.cmbBlachy.SelectedIndex = 1
                                        ' From a pitch of 0.25 m: s_fald = 0.25 × 1000 = 250 and
                                        ' j_nf = 0.25.
                                        po = podzia_kop : hb = w_hbl : nf = n_fald : sf = s_fald : jn = j_nf
                                        grub = Pozycje(f.cmbGrubosci)
                                        ' BT20 is still in blSty.txt, so no dialog opens and
                                        ' s_fald comes from the table.
                                        f.cmbBlachy.SelectedIndex = 0
                                        sf20 = s_fald
                                        ' BT25 is selected again and asks again. This time the
                                        ' second BP7_Podz handler answers Back, leaving a negative
                                        ' pitch and 0 folds.
                                        f.cmbBlachy.SelectedIndex = 1
                                        poWroc = podzia_kop : nfWroc = n_fald
                                        f.cmbBlachy.SelectedIndex = 0
                                        ' Index 0 is selected in between so that index 1 counts as
                                        ' a new selection. The third BP7_Podz handler then types
                                        ' -0.5, and podzia_kop keeps that value.
                                        f.cmbBlachy.SelectedIndex = 1
                                        poUjemna = podzia_kop
                                        f.btnWroc.PerformClick()
                                    End Sub)
            o.Gdy(Of BP7_Podz)(Sub(f)
                                   wysWidac = f.txbHbl.Visible
                                   f.txbPodz.Text = "0.25" : f.txbHbl.Text = "80" : f.txbNfald.Text = "0"
                                   f.btnDalej.PerformClick()
                                   f.txbNfald.Text = "4"
                                   f.btnDalej.PerformClick()
                               End Sub)
            o.GdyKomunikat()
            o.Gdy(Of BP7_Podz)(Sub(f) f.btnWroc.PerformClick())
            o.Gdy(Of BP7_Podz)(Sub(f)
                f.txbPodz.Text = "-0.5"
                f.btnDalej.PerformClick()
            End Sub)
            o.Gdy(Of BP7_Danebc)(Sub(f) f.btnExit.PerformClick())
            wita.btnDalej.PerformClick()

            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.True(wysWidac)
            ' 0 folds is refused with a message; the corrected entry is taken.
            Assert.Single(o.Komunikaty)
            Assert.Equal(0.25!, po)
            Assert.Equal(80.0!, hb)
            Assert.Equal(4, nf)
            Assert.Equal(250.0!, sf)
            Assert.Equal(0.25!, jn)
            Assert.Equal({"0.75", "0.88", "1.00"}, grub)
            ' BT20 stays in blSty.txt and is not asked about.
            Assert.Equal(137.5!, sf20)
            ' Back, or a negative pitch, leaves a negative pitch: cancelled.
            Assert.True(poWroc < 0)
            Assert.Equal(0, nfWroc)
            Assert.Equal(-0.5!, poUjemna)
        End Using
    End Sub
End Class
