' Each test drives the loads dialog the way a user would and checks what it leaves behind. It sets
' the shared geometry, queues one action per dialog in the order the dialogs will open, and then
' shows the loads dialog modally through Pokaz. The Okna timer runs each queued action inside that
' ShowDialog loop. The closures therefore only record list snapshots, texts and flags, and the
' asserts read them once Pokaz has returned. Kontynuacja tells whether the dialog ended through
' Next (True) or through Back.
Imports System.Drawing

''' <summary>The loads dialog BP7_Obciaz and the dialogs it opens, shown as B7_Geom0 shows it:
''' after the geometry has left a two-span beam of 2 × 3000 mm on a BT55 sheet.</summary>
Public Class ObciazTests

    ''' <summary>
    ''' Copies the list box lines into a new array, so later edits to the box leave earlier
    ''' snapshots unchanged.
    ''' </summary>
    Private Shared Function Lista(f As BP7_Obciaz) As String()
        Return f.lstObc.Items.Cast(Of Object)().Select(Function(x) CStr(x)).ToArray()
    End Function

    ''' <summary>
    ''' Sets the shared module variables the loads dialog reads: two 3000 mm spans totalling 6000
    ''' mm, three supports of type 1, and no distributed or point loads. It runs after Okna has
    ''' reset the shared state, so these values are not overwritten.
    ''' </summary>
    Private Shared Sub Geometria()
        Ile_L = 2 : L(1) = 3000 : L(2) = 3000 : TotalL1 = 6000
        TypPodp(1) = 1 : TypPodp(2) = 1 : TypPodp(3) = 1
        Ident = "BT55 0.75"
        Ile_qc = 0 : Ile_Pc = 0 : podzia_kop = 0 : n_fald = 0
        Mext_F = "" : Mext_1 = "" : Mext_2 = "" : Mext_3 = "1.35"
        ' Clears every edge-fold flag, so no fold counts as an edge fold before a test marks one.
        For i = 0 To UBound(falda_skr) : falda_skr(i) = False : Next
    End Sub

    ''' <summary>
    ''' Sets Kontynuacja first, so the returned value reflects only how this dialog session ended.
    ''' </summary>
    Private Shared Function Pokaz() As Boolean
        Kontynuacja = True
        Global.BP763.My.MyProject.Forms.BP7_Obciaz.ShowDialog()
        ' Closed dialogs are only hidden; disposed here, they are not left to Mono's finalizer.
        With Global.BP763.My.MyProject.Forms
            .BP7_Belka_qc = Nothing : .DBM_Dl14 = Nothing : .BP7_PodpSkPr = Nothing : .BP7_Obciaz = Nothing
        End With
        ' True after Next ends the dialog. The tests that end with Back expect False here.
        Return Kontynuacja
    End Function

    <Fact>
    Public Sub Obciazenia_rozlozone_dodane_zmienione_usuniete_i_rysunek_Loads()
        ' One snapshot is taken each time the loads dialog regains control, so the indexes follow
        ' the order of the queued steps.
        Dim listy As New List(Of String())
        Using o As New Okna()
            o.Start()
            Geometria()
            ' Okna runs the head of the queue only when its type matches the newest window. A
            ' dialog that opens out of order stalls the queue and leaves Wszystko false.
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDodaj_obc.PerformClick())
            o.Gdy(Of BP7_Belka_qc)(Sub(f)
                                       ' No start or end is entered, so the load covers the whole
                                       ' beam, which the list shows as a = 0 and b = 6000.
                                       f.TextBox1.Text = "2.00" : f.TextBox2.Text = "2.00" : f.TextBox5.Text = "1.35"
                                       f.btnDalej.PerformClick()
                                   End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f)
                                     listy.Add(Lista(f))
                                     f.btnDodaj_obc.PerformClick()
                                 End Sub)
            ' A partial load with a factor of 3, above wsp_obc = 2, is refused; then 1.5 passes.
            o.Gdy(Of BP7_Belka_qc)(Sub(f)
                                       f.TextBox1.Text = "1.00" : f.TextBox2.Text = "3.00"
                                       f.TextBox3.Text = "1000" : f.TextBox4.Text = "4000" : f.TextBox5.Text = "3"
                                       f.btnDalej.PerformClick()
                                   End Sub)
            ' The dialog stays open after the refusal, so the next action is queued for the same
            ' type again.
            o.GdyKomunikat()
            o.Gdy(Of BP7_Belka_qc)(Sub(f)
                                       f.TextBox5.Text = "1.50"
                                       f.btnDalej.PerformClick()
                                   End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f)
                                     listy.Add(Lista(f))
                                     ' Index 1 is the partial load added second.
                                     f.lstObc.SelectedIndex = 1
                                     f.btnModyf_obc.PerformClick()
                                 End Sub)
            ' Back from a modification keeps the load as it was, though the dialog wrote the factor.
            o.Gdy(Of BP7_Belka_qc)(Sub(f)
                                       f.TextBox5.Text = "1.90"
                                       f.btnWroc.PerformClick()
                                   End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f)
                                     listy.Add(Lista(f))
                                     f.lstObc.SelectedIndex = 1
                                     f.btnModyf_obc.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Belka_qc)(Sub(f)
                                       f.TextBox3.Text = "2000"
                                       f.btnDalej.PerformClick()
                                   End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f)
                                     listy.Add(Lista(f))
                                     f.lstObc.SelectedIndex = 1
                                     f.btnUsun_obc.PerformClick()
                                     listy.Add(Lista(f))
                                     f.btnDalej.PerformClick()
                                 End Sub)
            ' Deleting the old picture means the Bitmap below can only open one written during
            ' this run.
            If File.Exists(Okna.Plik("Loads.bmp")) Then File.Delete(Okna.Plik("Loads.bmp"))
            ' Every queued action runs inside this call.
            Assert.True(Pokaz())
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)

            Assert.Single(listy(0))
            Assert.Contains("qa =   2.00  qb =   2.00 kN/m2   a =     0  b =  6000 mm   ɣ = 1.35", listy(0)(0))
            Assert.Equal(2, listy(1).Length)
            Assert.Contains("qa =   1.00  qb =   3.00 kN/m2   a =  1000  b =  4000 mm   ɣ = 1.50", listy(1)(1))
            Assert.Single(o.Komunikaty)
            Assert.Contains("Współczynnik obciąźenia poza przedziałem <0.8..2.0>", o.Komunikaty(0))
            ' The snapshot after Back equals the one before the modification, even though the
            ' factor box had been changed to 1.90.
            Assert.Equal(listy(1), listy(2))
            Assert.Contains("a =  2000  b =  4000 mm   ɣ = 1.50", listy(3)(1))
            ' After deleting the partial load, the list is back to the single full load of the
            ' first snapshot.
            Assert.Equal(listy(0), listy(4))
            Assert.Equal(1, Ile_qc)
            ' The remaining load gives 2.00 kN/m2 × 1.35 = 2.7.
            Assert.Equal(2.7F, q1o(1), 3)
            Assert.Equal(1, Typobc(1))
            ' The report shows Loads.bmp 178 mm wide and 1.3 + 6.6 mm high for one load.
            Using b As New Bitmap(Okna.Plik("Loads.bmp"))
                Assert.Equal(945, b.Width)
                ' 7.9 × 945 / 178 ≈ 41.94, which CInt rounds to 42 pixels.
                Assert.Equal(CInt(7.9 * 945 / 178), b.Height)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Sila_skupiona_na_faldzie_dodana_zmieniona_poza_belka_i_usunieta()
        Dim listy As New List(Of String())
        Dim komunikat As String = "", pozycja As String = ""
        Dim przyciski As Boolean, skrajna1 As Single
        Using o As New Okna()
            o.Start()
            Geometria()
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.btnDodaj_Pc.PerformClick())
            ' Fold 5 is the last of the BT55 sheet, so it may be an edge fold.
            o.Gdy(Of DBM_LoadPc)(Sub(f)
                                     ' The checked box marks the fold as an edge fold, which shows
                                     ' as "falda 5*" in the list.
                                     f.Text_F.Text = "5" : f.CheckBox1.Checked = True
                                     f.Text1.Text = "10" : f.Text2.Text = "2000" : f.Text3.Text = "1.35"
                                     f.cmdOK.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f)
                                     listy.Add(Lista(f))
                                     ' With a point load present, both controls must be shown, the
                                     ' add button moved to 220, and every visible control inside
                                     ' the client area.
                                     przyciski = f.Button1.Visible AndAlso f.RadioButton1.Visible AndAlso f.btnDodaj_obc.Left = 220 AndAlso
                                         f.Controls.Cast(Of Control)().All(Function(c) Not c.Visible OrElse f.ClientRectangle.Contains(c.Bounds))
                                     f.Button1.PerformClick()
                                 End Sub)
            ' A position beyond the 6000 mm beam brings DBM_Dl14 and the box gets the load's own
            ' position back.
            o.Gdy(Of DBM_EdytPc)(Sub(f)
                                     f.Text1_0.Text = "12"
                                     ' Focusing the next box makes the edited box lose focus,
                                     ' which is when its value is checked and DBM_Dl14 can open.
                                     f.Text2_0.Focus()
                                     f.Text2_0.Text = "9000"
                                     f.Text5_0.Focus()
                                 End Sub)
            o.Gdy(Of DBM_Dl14)(Sub(f)
                                   komunikat = f.Label1.Text
                                   f.btnOK.PerformClick()
                               End Sub)
            ' So does a load factor of 3, outside 0.8..2.0, with the load's own factor.
            o.Gdy(Of DBM_EdytPc)(Sub(f)
                                     ' The position box already shows the load's own value again
                                     ' (2000), not the refused 9000.
                                     pozycja = f.Text2_0.Text
                                     f.Text5_0.Focus()
                                     f.Text5_0.Text = "3"
                                     f.Text1_0.Focus()
                                 End Sub)
            o.Gdy(Of DBM_Dl14)(Sub(f)
                                   komunikat &= " / " & f.Label1.Text
                                   f.btnOK.PerformClick()
                               End Sub)
            o.Gdy(Of DBM_EdytPc)(Sub(f)
                                     ' After the refused factor, the box shows the load's factor
                                     ' in four decimals, 1.3500.
                                     pozycja &= " / " & f.Text5_0.Text
                                     f.cmdOK.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f)
                                     listy.Add(Lista(f))
                                     ' Read while the point load still exists, because the next
                                     ' edit removes it. It is asserted below as 1.0.
                                     skrajna1 = obc_P(6, 1)
                                     f.Button1.PerformClick()
                                 End Sub)
            o.Gdy(Of DBM_EdytPc)(Sub(f)
                                     ' A force of 0 removes the load: the next snapshot is empty
                                     ' and Ile_Pc becomes 0.
                                     f.Text1_0.Text = "0"
                                     f.cmdOK.PerformClick()
                                 End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f)
                                     listy.Add(Lista(f))
                                     ' With no point load, both controls are hidden and the add
                                     ' button returns to 120.
                                     przyciski = przyciski AndAlso Not f.Button1.Visible AndAlso Not f.RadioButton1.Visible AndAlso f.btnDodaj_obc.Left = 120
                                     f.btnWroc.PerformClick()
                                 End Sub)
            ' Back ends the dialog, so Pokaz returns False.
            Assert.False(Pokaz())
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)

            Assert.Contains("P  =  10.00 kN   a =  2000 mm   falda 5*   ɣ = 1.35", listy(0)(0))
            Assert.True(przyciski)
            Assert.Equal("Położenie siły skupionej poza belką <0..6000> mm. / Współczynnik obciążenia poza przedziałem <0.8..2.0>.", komunikat)
            Assert.Equal("2000 / 1.3500", pozycja)
            Assert.Contains("P  =  12.00 kN   a =  2000 mm   falda 5*   ɣ = 1.35", listy(1)(0))
            Assert.Equal(1.0F, skrajna1)
            Assert.Empty(listy(2))
            Assert.Equal(0, Ile_Pc)
        End Using
    End Sub

    <Fact>
    Public Sub Norma_2022_pyta_o_podpore_skrajna_a_jej_Wstecz_wraca_do_2010()
        Dim normy As New List(Of Integer)
        Dim szer = ""
        Using o As New Okna()
            o.Start()
            Geometria()
            ' Choosing the 2022 standard opens the support dialog at once.
            o.Gdy(Of BP7_Obciaz)(Sub(f) f.rbtNorma2022.Checked = True)
            o.Gdy(Of BP7_PodpSkPr)(Sub(f)
                                       szer = f.TextBox1.Text
                                       ' Back from the support dialog must leave the 2010 standard
                                       ' selected.
                                       f.btnWroc.PerformClick()
                                   End Sub)
            o.Gdy(Of BP7_Obciaz)(Sub(f)
                                     normy.Add(Norma)
                                     normy.Add(If(f.rbtNorma2010.Checked, 2010, 0))
                                     ' B7_Geom0 restarts its own timer after a Back only when zegare is 0.
                                     normy.Add(zegare)
                                     ' Tryb_powrotu is recorded here; the assert below expects 0.
                                     normy.Add(Tryb_powrotu)
                                     f.rbtNorma2022.Checked = True
                                 End Sub)
            ' Next from the support dialog keeps 2022.
            o.Gdy(Of BP7_PodpSkPr)(Sub(f) f.btnDalej.PerformClick())
            o.Gdy(Of BP7_Obciaz)(Sub(f)
                                     normy.Add(Norma)
                                     f.btnWroc.PerformClick()
                                 End Sub)
            Assert.False(Pokaz())
            Assert.True(o.Wszystko)
            Assert.Empty(o.Zamkniete)
            ' Values in order: the standard after Back (2010), the 2010 button still checked
            ' (2010), zegare 0, Tryb_powrotu 0, and 2022 once Next confirmed it.
            Assert.Equal({2010, 2010, 0, 0, 2022}, normy.ToArray())
            ' The shipped Pdpskr.cfg: a rigid support (4) 50 mm wide under a 30 mm flange.
            Assert.Equal("50.0", szer)
        End Using
    End Sub
End Class
