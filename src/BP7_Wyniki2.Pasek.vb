Imports System.IO
Partial Public Class BP7_Wyniki2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the row count and Podzi values from the base .dan file, then reads Wys_os values twice
    ''' from the "p" or "n" variant file. It reads once for Wybr_t_nr and once for Nr_doda2,
    ''' converts each reading to a resistance and combines them into R1. File number 1 is reused, so
    ''' each FileOpen needs the FileClose before it.
    ''' </summary>
    Private Sub WartosciWz3(Nr_doda2)
        Dim Ile_wiersz As Integer = 1
        Dim Podzi(41) As Integer
        Dim KR_nr As Integer
        Dim Wys_os(41) As Single
        Sciezka = System.Windows.Forms.Application.StartupPath + "\Baza\"
        Nazwarob = blstl(Nr_plikuS) + ".dan"
        Dim fileReader1 As String
        FileOpen(1, Sciezka + Nazwarob, OpenMode.Input)
        fileReader1 = LineInput(1)
        fileReader1 = LineInput(1)
        ' Position of the last "+" in the second line. It is 0 when there is none, which forces
        ' the first value to be used later.
        KR_nr = InStrRev(fileReader1, "+")
        ' Ile_wiersz drives both read loops; Podzi and Wys_os hold indexes 0 to 41, so it must
        ' stay at or below 41.
        Input(1, Ile_wiersz)
        fileReader1 = LineInput(1)
        For i = 1 To Ile_wiersz
            Input(1, Podzi(i))
        Next i
        FileClose(1)
        ' Pozytyw only picks the one-letter suffix added to the same base name, e.g. a base name
        ' plus "p" plus ".dan".
        If Pozytyw Then
            fileReader1 = "p"
        Else
            fileReader1 = "n"
        End If
        Nazwarob = blstl(Nr_plikuS) + fileReader1 + ".dan"
        FileOpen(1, Sciezka + Nazwarob, OpenMode.Input)
        ' The count handed to Przewin is 2 for index 1 and grows by 4 per index, e.g. Wybr_t_nr =
        ' 3 gives 2 + 4*2 = 10.
        Ile_rek = 2 + (4 * (Wybr_t_nr - 1))
        Przewin(Ile_rek)
        For i = 1 To Ile_wiersz
            Input(1, Wys_os(i))
        Next i
        FileClose(1)
        ' Example: Wys_os = 5, Podzi(1) = 1000 and podzia = 1 give 5 * 1000 / 2000 * 1 = 2.5.
        If pdp_skr = True And KR_nr > 0 Then
            R_Rd = Wys_os(2) * Podzi(1) / 2000 * podzia
        Else
            R_Rd = Wys_os(1) * Podzi(1) / 2000 * podzia
        End If
        ' Reopened so the count for Nr_doda2 is applied from the start of the file rather than
        ' after the first read.
        FileOpen(1, Sciezka + Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Nr_doda2 - 1)
        Przewin(Ile_rek)
        For i = 1 To Ile_wiersz
            Input(1, Wys_os(i))
        Next i
        FileClose(1)
        If pdp_skr = True And KR_nr > 0 Then
            R_Rdw = Wys_os(2) * Podzi(1) / 2000 * podzia
        Else
            R_Rdw = Wys_os(1) * Podzi(1) / 2000 * podzia
        End If
        ' Under Norma 2022 only Categ 1 and 2 compute R_wRd2022; any other Categ leaves its
        ' previous value in R1.
        If Norma = 2022 Then
            Select Case Categ
                Case Is = 1
                    ' Example: l_end + l_sb = 100 and hw = 50 give 0.18 * (100/75)^0.5 ≈ 0.208,
                    ' capped to 0.15, so R_wRd2022 = R_Rdw * 2.
                    K1lok = 0.18 * ((l_end + l_sb) / (1.5 * hw)) ^ 0.5
                    If K1lok > 0.15 Then K1lok = 0.15
                    R_wRd2022 = R_Rdw * K1lok / 0.075
                Case Is = 2
                    Dim R_Rd1 As Single
                    ' Each resistance is doubled and scaled by a ratio built from l_bl and the
                    ' thickness tt of its own index, and the two results are summed.
                    R_Rd1 = (R_Rd * 2) * (0.5 + (0.02 * l_bl / tt(Wybr_t_nr)) ^ 0.5) / (0.5 + (0.2 / tt(Wybr_t_nr)) ^ 0.5)
                    R_wRd2022 = R_Rd1 + R_Rdw * 2 * (0.5 + (0.02 * l_bl / tt(Nr_doda2)) ^ 0.5) / (0.5 + (0.2 / tt(Nr_doda2)) ^ 0.5)
            End Select
            R1 = R_wRd2022
        Else
            ' Any other Norma simply adds the two resistances.
            R1 = R_Rd + R_Rdw
        End If
    End Sub

    ''' <summary>
    ''' Shows the logo dialog and saves the report. It then runs W98_prt.exe hidden with a control
    ''' file and waits, shows the resulting $a2.emf in Picture2, and then rewrites the control file
    ''' with a different first value and runs the helper again with a zero timeout.
    ''' </summary>
    Private Sub tbLogo_Click(sender As Object, e As EventArgs) Handles tbLogo.Click
        BP7_logo.ShowDialog()
        Zapis_W2_dlaW98()
        FileOpen(1, Application.StartupPath + "\W_KK.txt", OpenMode.Output)
        Print(1, "-20, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath + "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath + "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Dim De As Integer = Shell("""" + Application.StartupPath + "\W98_prt.exe""" + "  """ + Application.StartupPath + "\W_KK.txt""", AppWinStyle.Hide, True)
        ' The EMF must already exist, written by the helper run just before; a missing file throws
        ' here.
        Picture2.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath + "\$a2.emf")))
        ' W_KK.txt is overwritten in full, so only the first value changes between the two runs.
        FileOpen(1, Application.StartupPath + "\W_KK.txt", OpenMode.Output)
        Print(1, "3, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath + "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath + "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Dim De2 As Integer = Shell("""" + Application.StartupPath + "\W98_prt.exe""" + "  """ + Application.StartupPath + "\W_KK.txt""", AppWinStyle.Hide, True, 0)
    End Sub

    ''' <summary>
    ''' The first support's type decides which dialog variant opens, 3 versus any other value.
    ''' </summary>
    Private Sub tbZaklad_Click(sender As Object, e As EventArgs) Handles tbZaklad.Click
        If TypPodp(1) = 3 Then
            BP7_Zaklad3.ShowDialog()
        Else
            BP7_Zaklad2.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same choice rule as tbZaklad_Click, keyed on TypPodp(1).
    ''' </summary>
    Private Sub tbUciagl_Click(sender As Object, e As EventArgs) Handles tbUciagl.Click
        If TypPodp(1) = 3 Then
            BP7_Uciag3.ShowDialog()
        Else
            BP7_Uciag2.ShowDialog()
        End If
    End Sub

    Private Sub tb627_Click(sender As Object, e As EventArgs) Handles tb627.Click
        ' BP7_F627 opens only if Kontynuacja is True once the question dialog closes.
        BP7_Pytanie3.ShowDialog()
        If Kontynuacja = True Then
            BP7_F627.ShowDialog()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same preview sequence as tbLogo_Click, except DrukKK is reset to 0 before the report is
    ''' saved.
    ''' </summary>
    Private Sub tbKoment_Click(sender As Object, e As EventArgs) Handles tbKoment.Click
        BP7_Koment.ShowDialog()
        DrukKK = 0
        Zapis_W2_dlaW98()
        FileOpen(1, Application.StartupPath + "\W_KK.txt", OpenMode.Output)
        Print(1, "-20, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath + "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath + "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Dim De As Integer = Shell("""" + Application.StartupPath + "\W98_prt.exe""" + "  """ + Application.StartupPath + "\W_KK.txt""", AppWinStyle.Hide, True)
        Picture2.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath + "\$a2.emf")))
        FileOpen(1, Application.StartupPath + "\W_KK.txt", OpenMode.Output)
        Print(1, "3, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath + "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath + "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Dim De2 As Integer = Shell("""" + Application.StartupPath + "\W98_prt.exe""" + "  """ + Application.StartupPath + "\W_KK.txt""", AppWinStyle.Hide, True, 0)
    End Sub

    Private Sub tbPrint_Click(sender As Object, e As EventArgs) Handles tbPrint.Click
        ' For printing, the control file is written before Zapis_W2_dlaW98 runs, and the helper
        ' runs once and is waited for, with no preview image loaded.
        FileOpen(1, Application.StartupPath + "\W_KK.txt", OpenMode.Output)
        Print(1, "-1, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath + "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath + "\BP1.wyd" & vbCrLf)
        FileClose(1)
        DrukKK = 2
        Zapis_W2_dlaW98()
        Dim De As Integer = Shell("""" + Application.StartupPath + "\W98_prt.exe""" + "  """ + Application.StartupPath + "\W_KK.txt""", AppWinStyle.Hide, True)
    End Sub

    Private Sub tbPrintW_Click(sender As Object, e As EventArgs) Handles tbPrintW.Click
        FileOpen(1, Application.StartupPath + "\W_KK.txt", OpenMode.Output)
        ' Differs from tbPrint_Click only in the first value written to the control file.
        Print(1, "1, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath + "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath + "\BP1.wyd" & vbCrLf)
        FileClose(1)
        DrukKK = 2
        Zapis_W2_dlaW98()
        Dim De As Integer = Shell("""" + Application.StartupPath + "\W98_prt.exe""" + "  """ + Application.StartupPath + "\W_KK.txt""", AppWinStyle.Hide, True)
    End Sub

    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Moves the picture up as the bar moves down, e.g. a value of 100 puts Picture2.Top at
        ' -40.
        Picture2.Top = -VScrollBar1.Value + 60
    End Sub

    Private Sub tbWroc_Click(sender As Object, e As EventArgs) Handles tbWroc.Click
        ' The configuration is saved before the form closes, on both the back and exit paths.
        Zapisz_B7cfg()
        Close()
    End Sub

    Private Sub tbExit_Click(sender As Object, e As EventArgs) Handles tbExit.Click
        Zapisz_B7cfg()
        ' The exit path also sets Tryb_powrotu to 5 and clears Kontynuacja before closing, which
        ' the back button does not do.
        Tryb_powrotu = 5
        Kontynuacja = False
        Close()
    End Sub

    ''' <summary>
    ''' Writes one positioned label per support from the start up to kODp, each 11 units further
    ''' along than the last. Licz_podp is reset to 1 here, and each support of type 1 to 6 is
    ''' recorded in PW in order.
    ''' </summary>
    Private Sub KodyW(Lic1K, Lic2K, AktyL)
        Licz_podp = 1
        Dim L_st, kODp As Integer
        Dim N_txt As String
        Dim Mp_end As Single
        If TypPodp(1) = 3 Then
            ' With a type 3 first support its label is written at 20 and the loop starts at 2, so
            ' the next label lands at 31; otherwise the first label also lands at 9 + 11 = 20.
            Mp_end = 20
            L_st = 2
            PW(1) = 1
            kan.WriteLine("3," + NaszFor(Mp_end, "##0.0") + "," + NaszFor(AktyL, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(44))
        Else
            L_st = 1
            Mp_end = 9
        End If
        ' The last support's type decides the loop end, NL or NP, and the result is then capped at
        ' Lic2K.
        If TypPodp(Ile_L + 1) = 3 Then
            kODp = NL
            PW(Ile_L + 1) = NP
        Else
            kODp = NP
        End If
        If kODp > Lic2K Then kODp = Lic2K
        For i = L_st To kODp
            Select Case TypW(i)
                Case 1
                    N_txt = Msgtxt(42)
                    PW(Licz_podp) = i
                    Licz_podp = Licz_podp + 1
                Case 2
                    N_txt = Msgtxt(43)
                    PW(Licz_podp) = i
                    Licz_podp = Licz_podp + 1
                Case 3
                    N_txt = Msgtxt(44)
                    PW(Licz_podp) = i
                    Licz_podp = Licz_podp + 1
                Case 5, 6
                    N_txt = Msgtxt(46)
                    PW(Licz_podp) = i
                    Licz_podp = Licz_podp + 1
                Case 4
                    N_txt = Msgtxt(45)
                    PW(Licz_podp) = i
                    Licz_podp = Licz_podp + 1
                ' Types -1 and -2 get a label but are not recorded in PW and do not advance
                ' Licz_podp.
                Case -1
                    N_txt = Msgtxt(47)
                Case -2
                    N_txt = Msgtxt(48)
            End Select
            Mp_end = Mp_end + 11
            kan.WriteLine("3," + NaszFor(Mp_end, "##0.0") + "," + NaszFor(AktyL, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(N_txt)
        Next i
        ' A closing type 3 label is added only while its position stays below 155 before the step.
        If TypPodp(Ile_L + 1) = 3 And Mp_end < 155 Then
            Mp_end = Mp_end + 11
            kan.WriteLine("3," + NaszFor(Mp_end, "##0.0") + "," + NaszFor(AktyL, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(44))
        End If
    End Sub
    ''' <summary>
    ''' Continues the same labelling for Lic1K to Lic2K with positions restarting at 20. Licz_podp
    ''' is not reset here, so PW numbering carries on from whatever KodyW left.
    ''' </summary>
    Private Sub KodyW2(Lic1K, Lic2K, AktyL)
        Dim Mp_end As Single
        Dim N_txt As String
        Mp_end = 9
        For i = Lic1K To Lic2K
            Select Case TypW(i)
                Case 1
                    N_txt = Msgtxt(42)
                    PW(Licz_podp) = i
                    Licz_podp = Licz_podp + 1
                Case 2
                    N_txt = Msgtxt(43)
                    PW(Licz_podp) = i
                    Licz_podp = Licz_podp + 1
                Case 3
                    N_txt = Msgtxt(44)
                    PW(Licz_podp) = i
                    Licz_podp = Licz_podp + 1
                Case 5, 6
                    N_txt = Msgtxt(46)
                    PW(Licz_podp) = i
                    Licz_podp = Licz_podp + 1
                Case 4
                    N_txt = Msgtxt(45)
                    PW(Licz_podp) = i
                    Licz_podp = Licz_podp + 1
                Case -1
                    N_txt = Msgtxt(47)
                Case -2
                    N_txt = Msgtxt(48)
            End Select
            Mp_end = Mp_end + 11
            kan.WriteLine("3," + NaszFor(Mp_end, "##0.0") + "," + NaszFor(AktyL, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(N_txt)
        Next i
    End Sub

    ''' <summary>
    ''' Assigns ML per support from the type of each support and of the next one. Types that
    ''' continue into a numbered support get the next j, and others get -1 or 0. TypW must have an
    ''' entry at NL + 1 because TypW(i + 1) is read.
    ''' </summary>
    Private Sub MomentyTAK()
        Dim L_st As Integer
        If TypPodp(1) = 3 Then
            L_st = 2
            ML(1) = -1
        Else
            L_st = 1
        End If
        j = L_st
        For i = L_st To NL
            Select Case TypW(i)
                ' Example: TypW(1) = 1 and TypW(2) = 2 give ML(1) = 1 and j = 2; if TypW(2) were
                ' 3, ML(1) would be -1 and j would stay 1.
                Case -2, 1, 2, 4, 5
                    Select Case TypW(i + 1)
                        Case -1, 1, 2, 4, 6
                            ML(i) = j
                            j = j + 1
                        Case -2, 3
                            ML(i) = -1
                    End Select
                Case -1
                    ML(i) = 0
                ' Type 3 is marked -1 yet still consumes a number, so later supports are numbered
                ' as if it had one.
                Case 3
                    ML(i) = -1
                    j = j + 1
                Case 6
                    If TypW(i + 1) = -2 Then
                        ML(i) = 0
                    Else
                        ML(i) = j
                        j = j + 1
                    End If
            End Select
        Next i
    End Sub

    ''' <summary>
    ''' Writes the support description block. Each label row advances Akty by 4.5 before its
    ''' position line, and each value line reuses the same Akty, pairing it with the label just
    ''' written. Podpar must lie between 0 and 14 to index NJ.
    ''' </summary>
    Private Sub Opis_podp()
        Dim NJ As String() = New String(14) {}
        Dim N1 As String
        Dim ssUp, SD1, SLl, SLp, SLb, STs, sbz As String
        SD1 = Msgtxt(89)
        ssUp = Msgtxt(90)
        NJ(11) = Msgtxt(91)
        NJ(12) = Msgtxt(92)
        NJ(13) = Msgtxt(93)
        NJ(14) = Msgtxt(94)
        NJ(3) = Msgtxt(85)
        NJ(4) = Msgtxt(86)
        SLl = Msgtxt(95) + " "        'Lewe l
        SLp = Msgtxt(81) + " "        'Prawe l
        SLb = Msgtxt(96) + " "
        STs = Msgtxt(83) + " "
        sbz = Msgtxt(84) + " b = "
        ' The header adds 4.5, so with Podpar 12 or 13 the block spans six steps (27 units) and
        ' with other values five steps (22.5 units).
        Akty = Akty + 4.5
        N1 = ssUp + NJ(Podpar) + ", " + SD1 + Format(Categ, " #")
        kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(N1)
        Select Case Podpar
            Case 12, 13
                N1 = "  " + STs + "t"
                Akty = Akty + 4.5
                kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(N1)
                ' IndexL is called between the label and its value for each of supp, sb, bl and
                ' end.
                IndexL("supp")
                kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" =" + NaszFor(t_supp, "#0.00") + " mm")
        End Select
        ' Podpar 14 gets the bz line but not the t_supp line, while 12 and 13 get both.
        Select Case Podpar
            Case 12, 13, 14
                N1 = "  " + sbz + NaszFor(bz, "##0.0") + " mm"
                Akty = Akty + 4.5
                kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(N1)
        End Select
        N1 = "  " + SLl + " l"        'Lewe l
        Akty = Akty + 4.5
        kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(N1)
        IndexL("sb")
        kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        ' Lengths are written rounded to whole millimetres, while t_supp keeps two decimals and bz
        ' keeps one.
        kan.WriteLine(" =" + Format(l_sb, "##0") + " mm")
        N1 = "  " + SLb + " l"
        Akty = Akty + 4.5
        kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(N1)
        IndexL("bl")
        kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(" =" + Format(l_bl, "##0") + " mm")
        N1 = "  " + SLp + " l"
        Akty = Akty + 4.5
        kan.WriteLine("3,5.," + NaszFor(Akty, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(N1)
        IndexL("end")
        kan.WriteLine("3,," + NaszFor(Akty, "##0.0") + ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(" =" + Format(l_end, "##0") + " mm")
    End Sub

End Class
