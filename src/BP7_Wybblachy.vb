''' <summary>
''' Lets the user choose a profiled sheet and its thickness from data files in the Baza folder
''' beside the executable, and fills shared module-level selection state for the forms that follow.
''' On load the form finds the steel grade and a range Idol..Igor of global sheet indexes. It fills
''' the sheet list from the first field of each file and selects the remembered sheet, which leads
''' to Pokaz_t. Pokaz_t reads that sheet's thickness table into tt, gk and the thickness list, then
''' reads the matching p or n file into Jk. All file access uses file number 1, so each open is
''' closed before the next.
''' </summary>
Public Class BP7_Wybblachy
    ''' <summary>
    ''' Idol and Igor are the first and last global sheet indexes of the current grade; list
    ''' position Wybr_bla_nr maps to global index Idol + Wybr_bla_nr - 1.
    ''' </summary>
    Dim Idol, Igor As UInteger
    ''' <summary>
    ''' The catalogue the list and Pokaz_t read: the module's blstl, or the perforated blstlP when
    ''' Load finds Blacha_perfor.
    ''' </summary>
    Dim blstl() As String = BP7_Moddule.blstl
    Sub Pokaz_t()
        Dim Sciezka As String
        Dim j As UInteger
        Dim NumerCiaguL, Reszta, txt As String
        cmbGrubosci.Items.Clear()
        Sciezka = Application.StartupPath & "\Baza\"
        ' Example: with Idol 6 and the second item picked, blstl(7).dan is opened. For Kod_przes 3
        ' or 4 the index is offset by 9, so Idol 1 with the first item opens BPZ10.dan. Nr_plikuS
        ' keeps the number as text, two-digit for the BPZ tables and plain otherwise, as the
        ' perforated report's Perfor\BPer<Nr_plikuS>.dan takes it.
        Select Case Ister_wyb
            Case 1
                Nazwarob = blstl(Idol + Wybr_bla_nr - 1) & ".dan"
                Nr_plikuS = CStr(Idol + Wybr_bla_nr - 1)
                NrParam = CInt(Nr_plikuS)
            Case 2
                Select Case Kod_przes
                    Case 0, 1, 2, 5
                        Nazwarob = blstl(Idol + Wybr_bla_nr - 1) & ".dan"
                        Nr_plikuS = CStr(Idol + Wybr_bla_nr - 1)
                        NrParam = Idol + Wybr_bla_nr - 1
                    Case 3, 4
                        Nazwarob = "BPZ" & Format((9 + Idol + Wybr_bla_nr - 1), "00") & ".dan"
                        Nr_plikuS = Format((9 + Idol + Wybr_bla_nr - 1), "00")
                        NrParam = 9 + Idol + Wybr_bla_nr - 1
                End Select
        End Select
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        txt = LineInput(1)
        ' When Dane_Bp7 is 1 the header line is read but not parsed, so s_fald, j_nf and j_nf_kop
        ' keep their earlier values.
        If Dane_Bp7 = 1 Then GoTo endinp2
        Wyroznik(txt, s_fald, NumerCiaguL, Reszta)
        ' s_fald ends up as the parsed value times 1000, while j_nf gets it divided back by 1000
        ' and j_nf_kop keeps a copy of j_nf.
        s_fald = s_fald * 1000
        j_nf = s_fald * 0.001
        j_nf_kop = j_nf
endinp2:
        ' After the header come the thickness count, four skipped lines, then Ile_t pairs of
        ' thickness and gk value; each thickness is listed with two decimals, so 0.7 shows as
        ' 0.70.
        Input(1, Ile_t)
        txt = LineInput(1)
        txt = LineInput(1)
        txt = LineInput(1)
        txt = LineInput(1)
        For j = 1 To Ile_t
            Input(1, tt(j))
            Input(1, gk(j))
            cmbGrubosci.Items.Add(Format(tt(j), "#0.00"))
        Next j
        FileClose(1)

        ' The remembered thickness position is clamped into 1..Ile_t, so a position from a sheet
        ' with more thicknesses falls back to the last one. Selecting by text raises the thickness
        ' list's SelectedIndexChanged, which writes the same position back.
        If Wybr_t_nr < 1 Then Wybr_t_nr = 1
        If Wybr_t_nr > Ile_t Then Wybr_t_nr = Ile_t
        cmbGrubosci.Text = cmbGrubosci.Items.Item(Wybr_t_nr - 1)
        ' The second file has the same base name with a p or n suffix chosen by Pozytyw. It holds
        ' one Jk value per thickness, in the same order as tt.
        Select Case Ister_wyb
            Case 1
                If Pozytyw Then
                    Nazwarob = blstl(Idol + Wybr_bla_nr - 1) & "p.dan"
                Else
                    Nazwarob = blstl(Idol + Wybr_bla_nr - 1) & "n.dan"
                End If
                ' Position counted past the first two grades; e.g. with nbl250 5, nbl280 4, Idol
                ' 10 and the second item, 10 + 2 - 5 - 4 - 1 gives 2.
                Nr_plikuV = CStr(Idol + Wybr_bla_nr - nbl250 - nbl280 - 1)
            Case 2
                Select Case Kod_przes
                    Case 0, 1, 2, 5
                        If Pozytyw Then
                            Nazwarob = blstl(Idol + Wybr_bla_nr - 1) & "p.dan"
                        Else
                            Nazwarob = blstl(Idol + Wybr_bla_nr - 1) & "n.dan"
                        End If
                        Nr_plikuV = CStr(Idol + Wybr_bla_nr - nbl250 - nbl280 - 1)
                    Case 3, 4
                        If Pozytyw Then
                            Nazwarob = "BPZ" & Format((9 + Idol + Wybr_bla_nr - 1), "00") & "p.dan"
                        Else
                            Nazwarob = "BPZ" & Format((9 + Idol + Wybr_bla_nr - 1), "00") & "n.dan"
                        End If
                        Nr_plikuV = CStr(NrParam - nbl250 - nbl280)
                End Select
        End Select

        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        For j = 1 To Ile_t
            Input(1, Jk(j))
        Next j
        FileClose(1)
    End Sub
    Private Sub btnWroc_Click(sender As Object, e As System.EventArgs) Handles btnWroc.Click
        ' Clearing Kontynuacja lets the caller tell that the user went back rather than going on.
        Kontynuacja = False
        Me.Close()
    End Sub
    Private Sub cmbBlachy_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBlachy.SelectedIndexChanged
        ' The position is stored 1-based; a cleared list (index -1) leaves the previous
        ' Wybr_bla_nr.
        If cmbBlachy.SelectedIndex > -1 Then
            Wybr_bla_nr = cmbBlachy.SelectedIndex + 1
        End If
        ' The global index goes to Wybr_bla134 for the blstl files and to Wybr_bla117 for the BPZ
        ' files of Kod_przes 3 and 4.
        If Ister_wyb = 1 Then
            Wybr_bla134 = Idol + Wybr_bla_nr - 1
        Else
            Select Case Kod_przes
                Case 0, 1, 2, 5
                    Wybr_bla134 = Idol + Wybr_bla_nr - 1
                Case 3, 4
                    Wybr_bla117 = Idol + Wybr_bla_nr - 1
            End Select
        End If
        ' podzia_kop and n_fald are reset to 0 on every sheet change, before the new sheet's
        ' thickness data is loaded.
        podzia_kop = 0
        n_fald = 0
        Pokaz_t()
    End Sub
    Private Sub cmbGrubosci_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGrubosci.SelectedIndexChanged
        ' Stored 1-based; with nothing selected it becomes 0, which the next Pokaz_t call raises
        ' to 1.
        Wybr_t_nr = cmbGrubosci.SelectedIndex + 1
    End Sub
    Private Sub btnDalej_Click(sender As System.Object, e As System.EventArgs) Handles btnDalej.Click
        ' The visible sheet name and thickness text are published for later forms before either
        ' branch runs.
        Ident = cmbBlachy.Text
        IdentGr = cmbGrubosci.Text
        ' In mode 1 the geometry form opens modally, and this dialog closes only when that form
        ' returns with Tryb_powrotu 5. In mode 2 the dialog closes only if Kontynuacja is already
        ' true.
        Select Case Ister_wyb
            Case 1
                B7_Geom0.ShowDialog()
                If Tryb_powrotu = 5 Then Me.Close()
                If Not Kontynuacja Then Exit Sub
            Case 2
                If Not Kontynuacja Then Exit Sub
                Me.Close()
        End Select
    End Sub
    Private Sub B7_Wybblachy_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Jezyk 0 to 4 selects Polish, English, Russian, Hungarian or Czech captions. The same
        ' value picks images 0 to 4 of imlPrzyciski for the forward button.
        Select Case Jezyk
            Case 0
                Me.Text = "BP7 - Wybór blachy"                         'PL 
                Label1.Text = "Wskaż typ blachy i jej grubość"     'PL
            Case 1
                Me.Text = "BP7 - Profil selection"                 'GB
                Label1.Text = "Pick sheet type and its thickness"
            Case 2
                Me.Text = "BP7 - Выбор листа"                      'RUS
                Label1.Text = "Выбери тип листа и его толщину"
            Case 3
                Me.Text = "BP7 - Lemez választás"                  'H
                Label1.Text = "Lemeztípus és lemezvastagság választása"
            Case 4
                Me.Text = "BP7 - Vybor plechu"                     'CZ
                Label1.Text = "Urči typ profilu a jeho tloušťku"
        End Select
        btnDalej.Image = imlPrzyciski.Images.Item(Jezyk)
        ' StalWyb becomes the first grade 1..4 whose StalW flag is 1; if no flag is set it keeps
        ' its earlier value.
        For k = 1 To 4
            If StalW(k) = 1 Then
                StalWyb = k
                Exit For
            End If
        Next k
        ' zegare tells which form's Timer1 is running; that timer is stopped and the flag cleared
        ' before the lists are filled.
        If zegare <> 0 Then
            Select Case zegare
                Case 1
                    BP7_PodpSkPr.Timer1.Stop()
                    zegare = 0
                Case 2
                    B7_Geom0.Timer1.Stop()
                    zegare = 0
            End Select
        End If
        Dim NumerCiaguL, Sciezka As String
        Dim i, j As Integer
        ' The grades lie back to back in blstl, so each range starts after the counts of the
        ' grades before it; with nbl250 5 and nbl280 4, grade 3 starts at 10. The list colour
        ' marks the grade. For Kod_przes 3 or 4 only grades 3 and 4 have fixed ranges, 1–15 and
        ' 16–29; other grades leave Idol and Igor unchanged.
        If Ister_wyb = 1 Then
            Select Case StalWyb
                Case 1
                    Idol = 1
                    Igor = nbl250
                    cmbBlachy.ForeColor = Color.Blue
                Case 2
                    Idol = nbl250 + 1
                    Igor = Idol + nbl280 - 1
                    cmbBlachy.ForeColor = Color.Black
                Case 3
                    Idol = nbl250 + nbl280 + 1
                    Igor = Idol + nbl320 - 1
                    cmbBlachy.ForeColor = Color.Green
                Case 4
                    Idol = nbl250 + nbl280 + nbl320 + 1
                    Igor = Idol + nbl350 - 1
                    cmbBlachy.ForeColor = Color.Red
            End Select
        Else
            Select Case Kod_przes
                Case 0, 1, 2, 5
                    Select Case StalWyb
                        Case 1
                            Idol = 1
                            Igor = nbl250
                            cmbBlachy.ForeColor = Color.Blue
                        Case 2
                            Idol = nbl250 + 1
                            Igor = Idol + nbl280 - 1
                            cmbBlachy.ForeColor = Color.Black
                        Case 3
                            Idol = nbl250 + nbl280 + 1
                            Igor = Idol + nbl320 - 1
                            cmbBlachy.ForeColor = Color.Green
                        Case 4
                            Idol = nbl250 + nbl280 + nbl320 + 1
                            Igor = Idol + nbl350 - 1
                            cmbBlachy.ForeColor = Color.Red
                    End Select
                Case 3, 4
                    Select Case StalWyb
                        Case 3
                            Idol = 1
                            Igor = 15
                            cmbBlachy.ForeColor = Color.Green
                        Case 4
                            Idol = 16
                            Igor = 29
                            cmbBlachy.ForeColor = Color.Red
                    End Select
            End Select
        End If
        ' Perforated sheets come from blstlP, which holds only the 320 and 350 grades, blP320 first.
        If Blacha_perfor() Then
            blstl = blstlP
            Idol = If(StalWyb = 4, nblP320 + 1, 1)
            Igor = If(StalWyb = 4, nblP320 + nblP350, nblP320)
        Else
            blstl = BP7_Moddule.blstl
        End If
        ' Each sheet file's first field is its display name, read into Ident and added, so list
        ' position i - Idol + 1 matches global index i.
        cmbBlachy.Items.Clear()
        Sciezka = Application.StartupPath & "\Baza\"
        Select Case Ister_wyb
            Case 1
                For i = Idol To Igor
                    NumerCiaguL = blstl(i) & ".dan"
                    FileOpen(1, Sciezka & NumerCiaguL, OpenMode.Input)
                    Input(1, Ident)
                    cmbBlachy.Items.Add(Ident)
                    FileClose(1)
                Next i
            Case 2
                Select Case Kod_przes
                    Case 0, 1, 2, 5
                        For i = Idol To Igor
                            NumerCiaguL = blstl(i) & ".dan"
                            FileOpen(1, Sciezka & NumerCiaguL, OpenMode.Input)
                            Input(1, Ident)
                            cmbBlachy.Items.Add(Ident)
                            FileClose(1)
                        Next i
                    Case 3, 4
                        For i = Idol To Igor
                            NumerCiaguL = "BPZ" & Format((9 + i), "00") & ".dan"
                            FileOpen(1, Sciezka & NumerCiaguL, OpenMode.Input)
                            Input(1, Ident)
                            cmbBlachy.Items.Add(Ident)
                            FileClose(1)
                        Next
                End Select
        End Select
        ' A remembered position beyond the new list falls back to the last item, and an empty list
        ' selects nothing. Setting the text selects the item after the Clear above, which raises
        ' SelectedIndexChanged and runs Pokaz_t, so the call below loads the same data again.
        If Wybr_bla_nr > cmbBlachy.Items.Count Then
            j = cmbBlachy.Items.Count
            If j > 0 Then cmbBlachy.Text = cmbBlachy.Items.Item(j - 1)
        Else
            cmbBlachy.Text = cmbBlachy.Items.Item(Wybr_bla_nr - 1)
        End If
        Pokaz_t()
    End Sub

    Private Sub BP7_Wybblachy_ChangeUICues(sender As Object, e As UICuesEventArgs) Handles Me.ChangeUICues

    End Sub

    Private Sub cmbBlachy_Click(sender As Object, e As EventArgs) Handles cmbBlachy.Click

    End Sub
End Class
