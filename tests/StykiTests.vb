Imports System.IO

''' <summary>The joint checks at an internal support, opened as the report's toolbar opens them
''' (tbZaklad: BP7_Zaklad2, or BP7_Zaklad3 when the beam starts with an overhang; tbUciagl:
''' BP7_Uciag2/3): the support's sheets, the connectors of Styki\Laczni1.txt with their capacity
''' from Laczni2.txt or the user's own (BP7_LaczniU), the number of connectors and the joint report
''' written to BP.wyd (BP7_Wyniki_Za2 / BP7_Wyniki_Uc2). The report's picture comes from
''' W98_prt.exe; where that is not beside the program, its Load stops after writing BP.wyd.</summary>
Public Class StykiTests

    ''' <summary>Sets the globals as the report leaves them for two 4000 mm spans of t mm sheet with
    ''' support 2 of type typ2 (5 lap, 1 plain) and the statics' moment M and shear V there (support
    ''' 2 is element 5 of MG_SW).</summary>
    Private Shared Sub Belka(typ2 As Integer, t As Single, M As Single, V As Single)
        Ident = "BT55 (test)" : IdentGr = Format(t, "0.00") : Jezyk = 0 : StalWyb = 1 : b = 1000
        Ile_L = 2 : L(1) = 4000 : L(2) = 4000
        BP761 = True ' Strn\A.dan there: a changed lap may be kept for the statics
        podzia = 1 ' as B7_Geom0 leaves it without point loads: po is the rib pitch from blSty
        TypPodp(1) = 1 : TypPodp(2) = typ2 : TypPodp(3) = 1
        TypPrzes(1) = 1 : TypPrzes(2) = 1 : Wybr_t_nr = 1 : tt(1) = t
        Zakl_LP(1, 2) = 0 : Zakl_LP(2, 2) = 0
        ListaPZ(1) = 2 : ListaPSt(1) = 2
        PW(1) = 1 : PW(2) = 5 : PW(3) = 9
        Sily(5, M, V)
    End Sub

    ''' <summary>An overhang, then three 4000 mm spans: support 3 plain, support 4 a lap (in the
    ''' report's numbering of supports without the overhang's end, elements 7 and 11).</summary>
    Private Shared Sub Wspornik()
        Belka(1, 0.75, -8, 16)
        Ile_L = 4 : L(1) = 1000 : L(2) = 4000 : L(3) = 4000 : L(4) = 4000
        TypPodp(1) = 3 : TypPodp(2) = 1 : TypPodp(3) = 1 : TypPodp(4) = 5 : TypPodp(5) = 1
        TypPrzes(3) = 1 : TypPrzes(4) = 1
        Zakl_LP(1, 3) = 0 : Zakl_LP(2, 3) = 0 : Zakl_LP(1, 4) = 0 : Zakl_LP(2, 4) = 0
        ListaPSt(1) = 2 : ListaPSt(2) = 3 : ListaPZ(1) = 4
        PW(1) = 3 : PW(2) = 7 : PW(3) = 11 : PW(4) = 15
        Sily(7, -8, 16) : Sily(11, -20, 20)
    End Sub

    Private Shared Sub Sily(e As Integer, M As Single, V As Single)
        MG_SW(e, 5) = M : MG_SW(e - 1, 4) = V : MG_SW(e, 3) = -V : MG_SW(e - 1, 3) = V / 2 : MG_SW(e, 4) = -V / 2
    End Sub

    ''' <summary>Opens the joint form T as its toolbar button does and runs akcja on it; what was
    ''' queued after it answers the dialogs it opens. Returns the exception the chain ended with,
    ''' if any. BP.wyd is removed first, so that a report found afterwards is this run's.</summary>
    Private Shared Function Uruchom(Of T As {Form, New})(o As Okna, akcja As Action(Of T), ParamArray dalej() As Action) As Exception
        If File.Exists(Okna.Plik("BP.wyd")) Then File.Delete(Okna.Plik("BP.wyd"))
        Dim blad As Exception = Nothing
        o.Gdy(Of T)(Sub(f)
                        Try
                            akcja(f)
                        Catch ex As Exception
                            blad = ex
                        End Try
                        If f.Visible AndAlso blad IsNot Nothing Then f.Close()
                    End Sub)
        For Each d In dalej : d() : Next
        Using f As New T()
            f.ShowDialog()
            ' The dialogs it opened are the program's default instances, owned by it: they go before
            ' it, or Mono's finalizer lays out the disposed owner when the run ends, and fails it.
            With Global.BP763.My.MyProject.Forms
                .BP7_LaczniU = Nothing : .BP7_ZmianaZ = Nothing : .BP7_ZmianaZZ = Nothing
                .BP7_Wyniki_Uc2 = Nothing : .BP7_Wyniki_Za2 = Nothing
            End With
        End Using
        Return blad
    End Function

    ''' <summary>Queues closing the report form R, which opens only when W98_prt.exe is there.</summary>
    Private Shared Function Zamknij(Of R As Form)(o As Okna) As Action
        Return Sub() If File.Exists(Okna.Plik("W98_prt.exe")) Then o.Gdy(Of R)(Sub(f) f.Close())
    End Function

    ''' <summary>The dark pixels of the upper left quarter of the control as the screen shows it,
    ''' once the window's messages have run for half a second to bring it up.</summary>
    Private Shared Function Ciemne(c As Control) As Integer
        Dim k = DateTime.Now.AddSeconds(0.5)
        Do While DateTime.Now < k : Application.DoEvents() : Threading.Thread.Sleep(20) : Loop
        Using b As New Drawing.Bitmap(c.Width \ 2, c.Height \ 2), g = Drawing.Graphics.FromImage(b)
            g.CopyFromScreen(c.PointToScreen(Drawing.Point.Empty), Drawing.Point.Empty, b.Size)
            Return Enumerable.Range(0, b.Width * b.Height).Count(Function(i) b.GetPixel(i Mod b.Width, i \ b.Width).R < 128)
        End Using
    End Function

    ''' <summary>The report form opens when W98_prt.exe draws its picture; without it the only
    ''' failure allowed is that one, after BP.wyd was written.</summary>
    Private Shared Sub RaportOtwarty(blad As Exception)
        Assert.True(blad Is Nothing OrElse Not File.Exists(Okna.Plik("W98_prt.exe")), If(blad Is Nothing, "", blad.ToString()))
        Assert.True(File.Exists(Okna.Plik("BP.wyd")), "no report: " & If(blad Is Nothing, "", blad.ToString()))
    End Sub

    Private Shared Function Raport() As String
        Return File.ReadAllText(Okna.Plik("BP.wyd"))
    End Function

    Private Shared Function Pozycje(c As ComboBox) As String()
        Return c.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub Zaklad_na_podporze_2_liczy_laczniki_z_katalogu_i_pisze_raport()
        Using o As New Okna()
            o.Start()
            Belka(5, 0.75, -20, 20)
            Dim podpora = "", przesla = "", lista As String() = Nothing
            Dim blad = Uruchom(Of BP7_Zaklad2)(o, Sub(f)
                                                     podpora = f.TextBox1.Text
                                                     przesla = f.lblL1.Text & "|" & f.lblL2.Text
                                                     lista = Pozycje(f.cmbLaczniki)
                                                     f.btnAkcept.PerformClick()
                                                     f.cmbLaczniki.SelectedIndex = 1
                                                     f.btnDalej.PerformClick()
                                                 End Sub, Zamknij(Of BP7_Wyniki_Za2)(o))
            RaportOtwarty(blad)
            Assert.Equal("2", podpora)
            Assert.Equal("4000 mm|4000 mm", przesla)
            ' The rivet (280 MPa) is left out for steel 250; the user's connector comes last.
            Assert.Equal(3, lista.Length)
            Assert.StartsWith("Wkret samowiercacy 4.8x20", lista(0))
            Assert.StartsWith("Wkret samowiercacy 5.5x25", lista(1))
            Assert.Equal("Łącznik użytkownika", lista(2))
            ' Connector 2's capacity at 0.75 mm, read from its own line of Laczni2.txt.
            Assert.Equal(1.92F, Nos_lacz)
            Assert.Equal(400, Zlok)
            Assert.Equal(3, Ile_wkr)
            Dim r = Raport()
            Assert.Contains(Msgtxt(39) & "  2", r)
            Assert.Contains("Wkret samowiercacy 5.5x25     (Producent A)", r)
            Assert.Contains(Msgtxt(41) & " A:  3", r)
            Assert.Equal(1, r.Split({vbLf}, StringSplitOptions.None).Count(Function(w) w.StartsWith("   L = ")))
        End Using
    End Sub

    ''' <summary>Text that is not a support in the lap form's support box is refused with the
    ''' support message, and the box returns to the last support.</summary>
    <Fact>
    Public Sub Litera_w_numerze_podpory_zakladu_wraca_do_podpory()
        Using o As New Okna()
            o.Start()
            Belka(5, 0.75, -20, 20)
            Dim tekst = ""
            Dim blad = Uruchom(Of BP7_Zaklad2)(o, Sub(f)
                                                     f.TextBox1.Text = "x"
                                                     tekst = f.TextBox1.Text
                                                     f.btnWroc.PerformClick()
                                                 End Sub, Sub() o.GdyKomunikat())
            Assert.Null(blad)
            Assert.Equal({"Nieprawidłowy numer podpory!"}, o.Komunikaty)
            Assert.Equal("2", tekst)
        End Using
    End Sub

    <Fact>
    Public Sub Zmieniony_zaklad_zmienia_liczbe_lacznikow()
        Using o As New Okna()
            o.Start()
            Belka(5, 0.75, -20, 20)
            Dim blad = Uruchom(Of BP7_Zaklad2)(o, Sub(f)
                                                     f.btnZ.PerformClick()
                                                     f.btnAkcept.PerformClick()
                                                     f.cmbLaczniki.SelectedIndex = 1
                                                     f.btnDalej.PerformClick()
                                                 End Sub,
                                               Sub() o.Gdy(Of BP7_ZmianaZZ)(Sub(z)
                                                                                z.txbZ.Text = "600"
                                                                                z.txbZp.Text = "600"
                                                                                z.btnDalej.PerformClick()
                                                                            End Sub),
                                               Sub() o.GdyKomunikat(DialogResult.No),
                                               Zamknij(Of BP7_Wyniki_Za2)(o))
            RaportOtwarty(blad)
            Assert.Equal(600, Zlok)
            Assert.Equal(2, Ile_wkr)
            Assert.Contains(Msgtxt(40) & "  600 mm", Raport())
            ' Not kept for the statics: the support keeps no stored overlap.
            Assert.Equal(0, Zakl_LP(1, 2))
            Assert.True(o.Wszystko)
        End Using
    End Sub

    <Fact>
    Public Sub Uciag_na_podporze_2_bez_zakladu_liczy_laczniki_i_pisze_raport()
        Using o As New Okna()
            o.Start()
            Belka(1, 0.75, -8, 16)
            Dim podpora = "", lista As String() = Nothing, ekran As New List(Of Integer)
            Dim blad = Uruchom(Of BP7_Uciag2)(o, Sub(f)
                                                    podpora = f.TextBox1.Text
                                                    lista = Pozycje(f.cmbLaczniki)
                                                    f.btnAkcept.PerformClick()
                                                    f.btnDalej.PerformClick()
                                                End Sub, Sub() o.Gdy(Of BP7_Wyniki_Uc2)(Sub(w)
                                                                                          ekran.Add(Ciemne(w.PictureBox1))
                                                                                          w.tbPrint.PerformClick()
                                                                                          ekran.Add(Ciemne(w.PictureBox1))
                                                                                          w.Close()
                                                                                      End Sub))
            RaportOtwarty(blad)
            ' The window shows the report's page, on opening and after print.
            Assert.True(ekran.All(Function(n) n > 0), String.Join(",", ekran))
            Assert.Equal("2", podpora)
            Assert.Equal(3, lista.Length)
            Assert.Equal(1.76F, Nos_lacz)
            Assert.Equal(3, Ile_wkr)
            Dim r = Raport()
            Assert.Contains(Msgtxt(31) & "  2", r)
            Assert.Contains(Msgtxt(32) & "  Wkret samowiercacy 4.8x20", r)
            Assert.Contains(Msgtxt(36) & "  6  " & Msgtxt(37), r)
        End Using
    End Sub

    ''' <summary>1.2 mm is not in the capacity grid; it takes the 1.15 mm column.</summary>
    <Fact>
    Public Sub Blacha_1_2_mm_dostaje_wynik()
        Using o As New Okna()
            o.Start()
            Belka(1, 1.2, -8, 16)
            Dim blad = Uruchom(Of BP7_Uciag2)(o, Sub(f)
                                                    f.btnAkcept.PerformClick()
                                                    f.btnDalej.PerformClick()
                                                End Sub, Zamknij(Of BP7_Wyniki_Uc2)(o))
            RaportOtwarty(blad)
            Assert.Equal(2.7F, Nos_lacz)
            Assert.Equal(2, Ile_wkr)
        End Using
    End Sub

    ''' <summary>A sheet of type 2 (own thickness) on the left and one with an added sheet on the
    ''' right (case 5): each sheet's capacity comes from its own thickness and the report lists
    ''' them in the thicknesses' order.</summary>
    <Fact>
    Public Sub Uciag_z_dodatkowa_blacha_laczy_nosnosci_blach()
        Using o As New Okna()
            o.Start()
            Belka(1, 0.75, -8, 16)
            TypPrzes(1) = 2 : Nr_plus(1) = 3 : tt(3) = 1.0
            TypPrzes(2) = 3 : Nr_doda(2) = 2 : tt(2) = 0.63
            Dim blad = Uruchom(Of BP7_Uciag2)(o, Sub(f)
                                                    f.btnAkcept.PerformClick()
                                                    f.btnDalej.PerformClick()
                                                End Sub, Zamknij(Of BP7_Wyniki_Uc2)(o))
            RaportOtwarty(blad)
            Assert.Equal(5, PrzypadUci2)
            ' min(N(1.00), N(0.75) + N(0.63)) = min(2.35, 1.76 + 1.48)
            Assert.Equal(2.35F, Nos_lacz)
            Assert.Equal(2, Ile_wkr)
            Dim r = Raport()
            Assert.Contains("t = 1.00 / 0.75 / 0.63 mm", r)
            Assert.Contains("2.35 / 1.76 / 1.48 kN", r)
        End Using
    End Sub

    ''' <summary>An added sheet on both sides (left type 5, right type 3) is case 8: the thinnest
    ''' sheet governs the connector, and the report lists and combines all four sheets.</summary>
    <Fact>
    Public Sub Uciag_z_dwiema_dodatkowymi_blachami_to_przypadek_8()
        Using o As New Okna()
            o.Start()
            Belka(1, 0.75, -8, 16)
            TypPrzes(1) = 5 : Nr_plus(1) = 3 : tt(3) = 1.0 : Nr_doda(1) = 2 : tt(2) = 0.63
            TypPrzes(2) = 3 : Nr_doda(2) = 4 : tt(4) = 0.7
            Dim blad = Uruchom(Of BP7_Uciag2)(o, Sub(f)
                                                    f.btnAkcept.PerformClick()
                                                    f.btnDalej.PerformClick()
                                                End Sub, Zamknij(Of BP7_Wyniki_Uc2)(o))
            RaportOtwarty(blad)
            Assert.Equal(8, PrzypadUci2)
            Dim r = Raport()
            Assert.Contains("t = 1.00 / 0.75 / 0.63 / 0.70 mm", r)
            ' N(1.00) + min(N(0.70), N(0.63)) = 2.35 + 1.48
            Assert.Contains("3.83 kN", r)
        End Using
    End Sub

    ''' <summary>The user's connector on a joint with an added sheet on the right (case 4): its
    ''' capacity, typed for the thinnest sheet, is used for all three.</summary>
    <Fact>
    Public Sub Lacznik_uzytkownika_z_nosnoscia_daje_raport_z_jego_nazwa()
        Using o As New Okna()
            o.Start()
            Belka(1, 0.75, -8, 16)
            TypPrzes(2) = 3 : Nr_doda(2) = 2 : tt(2) = 0.63
            Dim tekst = ""
            Dim blad = Uruchom(Of BP7_Uciag2)(o, Sub(f)
                                                    f.btnAkcept.PerformClick()
                                                    f.cmbLaczniki.SelectedIndex = f.cmbLaczniki.Items.Count - 1
                                                    f.btnDalej.PerformClick()
                                                End Sub,
                                              Sub() o.Gdy(Of BP7_LaczniU)(Sub(u)
                                                                              tekst = u.lblt.Text
                                                                              u.txbNazwa.Text = "Wkret testowy 6.3"
                                                                              u.txbNos.Text = "2,5"
                                                                              u.btnDalej.PerformClick()
                                                                          End Sub),
                                              Zamknij(Of BP7_Wyniki_Uc2)(o))
            RaportOtwarty(blad)
            Assert.Equal("t = 0.63 mm", tekst)
            Assert.Equal(4, PrzypadUci2)
            Assert.Equal(2.5F, Nos_lacz)
            Assert.Equal(2, Ile_wkr)
            Dim r = Raport()
            Assert.Contains(Msgtxt(32) & "  Wkret testowy 6.3", r)
            Assert.Contains("2.50 / 2.50 / 2.50 kN", r)
        End Using
    End Sub

    ''' <summary>A capacity that is not above zero is refused; Back then leaves the joint form
    ''' without a count or a report.</summary>
    <Fact>
    Public Sub Wstecz_z_lacznika_uzytkownika_nie_liczy()
        Using o As New Okna()
            o.Start()
            Belka(5, 0.75, -20, 20)
            Nos_lacz = 0 : Ile_wkr = -1
            Dim otwarta As Boolean
            Dim blad = Uruchom(Of BP7_Zaklad2)(o, Sub(f)
                                                     f.btnAkcept.PerformClick()
                                                     f.cmbLaczniki.SelectedIndex = f.cmbLaczniki.Items.Count - 1
                                                     f.btnDalej.PerformClick()
                                                     otwarta = f.Visible
                                                     f.btnWroc.PerformClick()
                                                 End Sub,
                                               Sub() o.Gdy(Of BP7_LaczniU)(Sub(u)
                                                                               u.txbNazwa.Text = "Wkret"
                                                                               u.txbNos.Text = "0"
                                                                               u.btnDalej.PerformClick()
                                                                               u.btnWroc.PerformClick()
                                                                           End Sub),
                                               Sub() o.GdyKomunikat())
            Assert.Null(blad)
            Assert.True(o.Wszystko)
            Assert.Single(o.Komunikaty)
            Assert.True(otwarta)
            Assert.Equal(-1, Ile_wkr)
            Assert.False(File.Exists(Okna.Plik("BP.wyd")))
        End Using
    End Sub

    ''' <summary>On the overhang beam the "3" forms count supports without the overhang's end
    ''' (support 3 is their 2) and keep the spans' numbers.</summary>
    <Fact>
    Public Sub Belka_ze_wspornikiem_otwiera_formy_3()
        Using o As New Okna()
            o.Start()
            Wspornik()

            Dim uc = ""
            Dim blad = Uruchom(Of BP7_Uciag3)(o, Sub(f)
                                                    uc = f.TextBox1.Text & "|" & f.lblIndex1.Text & "|" & f.lblIndex2.Text
                                                    f.btnAkcept.PerformClick()
                                                    f.btnDalej.PerformClick()
                                                End Sub, Zamknij(Of BP7_Wyniki_Uc2)(o))
            RaportOtwarty(blad)
            Assert.Empty(o.Komunikaty)
            Assert.Equal("2|2|3", uc)
            Assert.Equal(3, Ile_wkr)
            Assert.Contains(Msgtxt(31) & "  2", Raport())

            Dim za = ""
            blad = Uruchom(Of BP7_Zaklad3)(o, Sub(f)
                                                 za = f.TextBox1.Text & "|" & f.lblIndex1.Text & "|" & f.lblIndex2.Text
                                                 f.btnAkcept.PerformClick()
                                                 f.cmbLaczniki.SelectedIndex = 1
                                                 f.btnDalej.PerformClick()
                                             End Sub, Zamknij(Of BP7_Wyniki_Za2)(o))
            RaportOtwarty(blad)
            Assert.Equal("3|3|4", za)
            Assert.Equal(3, Ile_wkr)
            Assert.Contains(Msgtxt(39) & "  3", Raport())
        End Using
    End Sub
    ''' <summary>On the overhang beam, a changed lap at support 4 kept for the statics is stored
    ''' for support 4 (Zakl_LP, Geo.cfg), and the "3" lap form shows it when opened again.</summary>
    <Fact>
    Public Sub Zaklad_ze_wspornikiem_zapisany_dla_statyki_trafia_na_swoja_podpore()
        Using o As New Okna()
            o.Start()
            Wspornik()
            Dim poZmianie = "", ponownie = ""
            Dim blad = Uruchom(Of BP7_Zaklad3)(o, Sub(f)
                                                     f.btnZ.PerformClick()
                                                     poZmianie = f.lblZ.Text & "|" & f.lblZp.Text
                                                     f.btnAkcept.PerformClick()
                                                     f.btnDalej.PerformClick()
                                                 End Sub,
                                               Sub() o.Gdy(Of BP7_ZmianaZZ)(Sub(z)
                                                                                z.txbZ.Text = "450"
                                                                                z.txbZp.Text = "420"
                                                                                z.btnDalej.PerformClick()
                                                                            End Sub),
                                               Sub() o.GdyKomunikat(DialogResult.Yes),
                                               Zamknij(Of BP7_Wyniki_Za2)(o))
            RaportOtwarty(blad)
            Assert.True(o.Wszystko)
            Assert.Equal("450 mm|420 mm", poZmianie)
            Assert.Equal(420, Zlok)
            Assert.Equal(450, Zakl_LP(1, 4))
            Assert.Equal(420, Zakl_LP(2, 4))
            Assert.Equal(0, Zakl_LP(1, 3))
            Assert.Contains("5   450    420    P4", File.ReadAllText(Okna.Plik("Configs\Geo.cfg")))
            Uruchom(Of BP7_Zaklad3)(o, Sub(f)
                                          ponownie = f.lblZ.Text & "|" & f.lblZp.Text
                                          f.btnWroc.PerformClick()
                                      End Sub)
            Assert.Equal("450 mm|420 mm", ponownie)
        End Using
    End Sub

    ''' <summary>The lap check as a user reaches it: start screen, Data II, the first sheet, two
    ''' spans of 6000 mm with a lap added at support 2, the loads dialog's default load, the report,
    ''' then its lap button, the first connector and the lap report.</summary>
    <Fact>
    Public Sub Z_raportu_sprawdzenie_zakladu_na_podporze_2()
        Using o As New Okna()
            Ile_L = 0
            Dim wita = o.Start()
            Dim podpora = "", lista As String() = Nothing
            o.Gdy(Of BP7_Danebc)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Wybblachy)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of B7_Geom0)(Sub(f)
                                   f.rbL2.Checked = True
                                   f.txbL1.Text = "6000" : f.txbL2.Text = "6000"
                                   f.btnOdswiez.PerformClick()
                                   f.btnDodajZ.PerformClick()
                                   f.btnDalej.PerformClick()
                               End Sub)
            o.Gdy(Of BP7_DodajZ)(Sub(d)
                                     d.txbNr_podp_edy.Text = "2"
                                     d.btnDalej.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDodaj_obc.PerformClick())
            o.Gdy(Of BP7_Belka_qc)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Wyniki2)(Sub(f) f.tbZaklad.PerformClick())
            o.Gdy(Of BP7_Zaklad2)(Sub(f)
                                      podpora = f.TextBox1.Text
                                      lista = Pozycje(f.cmbLaczniki)
                                      f.btnAkcept.PerformClick()
                                      f.cmbLaczniki.SelectedIndex = 0
                                      f.btnDalej.PerformClick()
                                  End Sub)
            o.Gdy(Of BP7_Wyniki_Za2)(Sub(f) f.Close())
            o.Gdy(Of BP7_Wyniki2)(Sub(f) f.tbExit.PerformClick())
            wita.btnDalej.PerformClick()
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            Assert.Equal(5, TypPodp(2))
            Assert.Equal("2", podpora)
            Assert.Equal("Łącznik użytkownika", lista.Last())
            Assert.True(Ile_wkr > 0)
            Assert.Contains(Msgtxt(39) & "  2", Raport())
        End Using
    End Sub
End Class
