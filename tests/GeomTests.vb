' Tests drive the span geometry form B7_Geom0 through its buttons and its dialogs' queued answers,
' then check the shared globals it leaves (span count, spans, support, span and lap types, lap
' lengths) and pixels of its private drawing bitmap. Otworz stands in for the sheet choice: it
' sets the globals that choice leaves, queues the form handler before the dialog answers, and
' opens a fresh default instance modally. After the form closes it clears the dialogs' default
' instances and asserts that the run finished. Positions in the bitmap are read through the
' support-2 coordinate X2, so the pixel rectangles depend on the drawing's scale of 910 pixels
' over the total length starting at x = 20. Because all state is global, each test sets what it
' needs through Otworz or resets arrays by hand.
Imports System.Drawing
Imports System.Reflection

''' <summary>The span geometry form B7_Geom0 and its lap, reinforcement and long-span dialogs,
''' opened as the sheet choice leaves it: a sheet and thickness chosen, the geometry still to be
''' read from Configs\Geo.cfg (which ships with one span of 6000 mm).</summary>
Public Class GeomTests

    ''' <summary>Sets the globals the sheet choice leaves, queues the action for the form and opens
    ''' it as BP7_Wybblachy does; dialogi then queues the answers for the dialogs it opens.</summary>
    Private Shared Sub Otworz(o As Okna, akcja As Action(Of B7_Geom0), Optional dialogi As Action = Nothing)
        ' App1 is set to the test host's startup directory before the form runs.
        App1 = Application.StartupPath
        Jezyk = 0
        ' Three thicknesses with their Jk values. Wybr_t_nr = 2 picks the second, 0.75, which
        ' matches IdentGr.
        Ident = "T55" : IdentGr = "0.75"
        Ile_t = 3 : tt(1) = 0.63 : tt(2) = 0.75 : tt(3) = 0.88
        Jk(1) = 30 : Jk(2) = 36 : Jk(3) = 42
        Wybr_t_nr = 2
        Z_Zak = 0.1
        ' The span count starts at 0, and the first test shows the form then comes up with
        ' Geo.cfg's single 6000 mm span.
        Ile_L = 0
        Ile_Z = 0
        ' The data dialog clears the loads on the way in.
        Ile_qc = 0 : Ile_Pc = 0
        ' The handler must be queued before ShowDialog, because ShowDialog blocks until the form
        ' closes. Dialog answers are queued after it, in the order the dialogs open.
        o.Gdy(Of B7_Geom0)(akcja)
        If dialogi IsNot Nothing Then dialogi()
        ' Each opening gets a fresh default instance, as a new run of the program would.
        Global.BP763.My.MyProject.Forms.B7_Geom0 = Nothing
        Global.BP763.My.MyProject.Forms.B7_Geom0.ShowDialog()
        ' Closed dialogs are only hidden. Disposed here, while their owner lives, they are not left
        ' to Mono's finalizer, which lays out the disposed owner at exit and ends the run.
        With Global.BP763.My.MyProject.Forms
            .BP7_DodajZ = Nothing : .BP7_UsunZ = Nothing : .BP7_Pytanie2 = Nothing
            .BP7_WzmocPr = Nothing : .BP71_ZaduzeL = Nothing : .BP7_Obciaz = Nothing
            .B7_Geom0 = Nothing
        End With
        Assert.True(o.Wszystko)
        Assert.Empty(o.Zamkniete)
    End Sub

    ''' <summary>How many pixels of the beam drawing inside the rectangle are not white.</summary>
    Private Shared Function Zamalowane(f As B7_Geom0, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer) As Integer
        ' ObszarRysowania is a private instance field, so it is read by reflection. If it is
        ' renamed, GetField returns Nothing and this line throws.
        Dim bmp = DirectCast(GetType(B7_Geom0).GetField("ObszarRysowania", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Bitmap)
        Dim n = 0
        ' Both bounds are inclusive, so 922..938 by 44..50 checks 17 × 7 = 119 pixels. Exact ARGB
        ' comparison counts any off-white pixel as painted.
        For x = x1 To x2
            For y = y1 To y2
                If bmp.GetPixel(x, y).ToArgb() <> Color.White.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>Clicks a label (the support pictures have no PerformClick).</summary>
    Private Shared Sub Kliknij(l As Label)
        ' OnClick is protected on Control. Invoking it runs the label's Click handlers as a mouse
        ' click would.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(l, {EventArgs.Empty})
    End Sub

    ''' <summary>Three spans 6000, 5000, 6000 as a user sets them: radio, boxes, refresh.</summary>
    Private Shared Sub TrzyPrzesla(f As B7_Geom0)
        ' The radio comes first so that the boxes for spans 2 and 3 exist and show. Refresh then
        ' recomputes the total and redraws.
        f.rbL3.PerformClick()
        f.txbL1.Text = "6000" : f.txbL2.Text = "5000" : f.txbL3.Text = "6000"
        f.btnOdswiez.PerformClick()
    End Sub

    ' Support 2 of 6000 + 5000 + 6000 sits at x = 20 + 6000 * 910 / 17000 = 341.
    Private Const X2 As Integer = 341

    <Fact>
    Public Sub Otwiera_sie_z_przeslami_z_Geo_cfg()
        Using o As New Okna()
            Dim tekst = "", l1 = "", widoczneL2 = True, zaznaczone = False, prawa = 0, srodek = 0
            Otworz(o, Sub(f)
                          tekst = f.lblTotal.Text : l1 = f.txbL1.Text
                          widoczneL2 = f.txbL2.Visible : zaznaczone = f.rbL1.Checked
                          ' With one 6000 mm span the right end sits at 20 + 6000 × 910 / 6000 =
                          ' 930, which this rectangle brackets.
                          prawa = Zamalowane(f, 922, 44, 938, 50)
                          ' Nothing is drawn at 341 with one span, because support 2 of the
                          ' three-span layout does not exist yet.
                          srodek = Zamalowane(f, X2 - 6, 44, X2 + 6, 50)
                          f.btnWroc.PerformClick()
                      End Sub)
            Assert.Equal(1, Ile_L)
            ' The total is formatted with a space as the thousands separator.
            Assert.Equal("Σ L = 6 000 mm", tekst)
            Assert.Equal("6000", l1)
            Assert.False(widoczneL2)
            Assert.True(zaznaczone)
            Assert.True(prawa > 0)
            Assert.Equal(0, srodek)
        End Using
    End Sub

    <Fact>
    Public Sub Trzy_przesla_daja_17000_i_podpore_2()
        Using o As New Okna()
            Dim tekst = "", podpora = 0
            Otworz(o, Sub(f)
                          TrzyPrzesla(f)
                          tekst = f.lblTotal.Text
                          ' The same rectangle as in the one-span test now contains support 2.
                          podpora = Zamalowane(f, X2 - 6, 44, X2 + 6, 50)
                          f.btnWroc.PerformClick()
                      End Sub)
            Assert.Equal(3, Ile_L)
            Assert.Equal("Σ L = 17 000 mm", tekst)
            Assert.True(podpora > 0)
        End Using
    End Sub

    <Fact>
    Public Sub Przeslo_ponad_14500_jest_ograniczone_z_komunikatem()
        Using o As New Okna()
            Dim komunikat = "", pole = ""
            Otworz(o, Sub(f)
                          TrzyPrzesla(f)
                          ' 15000 exceeds 14500. The refresh opens BP71_ZaduzeL and puts 14500
                          ' into both the box and L(2).
                          f.txbL2.Text = "15000"
                          f.btnOdswiez.PerformClick()
                          pole = f.txbL2.Text
                          f.btnWroc.PerformClick()
                      End Sub, Sub()
                          o.Gdy(Of BP71_ZaduzeL)(Sub(z)
                                                     ' The message names the span as L2 and the limit
                                                     ' with a thousands space.
                                                     komunikat = z.Label1.Text
                                                     z.btnOK.PerformClick()
                                                 End Sub)
                      End Sub)
            Assert.Contains("L2", komunikat)
            Assert.Contains("14 500", komunikat)
            Assert.Equal("14500", pole)
            Assert.Equal(14500, L(2))
        End Using
    End Sub

    <Fact>
    Public Sub Zmiana_podpory_lewej_przerysowuje()
        Using o As New Okna()
            Dim przed = 0, po = 0, lista = False
            Otworz(o, Sub(f)
                          ' Just right of the left end at x = 20. The default left support leaves
                          ' this area white.
                          przed = Zamalowane(f, 22, 31, 24, 36)
                          ' btnZmienL shows the support pictures. Clicking L_2 sets the left
                          ' support to type 2 and redraws.
                          f.btnZmienL.PerformClick()
                          lista = f.L_2.Visible
                          Kliknij(f.L_2)
                          po = Zamalowane(f, 22, 31, 24, 36)
                          f.btnWroc.PerformClick()
                      End Sub)
            Assert.True(lista)
            Assert.Equal(2, TypPodp(1))
            Assert.Equal(0, przed)
            Assert.True(po > 0)
        End Using
    End Sub

    <Fact>
    Public Sub Drugie_przeslo_nie_dziedziczy_konca_jako_podpory_posredniej()
        Using o As New Okna()
            Otworz(o, Sub(f)
                          ' P_2 sets the one-span beam's right end, which is support 2. After
                          ' switching to two spans, neither support 2 nor the new end 3 keeps type
                          ' 2.
                          f.btnZmienP.PerformClick()
                          Kliknij(f.P_2)
                          f.rbL2.PerformClick()
                          f.btnWroc.PerformClick()
                      End Sub)
            ' The sliding right end of one span does not stay on as the inner support of two.
            Assert.Equal(2, Ile_L)
            Assert.Equal({1, 1}, {TypPodp(2), TypPodp(3)})
        End Using
    End Sub

    <Fact>
    Public Sub Usuniecie_przesla_1_zostawia_prawy_koniec()
        Using o As New Okna()
            Dim tekst = "", zaznaczone = False, widoczneL3 = True
            Otworz(o, Sub(f)
                          TrzyPrzesla(f)
                          f.btnZmienP.PerformClick()
                          ' The right end of three spans is support 4. After span 1 is deleted it
                          ' becomes support 3, which is why TypPodp(3) = 2 afterwards.
                          Kliknij(f.P_2)
                          ' Span 1 set to 0 and left: the question is answered Yes.
                          f.txbL1.Text = "0"
                          ' Raising LostFocus runs the box's leave logic. A span of 0 asks whether
                          ' to delete it, and the queued Yes answers that question.
                          GetType(Control).GetMethod("OnLostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txbL1, {EventArgs.Empty})
                          tekst = f.lblTotal.Text : zaznaczone = f.rbL2.Checked : widoczneL3 = f.txbL3.Visible
                          f.btnWroc.PerformClick()
                      End Sub, Sub() o.GdyKomunikat(DialogResult.Yes))
            Assert.Equal(2, Ile_L)
            Assert.Equal({5000, 6000}, {L(1), L(2)})
            Assert.Equal({1, 1, 2}, {TypPodp(1), TypPodp(2), TypPodp(3)})
            Assert.Equal("Σ L = 11 000 mm", tekst)
            Assert.True(zaznaczone)
            Assert.False(widoczneL3)
        End Using
    End Sub

    <Fact>
    Public Sub Zaklad_na_podporze_2_rysuje_sie_i_znika()
        Using o As New Okna()
            Dim z = 0, bez = 0, typ = 0
            Otworz(o, Sub(f)
                          TrzyPrzesla(f)
                          f.btnDodajZ.PerformClick()
                          typ = TypPodp(2)
                          ' A one-pixel row at y = 38, from x = 316 to 331, just left of support
                          ' 2, where the lap is drawn. Adding the lap also sets TypPodp(2) to 5.
                          z = Zamalowane(f, X2 - 25, 38, X2 - 10, 38)
                          ' The repaint enables Remove, as the user sees it before clicking.
                          Application.DoEvents()
                          f.btnUsunZ.PerformClick()
                          bez = Zamalowane(f, X2 - 25, 38, X2 - 10, 38)
                          f.btnWroc.PerformClick()
                      End Sub, Sub()
                          o.Gdy(Of BP7_DodajZ)(Sub(d)
                                                   d.txbNr_podp_edy.Text = "2"
                                                   d.btnDalej.PerformClick()
                                               End Sub)
                          ' A support past the last one is refused, and the dialog stays.
                          o.Gdy(Of BP7_UsunZ)(Sub(u)
                                                  ' Three spans have only four supports, so 10 is
                                                  ' refused with a message.
                                                  u.txbNr_podp_edy.Text = "10"
                                                  u.btnDalej.PerformClick()
                                              End Sub)
                          o.GdyKomunikat()
                          o.Gdy(Of BP7_UsunZ)(Sub(u)
                                                  u.txbNr_podp_edy.Text = "2"
                                                  u.btnDalej.PerformClick()
                                              End Sub)
                      End Sub)
            Assert.Single(o.Komunikaty)
            Assert.Equal(5, typ)
            Assert.True(z > 0)
            Assert.Equal(1, TypPodp(2))
            Assert.Equal(0, bez)
        End Using
    End Sub

    <Fact>
    Public Sub Zaklady_z_obu_stron_przesla_2()
        Using o As New Okna()
            ' Span 2 lies between the laps at supports 2 and 3: 30 marks it lapped on both sides.
            Otworz(o, Sub(f)
                          ' Each click opens BP7_DodajZ and takes the next queued answer. The
                          ' second answer backs out, so only two laps are added.
                          TrzyPrzesla(f)
                          f.btnDodajZ.PerformClick()
                          f.btnDodajZ.PerformClick()
                          f.btnDodajZ.PerformClick()
                          f.btnWroc.PerformClick()
                      End Sub, Sub()
                          ' Lap at 2; support 3 typed and left with Back, which changes nothing; lap at 3.
                          o.Gdy(Of BP7_DodajZ)(Sub(d)
                                                   d.txbNr_podp_edy.Text = "2"
                                                   d.btnDalej.PerformClick()
                                               End Sub)
                          o.Gdy(Of BP7_DodajZ)(Sub(d)
                                                   d.txbNr_podp_edy.Text = "3"
                                                   d.btnWroc.PerformClick()
                                               End Sub)
                          o.Gdy(Of BP7_DodajZ)(Sub(d)
                                                   d.txbNr_podp_edy.Text = "3"
                                                   d.btnDalej.PerformClick()
                                               End Sub)
                      End Sub)
            ' Span 1, lapped only at its right end, gets 20. Span 3, lapped only at its left end,
            ' gets 10.
            Assert.Equal({20, 30, 10}, {TypSzcze(1), TypSzcze(2), TypSzcze(3)})
        End Using
    End Sub

    <Fact>
    Public Sub Wszystkie_zaklady_dodane_i_usuniete()
        Using o As New Okna()
            Dim podpory(), szczeliny() As Integer
            Otworz(o, Sub(f)
                          TrzyPrzesla(f)
                          ' This adds a lap at every inner support in one click, with no dialog
                          ' queued.
                          f.btnDodajWZ.PerformClick()
                          podpory = {TypPodp(2), TypPodp(3)}
                          szczeliny = {TypSzcze(1), TypSzcze(2), TypSzcze(3)}
                          ' As in the single-lap test, the repaint must run before the remove-all
                          ' button responds.
                          Application.DoEvents()
                          f.btnUsunWZ.PerformClick()
                          f.btnWroc.PerformClick()
                      End Sub)
            ' The spans beside the laps are marked as adding one lap at a time marks them.
            Assert.Equal({5, 5}, podpory)
            Assert.Equal({20, 30, 10}, szczeliny)
            Assert.Equal({1, 1}, {TypPodp(2), TypPodp(3)})
            Assert.Equal({0, 0, 0}, {TypSzcze(1), TypSzcze(2), TypSzcze(3)})
        End Using
    End Sub

    <Fact>
    Public Sub Wzmocnienie_przesla_2_i_jego_usuniecie()
        Using o As New Okna()
            Dim typ = 0, opis = 0, bez = 0, usun = False
            ' "t+ = 0.88" is written above the middle of span 2.
            Otworz(o, Sub(f)
                          TrzyPrzesla(f)
                          ' The span number comes from BP7_Pytanie2, and the thicker sheet is
                          ' chosen in BP7_WzmocPr. One message follows the choice.
                          f.btnWzmoP.PerformClick()
                          typ = TypPrzes(2) : usun = f.btnUsunWP.Enabled
                          ' Span 2 runs from 341 to 20 + 11000 × 910 / 17000 ≈ 609, and its middle
                          ' is at 20 + 8500 × 910 / 17000 = 475, inside this rectangle.
                          opis = Zamalowane(f, 450, 15, 530, 30)
                          ' Removal asks for the span number again, then a Yes confirmation, then
                          ' one more message, making three messages in all.
                          f.btnUsunWP.PerformClick()
                          bez = Zamalowane(f, 450, 15, 530, 30)
                          f.btnWroc.PerformClick()
                      End Sub, Sub()
                          o.Gdy(Of BP7_Pytanie2)(Sub(p)
                                                     p.txbNumer.Text = "2"
                                                     p.btnDalej.PerformClick()
                                                 End Sub)
                          o.Gdy(Of BP7_WzmocPr)(Sub(w)
                                                    w.rbtGrubsza.Checked = True
                                                    ' Index 2 is the third thickness, 0.88, stored
                                                    ' 1-based as Nr_plus(2) = 3.
                                                    w.cmbGrubosci.SelectedIndex = 2
                                                    w.btnDalej.PerformClick()
                                                End Sub)
                          o.GdyKomunikat()
                          o.Gdy(Of BP7_Pytanie2)(Sub(p)
                                                     p.txbNumer.Text = "2"
                                                     p.btnDalej.PerformClick()
                                                 End Sub)
                          o.GdyKomunikat(DialogResult.Yes)
                          o.GdyKomunikat()
                      End Sub)
            Assert.Equal(2, typ)
            Assert.Equal(3, Nr_plus(2))
            Assert.True(usun)
            Assert.True(opis > 0)
            Assert.Equal(1, TypPrzes(2))
            Assert.Equal(0, bez)
            Assert.Equal(3, o.Komunikaty.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Wzmocnienie_po_pustym_numerze_przesla()
        Using o As New Okna()
            Otworz(o, Sub(f)
                          f.btnWzmoP.PerformClick()
                          f.btnWroc.PerformClick()
                      End Sub, Sub()
                          o.Gdy(Of BP7_Pytanie2)(Sub(p)
                                                     ' An empty number and -1 are each refused with a
                                                     ' message. The second message mentions the number,
                                                     ' and 1 is then accepted.
                                                     p.txbNumer.Text = ""
                                                     p.btnDalej.PerformClick()
                                                 End Sub)
                          o.GdyKomunikat()
                          o.Gdy(Of BP7_Pytanie2)(Sub(p)
                                                     p.txbNumer.Text = "-1"
                                                     p.btnDalej.PerformClick()
                                                 End Sub)
                          o.GdyKomunikat()
                          o.Gdy(Of BP7_Pytanie2)(Sub(p)
                                                     p.txbNumer.Text = "1"
                                                     p.btnDalej.PerformClick()
                                                 End Sub)
                          o.Gdy(Of BP7_WzmocPr)(Sub(w) w.btnWroc.PerformClick())
                      End Sub)
            Assert.Equal(2, o.Komunikaty.Count)
            Assert.Contains("numer", o.Komunikaty(1))
        End Using
    End Sub

    <Fact>
    Public Sub Nowa_geometria_to_jedno_przeslo()
        Using o As New Okna()
            Dim tekst = "", widoczneL2 = True
            Otworz(o, Sub(f)
                          TrzyPrzesla(f)
                          ' btnNewGeo replaces the three spans with one span of 6000 mm and hides
                          ' the second box.
                          f.btnNewGeo.PerformClick()
                          tekst = f.lblTotal.Text : widoczneL2 = f.txbL2.Visible
                          f.btnWroc.PerformClick()
                      End Sub)
            Assert.Equal(1, Ile_L)
            Assert.Equal("Σ L = 6 000 mm", tekst)
            Assert.False(widoczneL2)
        End Using
    End Sub

    <Fact>
    Public Sub Wroc_konczy_z_Kontynuacja_False()
        Using o As New Okna()
            ' A results pass can leave Tryb_powrotu = 5, which would close the sheet choice too.
            Tryb_powrotu = 5
            ' Back alone must clear Kontynuacja and reset Tryb_powrotu to 0.
            Otworz(o, Sub(f) f.btnWroc.PerformClick())
            Assert.False(Kontynuacja)
            Assert.Equal(0, Tryb_powrotu)
        End Using
    End Sub

    <Fact>
    Public Sub Dalej_zapisuje_Geo_cfg_i_otwiera_obciazenia()
        Using o As New Okna()
            Dim obciaz = False
            Otworz(o, Sub(f)
                          TrzyPrzesla(f)
                          f.btnDodajZ.PerformClick()
                          ' Dalej writes Geo.cfg and Belka.png and opens BP7_Obciaz. Continuing
                          ' there with no loads raises the message about the load, and Back then
                          ' closes the geometry.
                          f.btnDalej.PerformClick()
                          f.btnWroc.PerformClick()
                      End Sub, Sub()
                          o.Gdy(Of BP7_DodajZ)(Sub(d)
                                                   d.txbNr_podp_edy.Text = "2"
                                                   ' Lap lengths 700 to the left and 650 to the right
                                                   ' of support 2. They are later read back from
                                                   ' Geo.cfg.
                                                   d.TextZL.Text = "700" : d.TextZP.Text = "650"
                                                   d.btnDalej.PerformClick()
                                               End Sub)
                          o.Gdy(Of BP7_Obciaz)(Sub(b)
                                                   obciaz = b.Visible
                                                   b.btnDalej.PerformClick()
                                               End Sub)
                          o.GdyKomunikat()
                      End Sub)
            Assert.True(obciaz)
            Assert.Contains("obciążenie", o.Komunikaty(0))
            Assert.True(File.Exists(Okna.Plik("Belka.png")))

            ' A new run: the geometry comes back from Geo.cfg.
            For i = 1 To 9 : TypPodp(i) = 1 : Zakl_LP(1, i) = 0 : Zakl_LP(2, i) = 0 : Next
            Dim tekst = "", l2 = ""
            ' Otworz sets the span count to 0 again, so the three spans, the lap type and its
            ' lengths are reloaded.
            Otworz(o, Sub(f)
                          tekst = f.lblTotal.Text : l2 = f.txbL2.Text
                          f.btnWroc.PerformClick()
                      End Sub)
            Assert.Equal(3, Ile_L)
            Assert.Equal("Σ L = 17 000 mm", tekst)
            Assert.Equal("5000", l2)
            Assert.Equal(5, TypPodp(2))
            Assert.Equal(700.0F, Zakl_LP(1, 2))
            Assert.Equal(650.0F, Zakl_LP(2, 2))
        End Using
    End Sub

    <Fact>
    Public Sub Wroc_do_wyboru_blachy_i_znow_Dalej_otwiera_geometrie_nowej_blachy()
        Using o As New Okna()
            Dim wita = o.Start()
            Dim pierwsza = "", druga = "", kont = False
            o.Gdy(Of BP7_Danebc)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Wybblachy)(Sub(f)
                                        ' BT25 at index 1 opens the geometry, which takes the
                                        ' first B7_Geom0 handler and leaves with Back. BT20 at
                                        ' index 0 then opens it again, taking the second handler,
                                        ' before Back on the sheet choice.
                                        f.cmbBlachy.SelectedIndex = 1
                                        f.btnDalej.PerformClick()
                                        f.cmbBlachy.SelectedIndex = 0
                                        f.btnDalej.PerformClick()
                                        f.btnWroc.PerformClick()
                                    End Sub)
            o.Gdy(Of B7_Geom0)(Sub(f)
                                   pierwsza = f.lblIdent.Text
                                   f.btnWroc.PerformClick()
                               End Sub)
            o.Gdy(Of B7_Geom0)(Sub(f)
                                   ' Back in the first opening cleared Kontynuacja, so reading
                                   ' True here shows that the second Continue set it again.
                                   druga = f.lblIdent.Text : kont = Kontynuacja
                                   f.btnWroc.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_Danebc)(Sub(f) f.btnExit.PerformClick())
            wita.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.StartsWith("BT25", pierwsza)
            ' The second opening shows the sheet chosen since, with Continue armed again.
            Assert.StartsWith("BT20", druga)
            Assert.True(kont)
        End Using
    End Sub
End Class
