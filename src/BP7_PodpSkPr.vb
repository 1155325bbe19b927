''' <summary>
''' Lets the user pick how the profiled sheet's end is supported and derives the stiff bearing
''' length l_bl from that choice and the entered dimensions. The support kind is kept in the shared
''' podpar as 3, 4 or 11–14, matching the radio buttons. On load, Czytaj_Pdskrcfg reads the saved
''' settings from Configs\Pdpskr.cfg, fetches the height hbl, sets Categ, and calls l_bl_obl.
''' l_bl_obl is the single recompute path. It runs again when a radio button changes, when TextBox3
''' changes, and every 4000 ms from Timer1 while zegare is 1. btnDalej copies the inputs into shared
''' variables, stops the timer, recomputes, closes the form and writes the file back; btnWroc closes
''' without saving.
''' </summary>
Public Class BP7_PodpSkPr
    ''' <summary>
    ''' hbl holds the height filled in by Wyroznik and is the reference height in the case-4 formula
    ''' of l_bl_obl. fi is only passed through to Wyroznik. t is set only in Promien's fallback
    ''' branch.
    ''' </summary>
    Dim t, fi, hbl, EY As Single
    Private Sub BP7_PodpSkPr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' kontynuacja stays True unless btnWroc_Click clears it, so the caller can tell a forward
        ' exit from a backward one.
        kontynuacja = True
        Text = Msgtxt(79) 'Podpora skrajna/Отбортовка опорного участка
        GroupBox1.Text = Msgtxt(80) 'Element podpierający
        Label1.Text = Msgtxt(81) 'Długość swobodnego końca
        Label2.Text = Msgtxt(82) 'Długość sztywnego podparcia
        Label7.Text = Msgtxt(83) 'Grubość blachy podpory
        Label8.Text = Msgtxt(84) 'Wymiar szerszej pólki 
        rbt3.Text = Msgtxt(85) 'Okrągła rura
        rbt4.Text = Msgtxt(86) 'Podparcie sztywne
        Label15.Text = Msgtxt(108) 'Elementy A
        ' Half of GroupBox1's right edge, used to centre Label15. For example, (12 + 577) / 2 =
        ' 294.5, which the Integer conversion rounds to 294.
        Dim xcentrum As Integer = (GroupBox1.Left + GroupBox1.Width) / 2
        ' Jezyk is used directly as an image index, so it must lie within imlPrzyciski's range.
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        Label15.Left = xcentrum - Label15.Width / 2
        EY = 210
        ' This must run before the Select below because it loads podpar. Checking a radio button
        ' then fires its CheckedChanged handler, which reapplies visibility and recalculates.
        Czytaj_Pdskrcfg()
        Select Case Podpar
            Case 3 : rbt3.Checked = True
            Case 4 : rbt4.Checked = True
            Case 11 : rbt11.Checked = True
            Case 12 : rbt12.Checked = True
            Case 13 : rbt13.Checked = True
            Case 14 : rbt14.Checked = True
        End Select
        ' Ticks do nothing unless zegare is 1, so both the timer and the flag are needed to enable
        ' the periodic recalculation.
        Timer1.Start()
        zegare = 1
    End Sub

    Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click
        ' Each case reads only the boxes that its support kind uses. Case 3 fixes l_sb and l_bl at
        ' 10 mm instead of reading TextBox1.
        Select Case podpar

            Case 3
                l_end = CzytajSng(txbLend.Text) 'Obliczeniowa długość podpór
                l_sb = 10
                l_bl = l_sb
            Case 4

                l_end = CzytajSng(txbLend.Text) 'Obliczeniowa długość podpór
                l_sb = CzytajSng(TextBox1.Text) 'Obliczeniowa szerokość sztywnego podparcia
            Case 11, 12, 13, 14
                t_supp = CzytajSng(TextBox2.Text) 'Grubość w świetle sztywnej pólki
                l_end = CzytajSng(txbLend.Text) 'Obliczeniowa długość podpór

                bz = CzytajSng(TextBox3.Text) ' wymiar ustalony przez uzytkownika
                l_sb = CzytajSng(TextBox1.Text) 'Obliczeniowa szerokość sztywnego podparcia

        End Select
        ' The 40 mm floor is also written to txbLend, which l_bl_obl reads l_end again from.
        If l_end < 40 Then l_end = 40 : txbLend.Text = NaszFor(l_end, "0.0") ' Minimalna długość swobodnego końca wynosi 40mm 
        ' The timer is stopped and zegare cleared before the final calculation, so no tick can
        ' overwrite l_sb from TextBox1 afterwards.
        Timer1.Stop()
        zegare = 0
        l_bl_obl(podpar)
        Me.Close()
        ' Zapisz_Pdskrcfg writes the shared variables rather than the controls, so calling it
        ' after Close still saves the values captured above.
        Zapisz_Pdskrcfg()
    End Sub
    ''' <summary>
    ''' Recomputes Categ, t_supp, l_sb and l_bl from the text boxes and the shared state, then
    ''' updates the result labels. Case 4 does not read TextBox1; it uses whatever l_sb the caller
    ''' has already stored.
    ''' </summary>
    Private Sub l_bl_obl(ByVal podpar As Integer) 'Obliczenie długości sztywnego podparcia
        Dim bl, EX As Single
        l_end = CzytajSng(txbLend.Text) 'Obliczeniowa długość podpór
        If l_end < 0 Then l_end = 0 : txbLend.Text = NaszFor(l_end, "0.0")
        ' Długość swobodnego końca
        If l_end <= 1.5 * hw Then
            ' Categ is 1 when the free end is at most 1.5 × hw. For example, with hw = 100 the
            ' limit is 150, so l_end = 40 gives 1 and l_end = 200 gives 2.
            Categ = 1
        Else 'Ukosowanie przekroju poprzecznego końca
            Categ = 2
        End If
        Label11.Text = Msgtxt(89) & " " & Categ

        bl = CzytajSng(TextBox2.Text) 'Grubość blachy podpory
        ' A thickness outside (0, 3.5] resets both the box and t_supp to 1.5. The cases below then
        ' re-read TextBox2 and see the corrected value.
        If bl <= 0 Or bl > 3.5 Then TextBox2.Text = "1.5" : t_supp = 1.5 Else t_supp = bl
        Select Case podpar
            Case 11 ' Okrągła rura w świetle
                bz = CzytajSng(TextBox3.Text) ' wymiar ustalony przez uzytkownika
                l_sb = bz
                TextBox1.Text = NaszFor(l_sb, "0.0")
                l_bl = 10
            Case 12
                bz = CzytajSng(TextBox3.Text) ' wymiar ustalony przez uzytkownika
                l_sb = bz
                TextBox1.Text = NaszFor(l_sb, "0.0")
                If Categ = 1 Then l_bl = 10 ' minimalna wartość
                If Categ = 2 Then

                    t_supp = CzytajSng(TextBox2.Text) 'Grubość w świetle sztywnej pólki
                    ' For t_supp = 1.5, EX = 17.5 × 1.5 − 6 = 20.25. The cap of 50 takes over from
                    ' t_supp of about 3.2 upward. With l_sb = 60, l_bl = 20.25.
                    EX = Min(17.5 * t_supp - 6, 50) 'Różne od zera grubości ukosowania końcówek sztywnego podparcia
                    l_bl = Min(EX, l_sb)
                End If

            Case 13 ' Shroniętne rury

                bz = CzytajSng(TextBox3.Text) ' wymiar ustalony przez uzytkownika
                ' Here the bearing is twice the entered width, so bz = 30 gives l_sb = 60.
                l_sb = 2 * bz
                TextBox1.Text = NaszFor(l_sb, "0.0")
                If Categ = 1 Then l_bl = 10 ' minimalna wartość
                If Categ = 2 Then
                    bz = CzytajSng(TextBox3.Text) ' wymiar ustalony przez uzytkownika
                    t_supp = CzytajSng(TextBox2.Text) 'Grubość w świetle sztywnej pólki
                    EX = Min(17.5 * t_supp - 6, 50) 'Różne od zera grubości ukosowania końcówek sztywnego podparcia
                    l_bl = Min(EX, l_sb)
                End If
            Case 14 '   Szeroka pólka

                bz = CzytajSng(TextBox3.Text) ' wymiar ustalony przez uzytkownika
                l_sb = bz
                TextBox1.Text = NaszFor(l_sb, "0.0")
                If Categ = 1 Then
                    l_bl = 10
                Else
                    t_supp = CzytajSng(TextBox2.Text) 'Grubość w świetle sztywnej pólki
                    ' Unlike cases 12 and 13, the bevel length is doubled. With t_supp = 1.5, EX =
                    ' 40.5, and the cap becomes 100.
                    EX = 2 * Min(17.5 * t_supp - 6, 50) 'Różne od zera grubości ukosowania końcówek sztywnego podparcia
                    l_bl = Min(EX, l_sb)
                End If

            Case 3 'rura okrągła
                ' Case 3 is fixed: l_sb and l_bl are both 10 mm, whatever Categ is.
                l_sb = 10
                l_bl = l_sb
                TextBox1.Text = NaszFor(l_sb, "0.0")
            Case 4 ' Podparcie sztywne
                If Categ = 1 Then
                    ' With hbl = 100, l_sb = 50 and l_end = 80, the sum 130 is not below 100. That
                    ' gives l_bl = 10 + 30 × 40 / (50 + 50) = 22. With l_end = 40 the sum is 90,
                    ' so l_bl stays at 10.
                    If l_end + l_sb < hbl Then
                        l_bl = 10
                    Else
                        l_bl = 10 + (l_end + l_sb - hbl) * (l_sb - 10) / (0.5 * hbl + l_sb)
                    End If
                Else
                    l_bl = l_sb
                End If
        End Select
        ' This limit applies to every support kind after its own calculation.
        If l_bl > 200 Then l_bl = 200 'Maksymalna długość sztywnego podparcia
        Label12.Text = Msgtxt(96) & " l"
        Dim EZ As Integer = Label12.Width
        ' Label12 is AutoSize, so its Width reflects the new text. The small "bl" label is placed
        ' at its end and the value 15 px further on, making it read as l with a subscript.
        Label13.Left = Label12.Left + EZ - 6 'ustala początek podpisu bl na etykiecie
        Label14.Left = Label13.Left + 15
        Label14.Text = "=" & NaszFor(l_bl, "0.0") & " mm"
        ' Raises the free end so that l_end + l_sb reaches 40 mm. For example, l_sb = 10 and l_end
        ' = 20 gives l_end = 30, which is written back to txbLend.
        If (l_end + l_sb < 40 And l_sb >= 10) Then
            l_end = 40 - l_sb
            txbLend.Text = NaszFor(l_end, "0.0")
        End If
        Invalidate()
        Me.Refresh()
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Uses file number 1, as Zapisz_Pdskrcfg does. Each Input of a value is followed by one into
    ''' plik, which swallows the name written after the comma on that line. The order podpar, l_end,
    ''' l_sb, t_supp, bz must match the writer.
    ''' </summary>
    Private Sub Czytaj_Pdskrcfg() 'Czyta uprzednio zapisane z pliku dane o podpodporze
        Dim plik As String ' jeden element tablicy w pliku Pdpskr.cfg np. "15, Podpar"2
        FileOpen(1, Application.StartupPath & "\Configs\Pdpskr.cfg", OpenMode.Input)
        Input(1, podpar) '1-pasem na kalenicy, 2-pasami wzdłuż krawędzi, 3-okrągła rura, 11-półki w prostym nawiązaniu, 12- półki nałożone do środka blachy, 13 rury półokrągłe, 14 pasem środkowym.
        Input(1, plik) 'podpar, Podpar
        Input(1, l_end)
        Input(1, plik) 'l_end, l_End
        txbLend.Text = NaszFor(l_end, "0.0")
        ' The box shows the stored value before the 40 mm floor is applied to l_end.
        If l_end < 40 Then l_end = 40

        Input(1, l_sb)
        Input(1, plik) 'l_sb , l_sb
        TextBox1.Text = NaszFor(l_sb, "0.0")
        Input(1, t_supp)
        Input(1, plik) 't_supp, t_supp
        TextBox2.Text = NaszFor(t_supp, "0.00")
        Input(1, bz)
        Input(1, plik) 'szer_polki , szer_polki
        TextBox3.Text = NaszFor(bz, "0.0")
        FileClose(1)
        ' j_hbl is set before the Wyroznik call that fills hbl. A zero result falls back to w_hbl,
        ' and hw takes the same value so Categ is judged against it.
        j_hbl = 1 'Odczytuje wysokość
        Call Wyroznik(Ident, po, fi, hbl)
        If (hbl = 0) Then hbl = w_hbl
        hw = hbl
        If l_end <= 1.5 * hw Then
            Categ = 1
        Else
            Categ = 2
        End If
        Label11.Text = Msgtxt(89) & " " & Categ
        ' This branch only sets which inputs are visible for podpar. The radio-button handler
        ' fired from Load applies its own visibility afterwards.
        Select Case podpar

            Case 3
                TextBox1.Enabled = False
                Label7.Visible = False ' Ściana pocieniała
                PictureBox8.Visible = False
                TextBox2.Visible = False
                Label10.Visible = False
                Label1.Visible = True ' długość swobodnego końca
                PictureBox6.Visible = True
                txbLend.Visible = True
                Label6.Visible = True
                Label8.Visible = False
                Label9.Visible = False
                TextBox3.Visible = False
                Label5.Visible = False
            Case 4
                TextBox1.Enabled = True

                Label1.Visible = True ' długość swobodnego końca
                PictureBox6.Visible = True
                txbLend.Visible = True
                Label6.Visible = True
                Label7.Visible = False ' Ściana pocieniała
                PictureBox8.Visible = False
                TextBox2.Visible = False
                Label10.Visible = False
                Label8.Visible = False
                Label9.Visible = False
                TextBox3.Visible = False
                Label5.Visible = False


            Case 11
                TextBox1.Enabled = False

                Label7.Visible = False ' Ściana pocieniała
                PictureBox8.Visible = False
                TextBox2.Visible = False
                Label10.Visible = False
            Case 12
                TextBox1.Enabled = False
                Label1.Visible = True ' długość swobodnego końca
                PictureBox6.Visible = True
                txbLend.Visible = True
                Label6.Visible = True
                ' The thickness inputs appear only for category 2, because l_bl_obl uses t_supp
                ' for case 12 only in that category.
                If Categ = 2 Then 'ukosowanie 
                    Label7.Visible = True ' Ściana pocieniała
                    PictureBox8.Visible = True
                    TextBox2.Visible = True
                    Label10.Visible = True
                Else
                    Label7.Visible = False ' Ściana pocieniała
                    PictureBox8.Visible = False
                    TextBox2.Visible = False
                    Label10.Visible = False
                End If

                Label8.Visible = True
                Label9.Visible = True
                TextBox3.Visible = True
                Label5.Visible = False
                TextBox1.Text = Format(bz, "##0.0")

            Case 13
                TextBox1.Enabled = False
                Label1.Visible = True ' długość swobodnego końca
                PictureBox6.Visible = True
                txbLend.Visible = True
                Label6.Visible = True
                Label7.Visible = False ' Ściana pocieniała
                PictureBox8.Visible = False
                TextBox2.Visible = False
                Label10.Visible = False
                Label8.Visible = False
                Label9.Visible = False
                TextBox3.Visible = False
                Label5.Visible = False
        End Select

        l_bl_obl(podpar)
    End Sub

    ''' <summary>
    ''' Maps the first four characters of Ident (five for T135P) to rlok and po. The keys therefore
    ''' include a trailing space, as in "T40 ". po is zeroed first, so an unmatched code leaves it at
    ''' 0 and takes rlok = 5 × IdentGr after showing a message.
    ''' </summary>
    Private Sub Promien(ByRef rlok, ByRef po)

        Dim IdentGruP As String = Mid(Ident, 1, 4)
        If Mid(Ident, 1, 5) = "T135P" Then IdentGruP = "T135P"
        po = 0
        Select Case IdentGruP
            Case "T40 "
                rlok = 3.0
                po = 261
            Case "T45 "
                rlok = 4.25
                po = 333.5
            Case "T45P"
                rlok = 3.0
                po = 333.5
            Case "T50P"
                rlok = 4.3
                po = 264
            Case "T55P"
                rlok = 4.3
                po = 264
            Case "T60P"
                rlok = 4.25
                po = 250
            Case "T84 "
                rlok = 6.4
                po = 255
            Case "T94 "
                rlok = 6.4
                po = 255
            Case "T130"
                rlok = 4.4
                po = 337
            Case "T133"
                rlok = 4.375
                po = 337
            Case "T135"
                rlok = 3.0
                po = 317
            Case "T135P"
                rlok = 3.9
                po = 310
            Case "T140"
                rlok = 4.0
                po = 304
            Case "T145"
                rlok = 4.0
                po = 317
            Case "T150"
                rlok = 4.1
                po = 280
            Case "T155"
                rlok = 3.5
                po = 280
            Case "T160"
                rlok = 4.25
                po = 250
            Case "T200"
                rlok = 4.35
                po = 427.5

            Case Else
                Dim pr As String = "Nie ma danych-przyjęto/No data-assumed/Нет данных-принято r = 5 * t"
                MsgBox(pr, , "Uwaga/Attention/Внимание")
                t = IdentGr
                rlok = 5 * t
        End Select
    End Sub
    ''' <summary>
    ''' Overwrites the file with one "value, name" line per setting, in the same order
    ''' Czytaj_Pdskrcfg reads them.
    ''' </summary>
    Private Sub Zapisz_Pdskrcfg()
        FileOpen(1, Application.StartupPath & "\Configs\Pdpskr.cfg", OpenMode.Output)
        Print(1, NaszFor(podpar, "0") & ", Podpar" & vbCrLf)
        Print(1, NaszFor(l_end, "###0.0") & ", l_End" & vbCrLf)
        Print(1, NaszFor(l_sb, "###0.0") & ", l_sb" & vbCrLf)
        Print(1, NaszFor(t_supp, "0.00") & ", t_supp" & vbCrLf)
        Print(1, NaszFor(bz, "##0.0") & ", szer_polki" & vbCrLf)
        FileClose(1)
    End Sub

    ''' <summary>
    ''' One handler serves rbt11–rbt14. The TabIndex of the sender, 11 to 14, identifies the button
    ''' and becomes podpar directly, so these TabIndex values must keep matching the support codes.
    ''' The event also fires for the button being unchecked, and that call exits here.
    ''' </summary>
    Private Sub rbt12_CheckedChanged(ByVal sender As Object, ByVal E As System.EventArgs) Handles rbt12.CheckedChanged, rbt11.CheckedChanged, rbt13.CheckedChanged, rbt14.CheckedChanged

        Dim rb As Control = CType(sender, Control)
        Dim Tb As Integer = rb.TabIndex

        Select Case Tb
            Case 11
                If Not rbt11.Checked Then Exit Sub
            Case 12
                If Not rbt12.Checked Then Exit Sub
            Case 13
                If Not rbt13.Checked Then Exit Sub
            Case 14
                If Not rbt14.Checked Then Exit Sub
        End Select

        podpar = Tb
        TextBox1.Enabled = False
        TextBox1.Text = " 10.0"
        Select Case podpar

            Case 11
                Label7.Visible = False ' Ściana pocieniała
                PictureBox8.Visible = False
                TextBox2.Visible = False
                Label10.Visible = False
            Case 12, 13, 14
                ' Categ here is the value from the last l_bl_obl run; the call at the end
                ' refreshes it for the new podpar.
                If Categ = 2 Then
                    Label7.Visible = True ' Ściana pocieniała
                    PictureBox8.Visible = True
                    TextBox2.Visible = True
                    Label10.Visible = True
                Else
                    Label7.Visible = False ' Ściana pocieniała
                    PictureBox8.Visible = False
                    TextBox2.Visible = False
                    Label10.Visible = False
                End If
        End Select

        Label1.Visible = True ' długość swobodnego końca
        PictureBox6.Visible = True
        txbLend.Visible = True
        Label6.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        TextBox3.Visible = True
        Label5.Visible = True
        ' Replaces the " 10.0" set above, so TextBox1 ends up showing the entered width bz.
        TextBox1.Text = NaszFor(bz, "0.0")

        l_bl_obl(podpar)
    End Sub


    ''' <summary>
    ''' Fires on both check and uncheck; only the newly checked state switches podpar to 3 and
    ''' recalculates.
    ''' </summary>
    Private Sub rbt3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbt3.CheckedChanged

        If (rbt3.Checked) Then

            podpar = 3
            TextBox1.Enabled = False
            TextBox1.Text = " 10.0"

            Label1.Visible = True ' długość swobodnego końca
            PictureBox6.Visible = True
            txbLend.Visible = True
            Label6.Visible = True
            Label7.Visible = False ' Ściana pocieniała
            PictureBox8.Visible = False
            TextBox2.Visible = False
            Label10.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            TextBox3.Visible = False
            Label5.Visible = False
            l_bl_obl(podpar)

        End If
    End Sub

    Private Sub rbt4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbt4.CheckedChanged

        If rbt4.Checked Then
            podpar = 4
            ' Only case 4 lets the user type l_sb. The box is primed with the current l_sb, which
            ' the timer then reads back.
            TextBox1.Enabled = True

            TextBox1.Text = NaszFor(l_sb, "0.0") 'Obliczeniowa szerokość sztywnego podparcia

            Label1.Visible = True ' długość swobodnego końca
            PictureBox6.Visible = True
            txbLend.Visible = True
            Label6.Visible = True
            Label7.Visible = False ' Ściana pocieniała
            PictureBox8.Visible = False
            TextBox2.Visible = False
            Label10.Visible = False
            Label8.Visible = False
            Label9.Visible = False
            TextBox3.Visible = False
            Label5.Visible = False
            l_bl_obl(podpar)
        End If
    End Sub

    ''' <summary>
    ''' Leaves with Tryb_powrotu = 5 and without writing the configuration file. The timer stops as
    ''' in btnDalej, so that zegare is 0 again for B7_Geom0's own timer.
    ''' </summary>
    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        Tryb_powrotu = 5
        kontynuacja = False
        Timer1.Stop() : zegare = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' Edits to txbLend and TextBox1 have no recalculating handlers, so this 4-second poll picks
    ''' them up. It resets a negative free-end box to "0.0", copies TextBox1 into l_sb, and reruns
    ''' l_bl_obl.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim EX As Single
        If zegare <> 1 Then Exit Sub ' jest == 1, gdy blacha nie wolna, wtedy precyzyjny zegar         
        EX = CzytajSng(txbLend.Text)
        If EX < 0 Then txbLend.Text = "0.0"
        EX = CzytajSng(TextBox1.Text)
        l_sb = EX
        l_bl_obl(podpar)
    End Sub
    ''' <summary>
    ''' Mirrors the entered width into TextBox1 and uses it as l_sb. A non-positive value restores
    ''' the previous TextBox1 text and skips the recalculation.
    ''' </summary>
    Private Sub textbox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Dim EX As Single
        Dim sNew, sOld As String
        If podpar = 4 Then Exit Sub
        sOld = TextBox1.Text
        sNew = TextBox3.Text
        TextBox1.Text = TextBox3.Text
        EX = CzytajSng(TextBox1.Text)
        If EX <= 0 Then
            TextBox1.Text = sOld
            TextBox3.Text = sNew
            Exit Sub
        End If
        l_sb = EX
        l_bl_obl(podpar)
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub
End Class
