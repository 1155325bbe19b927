''' <summary>
''' The loads dialog B7_Geom0 shows before the analysis. It lists the distributed loads (q1c, q2c,
''' x1q, x2q, Wspqc, 1..Ile_qc) and the point loads (obc_P, 1..Ile_Pc), and opens the dialogs that
''' change them: BP7_Belka_qc adds (Ister_ob = 1) or modifies (Ister_ob = 3, Nr_obc_edy) one
''' distributed load, DBM_LoadPc adds one point load and DBM_EdytPc (Button1) edits the point loads,
''' where a force of 0 deletes one. GroupBox7 holds the standard (Norma); 2022 takes its end-support
''' data from BP7_PodpSkPr. RadioButton1/2 set S_all for the report while point loads exist. Back
''' leaves Kontynuacja False; Continue leaves it True and saves the loads picture Loads.bmp, which
''' the report places above Belka.bmp. BP7_Wita keeps the designer Tops of the moving controls in
''' Kont_Hi(1..7); Pokaz_obc lays them out again from there, below a list that grows with the loads.
''' </summary>
Public Class BP7_Obciaz
    ''' <summary>
    ''' Ladowanie is True while Load sets the radio buttons, so choosing the standard there does not
    ''' open BP7_PodpSkPr. Dalej_ok is set only by btnDalej; closing the window any other way is Back.
    ''' </summary>
    Dim Ladowanie As Boolean, Dalej_ok As Boolean
    ''' <summary>
    ''' Copy of one distributed-load slot taken before BP7_Belka_qc opens. That dialog writes the
    ''' arrays while the user types, so its Back would otherwise leave half-edited values behind.
    ''' </summary>
    Dim Kopia(8) As Single
    Dim ObrazObc As Bitmap
    Dim Cyfry As New Font("Arial", 9, FontStyle.Regular)

    Private Sub BP7_Obciaz_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dalej_ok = False
        Ladowanie = True
        Select Case Jezyk
            Case 0
                Me.Text = "Obciążenia"
                lblNaglowek.Text = "Obciążenia belki"
                btnDodaj_obc.Text = "Dodaj obciążenie q"
                btnModyf_obc.Text = "Zmień obciążenie q"
                btnUsun_obc.Text = "Usuń obciążenie q"
                btnDodaj_Pc.Text = "Dodaj siłę skupioną P"
                Button1.Text = "Edycja sił skupionych"
                GroupBox7.Text = "Norma"
                RadioButton1.Text = "Wyniki dla każdego położenia siły"
                RadioButton2.Text = "Wyniki tylko dla położenia decydującego"
            Case 1
                Me.Text = "Loads"
                lblNaglowek.Text = "Beam loads"
                btnDodaj_obc.Text = "Add load q"
                btnModyf_obc.Text = "Modify load q"
                btnUsun_obc.Text = "Delete load q"
                btnDodaj_Pc.Text = "Add point load P"
                Button1.Text = "Edit point loads"
                GroupBox7.Text = "Standard"
                RadioButton1.Text = "Results for every load position"
                RadioButton2.Text = "Results for the governing position only"
            Case 2
                Me.Text = "Нагрузки"
                lblNaglowek.Text = "Нагрузки балки"
                btnDodaj_obc.Text = "Добавить нагрузку q"
                btnModyf_obc.Text = "Изменить нагрузку q"
                btnUsun_obc.Text = "Удалить нагрузку q"
                btnDodaj_Pc.Text = "Добавить силу P"
                Button1.Text = "Изменить силы P"
                GroupBox7.Text = "Норма"
                RadioButton1.Text = "Результаты для каждого положения силы"
                RadioButton2.Text = "Результаты только для решающего положения"
            Case 3
                Me.Text = "Terhelések"
                lblNaglowek.Text = "A tartó terhelései"
                btnDodaj_obc.Text = "q terhelés hozzáadása"
                btnModyf_obc.Text = "q terhelés módosítása"
                btnUsun_obc.Text = "q terhelés törlése"
                btnDodaj_Pc.Text = "P erő hozzáadása"
                Button1.Text = "P erők szerkesztése"
                GroupBox7.Text = "Szabvány"
                RadioButton1.Text = "Eredmények minden erőhelyzetre"
                RadioButton2.Text = "Eredmények csak a mértékadó helyzetre"
            Case 4
                Me.Text = "Zatížení"
                lblNaglowek.Text = "Zatížení nosníku"
                btnDodaj_obc.Text = "Přidat zatížení q"
                btnModyf_obc.Text = "Změnit zatížení q"
                btnUsun_obc.Text = "Smazat zatížení q"
                btnDodaj_Pc.Text = "Přidat sílu P"
                Button1.Text = "Upravit síly P"
                GroupBox7.Text = "Norma"
                RadioButton1.Text = "Výsledky pro každou polohu síly"
                RadioButton2.Text = "Výsledky jen pro rozhodující polohu"
        End Select
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        If Norma = 2022 Then rbtNorma2022.Checked = True Else rbtNorma2010.Checked = True
        If S_all = 0 Then RadioButton1.Checked = True Else RadioButton2.Checked = True
        Ladowanie = False
        Pokaz_obc()
    End Sub

    ''' <summary>
    ''' Refills the list and the picture and lays the controls out again. DBM_LoadPc moves the three
    ''' q buttons to 220/420/620 and shows Button1 on this persisting instance, and DBM_EdytPc hides
    ''' the radio buttons, so every layout property they touch is set here from the counts. The list
    ''' shows 6 to 12 rows; each row beyond 6 moves the controls below it down from their Kont_Hi
    ''' Tops.
    ''' </summary>
    Private Sub Pokaz_obc()
        Dim i As Integer, dh As Integer, falda As String
        Select Case Jezyk
            Case 1 : falda = "fold"
            Case 2 : falda = "гофр"
            Case 3 : falda = "borda"
            Case 4 : falda = "vlna"
            Case Else : falda = "falda"
        End Select
        lstObc.Items.Clear()
        For i = 1 To Ile_qc
            lstObc.Items.Add("q" & Format(i, "") & ":  qa =" & NaszFor(q1c(i), "0.00").PadLeft(7) &
                             "  qb =" & NaszFor(q2c(i), "0.00").PadLeft(7) & " kN/m2   a =" &
                             NaszFor(x1q(i), "0").PadLeft(6) & "  b =" & NaszFor(x2q(i), "0").PadLeft(6) &
                             " mm   ɣ = " & NaszFor(Wspqc(i), "0.00"))
        Next
        For i = 1 To Ile_Pc
            lstObc.Items.Add("P" & Format(i, "") & ":  P  =" & NaszFor(obc_P(1, i), "0.00").PadLeft(7) &
                             " kN   a =" & NaszFor(obc_P(3, i), "0").PadLeft(6) & " mm   " & falda & " " &
                             NaszFor(obc_P(5, i), "0") & IIf(obc_P(6, i) = 1, "*", "") &
                             "   ɣ = " & NaszFor(obc_P(4, i), "0.00"))
        Next
        dh = (Math.Min(Math.Max(Ile_qc + Ile_Pc, 6), 12) - 6) * lstObc.ItemHeight
        lstObc.Height = 124 + dh
        btnDodaj_obc.Top = Kont_Hi(1) + dh
        btnModyf_obc.Top = Kont_Hi(2) + dh
        btnUsun_obc.Top = Kont_Hi(3) + dh
        btnWroc.Top = Kont_Hi(4) + dh
        GroupBox7.Top = Kont_Hi(5) + dh
        btnDalej.Top = Kont_Hi(6) + dh
        PictureBox1.Top = Kont_Hi(7) + dh
        Button1.Top = btnDodaj_obc.Top
        RadioButton1.Top = GroupBox7.Top + 4
        RadioButton2.Top = GroupBox7.Top + 28
        btnDodaj_Pc.Top = GroupBox7.Top + 10
        Me.ClientSize = New Size(820, 402 + dh)
        ' With point loads Button1 takes the left place, as DBM_LoadPc sets it.
        If Ile_Pc > 0 Then
            Button1.Visible = True
            btnDodaj_obc.Left = 220
            btnModyf_obc.Left = 420
            btnUsun_obc.Left = 620
        Else
            Button1.Visible = False
            btnDodaj_obc.Left = 120
            btnModyf_obc.Left = 320
            btnUsun_obc.Left = 520
        End If
        RadioButton1.Visible = Ile_Pc > 0
        RadioButton2.Visible = Ile_Pc > 0
        ' The q arrays hold 30 slots and the point-load editor 14 rows.
        btnDodaj_obc.Enabled = Ile_qc < 29
        btnModyf_obc.Enabled = Ile_qc > 0
        btnUsun_obc.Enabled = Ile_qc > 0
        btnDodaj_Pc.Enabled = Ile_Pc < 14
        ' The reverse of DBM_EdytPc, which enables 2022 again when the last point load of a
        ' perforated sheet is deleted.
        If Perfo = 1 And Ile_Pc > 0 Then
            If rbtNorma2022.Checked Then rbtNorma2010.Checked = True
            rbtNorma2022.Enabled = False
        End If
        Rysuj_obc()
        PictureBox1.Image = ObrazObc
    End Sub

    ''' <summary>
    ''' Draws the distributed loads into ObrazObc, one 6.6 mm band per load below a 3.2 mm band for
    ''' the self-weight when Uw_cwl is 1, as the report sizes Loads.bmp: 178 mm wide and 1.3 +
    ''' Uw_cwl * 3.2 + Ile_qc * 6.6 mm high. Belka.bmp sits below it in the report, so the beam axis is
    ''' the same: x = 20 + position * 910 / TotalL1 in a bitmap 945 pixels wide.
    ''' </summary>
    Private Sub Rysuj_obc()
        Dim i As Integer, g As Graphics, skala As Single, y0 As Single, pas As Single, yb As Single
        Dim x1 As Single, x2 As Single, h1 As Single, h2 As Single, qmax As Single
        skala = 945 / 178
        ObrazObc = New Bitmap(945, CInt((1.3 + Uw_cwl * 3.2 + Ile_qc * 6.6) * skala), Imaging.PixelFormat.Format24bppRgb)
        g = Graphics.FromImage(ObrazObc)
        g.Clear(Color.White)
        y0 = 1.3 * skala
        If Uw_cwl > 0 Then
            pas = 3.2 * skala
            g.FillRectangle(Brushes.LightGray, 20, y0 + 2, 910, pas - 4)
            g.DrawRectangle(Pens.Gray, 20, y0 + 2, 910, pas - 4)
            g.DrawString("g", Cyfry, Brushes.Black, 2, y0)
            y0 += pas
        End If
        qmax = 0.01
        For i = 1 To Ile_qc
            qmax = Math.Max(qmax, Math.Max(Math.Abs(q1c(i)), Math.Abs(q2c(i))))
        Next
        pas = 6.6 * skala
        For i = 1 To Ile_qc
            yb = y0 + pas - 3
            x1 = 20 + x1q(i) * 910 / TotalL1
            x2 = 20 + x2q(i) * 910 / TotalL1
            h1 = Math.Abs(q1c(i)) / qmax * (pas - 18)
            h2 = Math.Abs(q2c(i)) / qmax * (pas - 18)
            Dim rog() As PointF = {New PointF(x1, yb), New PointF(x1, yb - h1), New PointF(x2, yb - h2), New PointF(x2, yb)}
            g.FillPolygon(Brushes.LightSkyBlue, rog)
            g.DrawPolygon(Pens.Blue, rog)
            g.DrawString(Format(i, ""), Cyfry, Brushes.Red, 2, yb - 14)
            g.DrawString(NaszFor(q1c(i), "0.00"), Cyfry, Brushes.Black, x1 + 2, yb - h1 - 14)
            g.DrawString(NaszFor(q2c(i), "0.00"), Cyfry, Brushes.Black, x2 - 2 - g.MeasureString(NaszFor(q2c(i), "0.00"), Cyfry).Width, yb - h2 - 14)
            y0 += pas
        Next
        g.Dispose()
    End Sub

    ''' <summary>
    ''' The distributed load chosen in the list (1..Ile_qc); the only one when there is one, else 0
    ''' after telling the user to choose.
    ''' </summary>
    Private Function Wybrane_qc() As Integer
        Dim n As Integer = lstObc.SelectedIndex + 1
        If n >= 1 And n <= Ile_qc Then Return n
        If Ile_qc = 1 Then Return 1
        Select Case Jezyk
            Case 0 : MsgBox("Zaznacz obciążenie q na liście.", MsgBoxStyle.Exclamation)
            Case 1 : MsgBox("Select a load q in the list.", MsgBoxStyle.Exclamation)
            Case 2 : MsgBox("Выбери нагрузку q в списке.", MsgBoxStyle.Exclamation)
            Case 3 : MsgBox("Jelölj ki egy q terhelést a listában.", MsgBoxStyle.Exclamation)
            Case 4 : MsgBox("Vyber zatížení q v seznamu.", MsgBoxStyle.Exclamation)
        End Select
        Return 0
    End Function

    Private Sub Zachowaj(n As Integer)
        Kopia(0) = q1c(n) : Kopia(1) = q2c(n) : Kopia(2) = x1q(n) : Kopia(3) = x2q(n)
        Kopia(4) = Wspqc(n) : Kopia(5) = Wspqcb(n) : Kopia(6) = q1o(n) : Kopia(7) = q2o(n)
        Kopia(8) = Typobc(n)
    End Sub

    Private Sub Przywroc(n As Integer)
        q1c(n) = Kopia(0) : q2c(n) = Kopia(1) : x1q(n) = Kopia(2) : x2q(n) = Kopia(3)
        Wspqc(n) = Kopia(4) : Wspqcb(n) = Kopia(5) : q1o(n) = Kopia(6) : q2o(n) = Kopia(7)
        Typobc(n) = Kopia(8)
    End Sub

    Private Sub btnDodaj_obc_Click(sender As Object, e As EventArgs) Handles btnDodaj_obc.Click
        Ister_ob = 1
        Zachowaj(Ile_qc + 1)
        BP7_Belka_qc.ShowDialog()
        If Not Kontynuacja Then Przywroc(Ile_qc + 1)
        Pokaz_obc()
    End Sub

    Private Sub btnModyf_obc_Click(sender As Object, e As EventArgs) Handles btnModyf_obc.Click
        Dim n As Integer = Wybrane_qc()
        If n = 0 Then Exit Sub
        Nr_obc_edy = n
        Ister_ob = 3
        Zachowaj(n)
        BP7_Belka_qc.ShowDialog()
        If Not Kontynuacja Then Przywroc(n)
        Pokaz_obc()
        lstObc.SelectedIndex = n - 1
    End Sub

    ''' <summary>
    ''' Removes distributed load n and moves the later ones down by one.
    ''' </summary>
    Private Sub btnUsun_obc_Click(sender As Object, e As EventArgs) Handles btnUsun_obc.Click
        Dim i As Integer, n As Integer = Wybrane_qc()
        If n = 0 Then Exit Sub
        For i = n To Ile_qc - 1
            q1c(i) = q1c(i + 1) : q2c(i) = q2c(i + 1) : x1q(i) = x1q(i + 1) : x2q(i) = x2q(i + 1)
            Wspqc(i) = Wspqc(i + 1) : Wspqcb(i) = Wspqcb(i + 1) : q1o(i) = q1o(i + 1) : q2o(i) = q2o(i + 1)
            Typobc(i) = Typobc(i + 1)
        Next
        Ile_qc -= 1
        Pokaz_obc()
    End Sub

    Private Sub btnDodaj_Pc_Click(sender As Object, e As EventArgs) Handles btnDodaj_Pc.Click
        DBM_LoadPc.ShowDialog()
        Pokaz_obc()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DBM_EdytPc.ShowDialog()
        Pokaz_obc()
    End Sub

    ''' <summary>
    ''' S_all 0 makes the report give every point-load position, anything else the governing one.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then S_all = 0
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then S_all = 1
    End Sub

    Private Sub rbtNorma2010_CheckedChanged(sender As Object, e As EventArgs) Handles rbtNorma2010.CheckedChanged
        Norma = 2010
    End Sub

    ''' <summary>
    ''' The 2022 checks need the end-support data (Podpar, l_bl, l_end, ...) that only BP7_PodpSkPr
    ''' sets; its Back leaves Kontynuacja False, and then the choice goes back to 2010. Its
    ''' Tryb_powrotu = 5 is cleared, since B7_Geom0 would read it after the results as "close".
    ''' </summary>
    Private Sub rbtNorma2022_CheckedChanged(sender As Object, e As EventArgs) Handles rbtNorma2022.CheckedChanged
        Norma = 2022
        If rbtNorma2022.Checked And Not Ladowanie Then
            BP7_PodpSkPr.ShowDialog()
            If Not Kontynuacja Then
                Tryb_powrotu = 0
                rbtNorma2010.Checked = True
            End If
        End If
    End Sub

    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Kontynuacja = False
        Close()
    End Sub

    ''' <summary>
    ''' B7_Geom0 checks Ile_qc itself and asks for a load when there is none.
    ''' </summary>
    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        Rysuj_obc()
        ObrazObc.Save(IO.Path.Combine(Application.StartupPath, "Loads.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
        Dalej_ok = True
        Close()
    End Sub

    Private Sub BP7_Obciaz_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Kontynuacja = Dalej_ok
    End Sub
End Class
