''' <summary>
''' Builds a steel-profile check report through the shared writer kan, then runs the external helper
''' W98_prt.exe on it and shows the picture it produces in Picture2. Zapis_WP_dlaW98 sets the order
''' of the report: input data, node table, support checks, span moments, point loads, overall
''' utilisation, deflections. Each check raises MaksWyk, the largest ratio of design effect to
''' resistance seen so far, which is printed as a percentage. The toolbar buttons write a different
''' mode value into the control file W_KK.txt, rebuild the report if needed and rerun the helper.
''' </summary>
Public Class BP71_WynikiP
    Dim dod As Integer
    ''' <summary>
    ''' i and j are shared loop counters. Rep_danych, KodyWP, WartosciRd, Wyniki_Wyd and the report
    ''' builder all assign i, and WartosciRd also assigns j. A loop that runs on one of these fields
    ''' must not call a method that reuses it.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Number of records handed to Przewin before a row of table values is read in WartosciRd. It
    ''' is 2 + 4 × (Wybr_t_nr − 1).
    ''' </summary>
    Dim Ile_rek As Integer
    Dim j As Integer
    Dim drukb As Boolean
    Dim VVR As Boolean
    ''' <summary>
    ''' Support number as text, written into each check line. Wyniki_Wyd also passes it back as an
    ''' index through implicit conversion.
    ''' </summary>
    Dim Numer As String
    ''' <summary>
    ''' Folder of the .dan resistance tables. WartosciRd sets it each time it runs.
    ''' </summary>
    Dim Sciezka As String
    ''' <summary>
    ''' Empty under Norma 2010, otherwise "(PN2025)". Wyniki_Wyd copies it into oppo for end
    ''' supports of type 1.
    ''' </summary>
    Dim prEN As String
    ''' <summary>
    ''' Suffix that Warunki appends to the Rd subscript in the reaction check. Wyniki_Wyd sets it to
    ''' a blank or to prEN before every call.
    ''' </summary>
    Dim oppo As String

    ''' <summary>
    ''' Running maximum utilisation as a fraction: 0.934 prints as 93.4 %. It is zeroed only in
    ''' Load, so a rebuild keeps the larger of the old and new maxima.
    ''' </summary>
    Dim MaksWyk As Single
    ''' <summary>
    ''' Resistances filled by WartosciRd. R_Rd comes from the first span entry of the sign table,
    ''' R2_Rd is twice that, and RB_Rd is R_Rd scaled by b. Mp_Rd and M_Rd are moment resistances
    ''' from the opposite-sign and same-sign tables.
    ''' </summary>
    Dim R_Rd As Single
    Dim R2_Rd As Single
    Dim RB_Rd As Single
    Dim Mp_Rd As Single
    Dim M_Rd As Single
    Dim V_Rd As Single
    ''' <summary>
    ''' R1 and M1 are the reaction and moment resistances chosen for the current support. Wyniki_Wyd
    ''' or Sily_Skupione sets them, and Warunki and KOTEK read them, so they must be set before each
    ''' of those calls.
    ''' </summary>
    Dim R1 As Single
    Dim R2 As Single
    Dim R3 As Single
    Dim M1 As Single
    Dim M2 As Single
    Dim V1 As Single
    ''' <summary>
    ''' Largest ratio among point-load positions when S_all is not 0. It is reset at the start of
    ''' that search.
    ''' </summary>
    Dim MaksWyk_S As Single
    ''' <summary>
    ''' Set to 2 by tbPrint and tbPrintW before a rebuild, set to 0 by tbKoment, and still 0 on the
    ''' first load. Rep_danych reads it to decide where the chart goes.
    ''' </summary>
    Dim DrukKK As Integer
    ''' <summary>
    ''' Factor used for Categ 1 in WartosciRd, capped at 0.15.
    ''' </summary>
    Dim K1lok As Single

    Private Sub BP71_WynikiP_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Load sets 0 so that leaving through tbWroc returns 0, while tbExit sets 5.
        Tryb_powrotu = 0
        MaksWyk = 0
        MaksWyk_S = 0
        tbPrint.ToolTipText = Msgtxt(98)
        tbPrintW.ToolTipText = Msgtxt(99)
        tbEMF.ToolTipText = Msgtxt(100)
        tbWroc.ToolTipText = Msgtxt(101)
        tbKoment.ToolTipText = Msgtxt(102)
        tbExit.ToolTipText = Msgtxt(107)
        ' The report must be built first: afterwards Akty holds the position of the last line
        ' written, and the picture height below depends on it.
        Zapis_WP_dlaW98()
        ' Provisional height, four pixels per layout unit plus 50. For example, Akty 250 gives
        ' 1050 pixels.
        Picture2.Height = ((Akty * 4) + 50)  ' wstępnie
        VScrollBar1.Minimum = 0 - ToolStrip1.Height
        VScrollBar1.Maximum = Picture2.Height - Picture1.Height

        Ile_Z = 0 ' do MomentyTAK 
        Ile_St = 0 ' do MomentyTAK
        Select Case Jezyk
            Case 0
                Me.Text = "Wyniki II Perfor"
            Case 1
                Me.Text = "Results II Perfor."
            Case 2
                Me.Text = "Результаты II Перфoр."
            Case 3
                Me.Text = "Eredmenyek II Perfor."
            Case 4
                Me.Text = "Výsledky II Perfor."
        End Select
        ' W_KK.txt holds one line starting with the mode value, then the paths of BP.wyd and
        ' BP1.wyd. The helper gets this file's path, quoted, as its only argument.
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-20, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbNewLine)
        FileClose(1)
        ' With Wait set to True, Shell blocks until the helper exits, so $a2.emf is finished
        ' before it is read. If the helper did not write the file, reading it throws
        ' FileNotFoundException.
        Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True)
        Picture2.Image = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Application.StartupPath & "\$a2.emf")))

        ' The control file is rewritten whole, with mode 3, before the second run.
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "3, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbNewLine)
        FileClose(1)
        ' The zero timeout makes Shell return without waiting for this second run to finish,
        ' unlike the first.
        Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True, 0)

        ' The scroll bar moves to Picture1's right edge, and its range becomes the part of
        ' Picture2 hidden below Picture1. For example, 1050 − 700 gives 350.
        VScrollBar1.Left = Picture1.Left + Picture1.Width
        VScrollBar1.Minimum = 0
        VScrollBar1.Maximum = Picture2.Height - Picture1.Height

    End Sub

    ''' <summary>
    ''' Opens the comment dialog modally, then rebuilds the report in screen layout and refreshes
    ''' the preview the same way Load does. The scroll range is not recalculated here.
    ''' </summary>
    Private Sub tbKoment_Click(sender As System.Object, e As System.EventArgs) Handles tbKoment.Click
        BP7_Koment.ShowDialog()
        ' Resets to screen layout, undoing the print layout a previous print left behind.
        DrukKK = 0
        Zapis_WP_dlaW98()
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-20, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbNewLine)
        FileClose(1)
        Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True)
        Picture2.Image = Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Application.StartupPath & "\$a2.emf")))

        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "3, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbNewLine)
        FileClose(1)
        Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True, 0)
    End Sub

    ''' <summary>
    ''' Writes one label per node into the codes row of the node table, 11 units apart at height
    ''' AktyL. The label depends on TypW, or on the end support types for the end nodes. It also
    ''' records in PW which nodes carry a support. Lic1K is not read.
    ''' </summary>
    Private Sub KodyWP(ByVal Lic1K, ByVal Lic2K, ByVal AktyL)
        Dim ile As Integer     ' punkty
        Dim x As Single     ' współrzędne
        Dim j2 As Integer
        Dim k As String
        ' Next free slot in PW, counted from 1.
        Licz_podp = 1
        ' If the first support is type 3, node 1 is labelled directly at x = 20 and the loop
        ' starts at node 2. Otherwise x starts at 9, so the first step also lands on 20. Either
        ' way node n sits at 9 + 11n, under the node table's number column.
        If TypPodp(1) = 3 Then
            x = 20.0
            j2 = 2
            PW(1) = 1
            kan.WriteLine("3," & NaszFor(x, "##0.0") & "," & NaszFor(AktyL, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(44))
        Else : j2 = 1
            x = 9.0
        End If
        ' If the last support is type 3, the loop stops at NL and PW(Ile_L+1) is set to NP. Node
        ' NP's label is then written after the loop.
        If TypPodp(Ile_L + 1) = 3 Then
            ile = NL
            PW(Ile_L + 1) = NP
        Else : ile = NP
        End If
        ' The loop never goes past Lic2K, which the builder passes as NP.
        If ile > Lic2K Then ile = Lic2K
        For i = j2 To ile
            ' Types 1 to 6 are labelled and also recorded in PW. Types −1 and −2 only get a label.
            ' Any other value leaves k unchanged, so the previous label is written again.
            Select Case TypW(i)
                Case 1
                    k = Msgtxt(42)
                    PW(Licz_podp) = i : Licz_podp = Licz_podp + 1
                Case 2
                    k = Msgtxt(43)
                    PW(Licz_podp) = i : Licz_podp = Licz_podp + 1
                Case 3
                    k = Msgtxt(44)
                    PW(Licz_podp) = i : Licz_podp = Licz_podp + 1
                Case 5, 6
                    k = Msgtxt(46)
                    PW(Licz_podp) = i : Licz_podp = Licz_podp + 1
                Case 4
                    k = Msgtxt(45)
                    PW(Licz_podp) = i : Licz_podp = Licz_podp + 1
                Case -1
                    k = Msgtxt(47)
                Case -2
                    k = Msgtxt(48)
            End Select
            x = x + 11.0
            kan.WriteLine("3," & NaszFor(x, "##0.0") & "," & NaszFor(AktyL, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(k)

        Next
        ' Continues 11 units to the right of the last loop label.
        If TypPodp(Ile_L + 1) = 3 Then
            x = x + 11.0
            kan.WriteLine("3," & NaszFor(x, "##0.0") & "," & NaszFor(AktyL, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(44))
        End If
    End Sub

    Private Sub Picture2_Click(sender As System.Object, e As System.EventArgs) Handles Picture2.Click

    End Sub

    ''' <summary>
    ''' Writes one line per span: span ends, clause (6.7), M_Ed / M_Rd with both values and the
    ''' percentage. Spans ending at a type 3 support are left out: the first span when support 1 is
    ''' type 3, the last when support Ile_L+1 is. This reads M_Rd and Mp_Rd, so WartosciRd must have
    ''' run first.
    ''' </summary>
    Private Sub MomentyTAKP()
        Dim liczL As Integer
        Dim lic1, lic2 As Integer
        If TypPodp(1) = 3 Then   ' ew wybór obciążenia lic2=0
            lic1 = 2
            ML(1) = 0
        Else : lic1 = 1
        End If
        If TypPodp(Ile_L + 1) = 3 Then
            lic2 = Ile_L - 1
        Else : lic2 = Ile_L
        End If
        For liczL = lic1 To lic2
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            ' A positive span moment is checked against M_Rd, and a zero or negative one by
            ' absolute value against Mp_Rd. Example: MG_MP = 5.2 and M_Rd = 6.5 print 80.0 % and
            ' raise MaksWyk to at least 0.8.
            If MG_MP(liczL) > 0 Then
                kan.WriteLine(CStr(liczL & " - " & CStr(liczL + 1) & " (6.7)       " + "M"))
                IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / M")
                IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" = " & Format(MG_MP(liczL), "###0.00") & " / " & Format(M_Rd, "###0.00"))
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" = " & Format(100 * MG_MP(liczL) / M_Rd, "##0.0") & " %")
                MaksWyk = Math.Max(MaksWyk, MG_MP(liczL) / M_Rd)

            Else
                kan.WriteLine(CStr(liczL & " - " & CStr(liczL + 1) & " (6.7)       " + "|M"))
                IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("| / M")
                IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" = " & Format(System.Math.Abs(MG_MP(liczL)), "###0.00") & " / " & Format(Mp_Rd, "###0.00"))
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" = " & Format(100 * System.Math.Abs(MG_MP(liczL)) / Mp_Rd, "##0.0") & " %")
                MaksWyk = Math.Max(MaksWyk, System.Math.Abs(MG_MP(liczL)) / Mp_Rd)
            End If
            ' Each span line takes 4.3 layout units.
            Akty += 4.3
        Next

    End Sub

    ''' <summary>
    ''' Writes the input-data section and moves Akty down past everything it writes. That covers the
    ''' header, sign, spans, profile stiffness, the distributed-load table and pictures, the point
    ''' loads of group |jj_f|, and the chart picture.
    ''' </summary>
    Private Sub Rep_danych()
        Dim x1, x2, h As Single
        Dim co As String
        Dim Zwichrz As Boolean = False
        Dim liczyl As Boolean = False
        Dim EdycjaJM As Boolean = True
        ' This extra "8,1" record is written only when Jezyk is 2.
        If Jezyk = 2 Then kan.WriteLine("8,1")
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,3.0,5.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(0))  ' "Obliczanie podpór"
        Akty += 5
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.9,4.0,1.,0.,0,0,0,700,5")
        kan.WriteLine(Ident & "  t = " & IdentGr & " mm")
        kan.WriteLine("3,100.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        If Pozytyw Then
            kan.WriteLine(Msgtxt(1) & ": " & Msgtxt(2))
        Else : kan.WriteLine(Msgtxt(1) & ": " & Msgtxt(3))
        End If

        Akty += 4.5
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(4))
        Akty += 4.3
        '      Rozpinam NL belek stalych 
        For i = 1 To Ile_L
            ' Span lengths are laid out side by side, 21 units apart: span 1 at x = 5, span 3 at x
            ' = 47.
            x1 = 5 + 21 * (i - 1)
            kan.WriteLine("3," & NaszFor(x1, "##0.0") & "," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("L")
            IndexL(Format(i, ""))
            kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(" = " & Format(L(i), "###00"))
            ' przesuniecie na odpowiadający punkt
        Next i
        ' x2 keeps the height of the span row, so Sys_perf.bmp is placed beside that row although
        ' Akty has moved on.
        x2 = Akty
        Akty += 4.3
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(5) & " = " & CStr(TotalL1))
        ' The support description is added only under Norma 2022, and Opis_podp advances Akty
        ' itself.
        If Norma = 2022 Then Opis_podp()
        Akty += 4.5
        kan.WriteLine("5,130.," & NaszFor(x2, "##0.0") & ",34.9,20.1")
        kan.WriteLine(Application.StartupPath & "\Sys_perf.bmp")

        ' b is printed only for more than one span; WartosciRd uses it for RB_Rd at intermediate
        ' supports.
        If Ile_L > 1 Then
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(6) & " = " & CStr(b))
            Akty += 4.3
        End If

        ' Profil i spr. stateczności
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(9) & " [cm4/m] " & "J")
        IndexL("y")
        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(" = " & Format(Jk(Wybr_t_nr), "###0.00"))
        Akty += 4.3
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(8))
        ' The factor note appears only when Uw_cwl is positive.
        If Uw_cwl > 0 Then
            kan.WriteLine("3,,,1,1.5,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("   (" & Msgtxt(16) & Format(GammaCwla, " 0.00 )"))
        End If
        Akty += 4.3
        kan.WriteLine("3,20.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("q")
        IndexL("a")
        kan.WriteLine("3,45.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("q")
        IndexL("b")
        kan.WriteLine("3,70.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("a")
        kan.WriteLine("3,95.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("b")
        kan.WriteLine("3,120.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,2")
        kan.WriteLine("g")
        IndexL("f")
        Akty += 4.3
        kan.WriteLine("3,16.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("[kN/m2]")
        kan.WriteLine("3,41.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("[kN/m2]")
        kan.WriteLine("3,67.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("[mm]")
        kan.WriteLine("3,93.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("[mm]")
        Akty += 4.3
        ' One row per distributed load: number, q1c, q2c, x1q, x2q and Wspqc, 4.3 units apart.
        For i = 1 To Ile_qc
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(i)
            kan.WriteLine("3,18.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(q1c(i), "##0.00"))
            kan.WriteLine("3,43.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(q2c(i), "##0.00"))
            kan.WriteLine("3,68.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(x1q(i), "#####0"))
            kan.WriteLine("3,93.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(x2q(i), "#####0"))
            kan.WriteLine("3,118.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Format(Wspqc(i), "#0.00"))
            Akty += 4.3
        Next i
        ' The height of the loads picture grows with the row count. Ile_qc = 2 with Uw_cwl = 0
        ' gives 1.3 + 13.2 = 14.5; with Uw_cwl = 1 it gives 17.7.
        h = 1.3 + Uw_cwl * 3.2 + Ile_qc * 6.6
        kan.WriteLine("5,0.1," & NaszFor(Akty, "##0.0") & ",178.0," & Format(h, "##0.0"))
        kan.WriteLine(Application.StartupPath & "\Loads.bmp")
        Akty = Akty + h + 2
        kan.WriteLine("5,0.1," & NaszFor(Akty, "##0.0") & ",176.0,16.0")
        kan.WriteLine(Application.StartupPath & "\Belka.bmp")
        Akty += 16
        ' The point-load section appears only when point loads exist. Its heading names group
        ' |jj_f|, and Msgtxt(71) is added when skrajna is set.
        If Ile_Pc > 0 Then
            Akty += 10
            kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",2,2.5,4.8,1.,0.,0,0,0,700,5")
            co = Msgtxt(19) & " " & Msgtxt(69) & " " & CStr(Math.Abs(jj_f))
            kan.WriteLine(co)
            If skrajna = True Then ' przerwa
                kan.WriteLine("3,@3.," & NaszFor(Akty, "##0.0") & ",2,2.0,3.8,1.,0.,0,0,0,700,5")
                co = " (" & Msgtxt(71) & ")"
                kan.WriteLine(co)
            End If
            Akty += 5
            kan.WriteLine("5,0.1," & NaszFor(Akty, "##0.0") & ",176.0,5.0")
            kan.WriteLine(Application.StartupPath & "\Sily.bmp")
            Akty += 10
            kan.WriteLine("3,10.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("P")
            kan.WriteLine("3,,@1.,1,1.25,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("k")
            kan.WriteLine("3,40.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("P")
            kan.WriteLine("3,,@1.,1,1.25,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("d")
            kan.WriteLine("3,70.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("a")
            kan.WriteLine("3,100.," & NaszFor(Akty, "##0.0") & ",1,1.9,4.0,1.,0.,0,0,0,400,2")
            kan.WriteLine("g")
            kan.WriteLine("3,,@1.,1,1.25,2.5,1.,0.,0,0,0,400,5")
            kan.WriteLine("f")
            Akty += 4.5
            kan.WriteLine("3,7.5," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("[kN]")
            kan.WriteLine("3,37.5," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("[kN]")
            kan.WriteLine("3,68.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("[mm]")
            kan.WriteLine("3,120.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(69))
            kan.WriteLine("5,135.," & NaszFor(Akty - 6.5, "##0.0") & ",30.," & NaszFor(15, "##0.0"))
            kan.WriteLine(P2S + "\PZGrys1.bmp")
            Akty += 4.1
            For i = 1 To Ile_Pc
                ' Only loads whose fifth field equals |jj_f| are listed, one row of five values
                ' each, 4 units apart.
                If obc_P(5, i) = System.Math.Abs(jj_f) Then
                    kan.WriteLine("3,7.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Format(obc_P(1, i), "###0.000"))
                    kan.WriteLine("3,37.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Format(obc_P(2, i), "###0.000"))
                    kan.WriteLine("3,67.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Format(obc_P(3, i), "###0"))
                    kan.WriteLine("3,97.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Format(obc_P(4, i), "###0.000"))
                    kan.WriteLine("3,127.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Format(obc_P(5, i), "#0"))
                    Akty += 4
                End If
            Next i
        End If
        ' Only when the report is built for printing and Akty has passed 170, the chart moves down
        ' to 330 and a blank text record is written there. The screen layout keeps the chart
        ' directly below.
        If DrukKK = 2 Then
            If Akty > 170 Then
                Akty = 330
                kan.WriteLine("3,16.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" ")

            End If
        End If
        ' The chart is 40 units high, and Akty moves past it.
        kan.WriteLine("5,0.1," & NaszFor(Akty, "##0.0") & ",176.0,40")
        kan.WriteLine(Application.StartupPath & "\Wykres.bmp")
        Akty = Akty + 40

    End Sub

    ''' <summary>
    ''' Reads the resistance tables for profile BPer&lt;Nr_plikuS&gt;. The first file gives the span
    ''' grid. The same-sign file gives R_Rd, R2_Rd, RB_Rd and R_wRd2022, read again later for M_Rd.
    ''' The opposite-sign file gives Mp_Rd. Every call reopens all three files through file number
    ''' 1, so nothing else may hold that number open.
    ''' </summary>
    Private Sub WartosciRd()
        Dim ch As String = ""
        Dim n_w As Integer = 1
        Dim x(41) As Integer
        Dim p(41) As Single
        Dim xS, x1 As Single

        Sciezka = Application.StartupPath & "\Perfor\"
        Nazwarob = "BPer" & Nr_plikuS & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        ' Two lines are skipped, then the count n_w is read, a line is skipped and x(1) is read.
        ' The other spans follow 250 apart: x(1) = 1000 with n_w = 4 gives 1000, 1250, 1500, 1750.
        ' The arrays reach index 41, so n_w above 41 runs past them.
        ch = LineInput(1)
        ch = LineInput(1)
        Input(1, n_w)
        ch = LineInput(1)
        Input(1, x(1))
        For j = 2 To n_w
            x(j) = x(j - 1) + 250
        Next j
        FileClose(1)
        ' The suffix p or n picks the table matching the sign chosen by Pozytyw.
        If Pozytyw Then
            ch = "p"
        Else : ch = "n"
        End If
        Nazwarob = "BPer" & Nr_plikuS & ch & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        ' Ile_rek grows by 4 for each step of Wybr_t_nr: index 3 gives 10. It is handed to Przewin
        ' before the n_w values of that row are read.
        Ile_rek = 2 + 4 * (Wybr_t_nr - 1)
        Przewin(Ile_rek)
        For i = 1 To n_w
            Input(1, p(i))
        Next i
        FileClose(1)
        ' R_Rd is p(1) · x(1) / 2000 · podzia. Example: p(1) = 8 and x(1) = 1000 give 4.0 ·
        ' podzia. xS keeps this value for the Norma 2022 formulas.
        R_Rd = p(1) * x(1) / 2000 * podzia
        xS = R_Rd
        R2_Rd = 2 * R_Rd
        ' Under Norma 2010, R_wRd2022 is not touched here; otherwise it is derived from xS
        ' according to Categ.
        If Norma = 2010 Then
            prEN = ""
        Else
            prEN = "(PN2025)"
            Select Case Categ
                Case 1
                    ' Example: (l_end + l_sb) / (1.5 hw) = 0.25 gives K1lok = 0.09 and R_wRd2022 =
                    ' 1.2 · xS. A ratio of 1 gives 0.18, which is capped to 0.15, giving 2 · xS.
                    K1lok = 0.18 * ((l_end + l_sb) / (1.5 * hw)) ^ 0.5
                    If K1lok >= 0.15 Then K1lok = 0.15
                    R_wRd2022 = xS * K1lok / 0.075
                Case 2
                    ' Categ 2 scales by l_bl against the profile value tt(Wybr_t_nr). Any other
                    ' Categ leaves R_wRd2022 as it was.
                    R_wRd2022 = xS * 2 * (0.5 + (0.02 * l_bl / tt(Wybr_t_nr)) ^ 0.5) / (0.5 + (0.2 / tt(Wybr_t_nr)) ^ 0.5)
            End Select
        End If


        ' With tt = 1 and b = 10, both square roots equal √0.2, the fraction is 1 and RB_Rd = 2 ·
        ' R_Rd. A larger b gives more.
        RB_Rd = R_Rd * 2 * (0.5 + Math.Sqrt(0.02 * b / tt(Wybr_t_nr))) / (0.5 + Math.Sqrt(0.2 / tt(Wybr_t_nr)))

        '-------------------- Md ------------------------------
        If Pozytyw Then
            ch = "n"
        Else : ch = "p"
        End If
        Nazwarob = "BPer" & Nr_plikuS & ch & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Wybr_t_nr - 1)
        Przewin(Ile_rek)
        For i = 1 To n_w
            Input(1, p(i))
        Next i
        FileClose(1)
        ' x1 is 97 % of p(1) · x(1). The scan takes the first span whose p(i) · x(i) falls below
        ' it and uses p · L² / 8 with L = x / 1000. Example: p(1) = 8 and x(1) = 1000 give x1 =
        ' 7760. Then at x(2) = 1250, p = 6 is below 6.208, so Mp_Rd = 6 · 1.5625 / 8 · podzia ≈
        ' 1.17 · podzia.
        x1 = 0.97 * p(1) * x(1)
        For i = 2 To n_w
            If p(i) < x1 / x(i) Then
                Mp_Rd = p(i) * (x(i) / 1000) ^ 2 / 8 * podzia
                Exit For
            End If
        Next i
        Mp_Rd = Mp_Rd * 1.025
        ' If no span qualified, the For loop leaves i at n_w + 1; if the hit was the last span, i
        ' equals n_w. In both cases the result is replaced by the last entry's p · L² / 8 alone.
        ' With n_w = 1 the scan never runs and this case always applies.
        If i >= n_w Then
            Mp_Rd = p(n_w) * (x(n_w) / 1000) ^ 2 / 8
        End If

        '------------------ Mrd ------------------------------
        If Pozytyw Then
            ch = "p"
        Else : ch = "n"
        End If
        Nazwarob = "BPer" & Nr_plikuS & ch & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Wybr_t_nr - 1)
        Przewin(Ile_rek)
        For i = 1 To n_w
            Input(1, p(i))
        Next i
        FileClose(1)
        x1 = 0.97 * p(1) * x(1)
        For i = 2 To n_w
            If p(i) < x1 / x(i) Then
                M_Rd = p(i) * (x(i) / 1000) ^ 2 / 8 * podzia
                Exit For
            End If
        Next i
        M_Rd = M_Rd * 1.025
        If i >= n_w Then
            M_Rd = p(n_w) * (x(n_w) / 1000) ^ 2 / 8
        End If
    End Sub
    ''' <summary>
    ''' Checks the point loads of group |jj_f| at the positions held in BP_StatF for each span. When
    ''' S_all is 0, every position gets its moment, force and combined check lines. Otherwise the
    ''' worst position is searched over all spans and only that one is printed. The resistances come
    ''' from WartosciRd, called again for each span that has positions.
    ''' </summary>
    Private Sub Sily_Skupione()
        Dim Mymax(2) As Single
        Dim x1, x_prec, S_M, S_S As Single
        Dim liczl, lo, lk, ix1 As Integer
        Dim przerwa_u As Boolean
        ' Rd w punktach x: pretS_X[Np,i,j]
        ' obciążenia przyłożone gdzie podpory pretS[Np,i]= i j= nr podpory
        If S_all = 0 Then
            przerwa_u = True
            x_prec = -1.0
            ' pretS gives the number of positions on span j; spans with none are skipped. The
            ' Msgtxt(72) heading is written once, before the first span that has positions.
            For j As Integer = 1 To NL
                lo = BP_StatF.pretS(Math.Abs(jj_f), j)
                If lo > 0 Then
                    If przerwa_u Then
                        kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.8,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(72))
                        przerwa_u = False
                    End If
                    WartosciRd()
                    Mymax(2) = Mp_Rd : Mymax(1) = M_Rd
                    If Norma = 2010 Then
                        R1 = R_Rd
                    Else
                        R1 = R_wRd2022
                    End If
                    V1 = 1
                    For lk = 1 To lo  ' odczyt punktu p ze wsp S skupione
                        ' The position is multiplied by 1000 for the x label, printed as mm.
                        x1 = BP_StatF.pretS_X(Math.Abs(jj_f), lk, j) * 1000
                        S_S = BP_StatF.pretS_S(Math.Abs(jj_f), lk, j)
                        S_M = BP_StatF.pretS_M(Math.Abs(jj_f), lk, j)
                        ' Wsp. S jest inna od od już spr. x_prec= -1> wtedy dopiero to spr:
                        If Math.Abs(x1 - x_prec) < 0.01 Then Continue For
                        Akty += 4.5
                        ' Only a moment above 0.001 in size gets a moment check: positive against
                        ' M_Rd (Mymax(1)), negative against Mp_Rd (Mymax(2)). The force check F_Ed
                        ' / R_Rd is written in either case.
                        If Math.Abs(S_M) > 0.001 Then   ''''' z moment
                            ' The line starts at x = 1 when Jezyk is below 3 and at x = 6
                            ' otherwise.
                            If Jezyk < 3 Then
                                kan.WriteLine("3,1.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            Else
                                kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            End If
                            kan.WriteLine(Msgtxt(73) & " " & Msgtxt(74) & "  x=" & Format(x1, "0") + "mm  " + "|M")
                            IndexL("Ed")
                            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine("| / M")
                            IndexL("Rd")
                            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            If S_M > 0 Then
                                kan.WriteLine(" = " & Format(S_M, "##0.00") & " / " + Format(Mymax(1), "###0.00") & " = " + Format(Math.Abs(100 * Math.Abs(S_M) / Mymax(1)), "#0.0") & "%")
                                MaksWyk = Math.Max(MaksWyk, Math.Abs(S_M / Mymax(1)))
                            Else
                                kan.WriteLine(" = " & Format(S_M, "##0.00") & " / " + Format(Mymax(2), "###0.00") & " = " + Format(Math.Abs(100 * Math.Abs(S_M) / Mymax(2)), "#0.0") & "%")
                                MaksWyk = Math.Max(MaksWyk, Math.Abs(S_M / Mymax(2)))
                            End If
                            kan.WriteLine("3,@3.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        Else  ''''' bez momentu
                            If Jezyk < 3 Then
                                kan.WriteLine("3,1.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            Else
                                kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            End If
                            kan.WriteLine(Msgtxt(73) & " " & Msgtxt(74) & "  x=" & Format(x1, "0") + "mm")
                            kan.WriteLine("3,@3.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        End If
                        kan.WriteLine("F")
                        IndexL("Ed")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" / R")
                        IndexL("Rd")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(S_S, "##0.00") & " / " + Format(R_Rd, "###0.00") & " = " + Format(Math.Abs(100 * Math.Abs(S_S) / R_Rd), "#0.0") & "%")
                        MaksWyk = Math.Max(MaksWyk, Math.Abs(S_S / R_Rd))

                        ' wyniki jeżeli S_M > 0 
                        If Math.Abs(S_M) > 0.001 Then
                            Akty += 4.5
                            kan.WriteLine("3,16.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine("( |M")
                            IndexL("Ed")
                            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine("| / M")
                            IndexL("Rd")
                            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" + F")
                            IndexL("Ed")
                            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" / R")
                            IndexL("Rd")
                            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" ) / 1.25")
                            If S_M > 0 Then
                                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                                kan.WriteLine(" = " & Format((Math.Abs(100 * S_M) / Mymax(1) + Math.Abs(100 * S_S) / R_Rd) / 1.25, "#0.0") + "%")
                                MaksWyk = Math.Max(MaksWyk, ((Math.Abs(S_M) / Mymax(1) + Math.Abs(S_S) / R_Rd) / 1.25))
                            Else
                                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                                kan.WriteLine(" = " & Format((Math.Abs(100 * S_M) / Mymax(2) + Math.Abs(100 * S_S) / R_Rd) / 1.25, "#0.0") + "%")
                                MaksWyk = Math.Max(MaksWyk, ((Math.Abs(S_M) / Mymax(2) + Math.Abs(S_S) / R_Rd) / 1.25))
                            End If
                        End If
                        x_prec = x1
                    Next lk
                End If
            Next j
            Akty = Akty + 4.3
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''' S_all = 1 tylko największe wartości w Belce i w przedziale ''
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Else
            ' Search mode: each position is scored by its moment ratio, force ratio and combined
            ' ratio. liczl and ix1 keep the span and position index of the largest score.
            przerwa_u = True
            x_prec = -1.0
            MaksWyk_S = 0
            For j As Integer = 1 To NL
                lo = BP_StatF.pretS(Math.Abs(jj_f), j)
                If lo > 0 Then
                    WartosciRd()
                    Mymax(2) = Mp_Rd : Mymax(1) = M_Rd
                    If Norma = 2010 Then
                        R1 = R_Rd
                    Else
                        R1 = R_wRd2022
                    End If
                    V1 = 1
                    R1 = R_Rd
                    For lk = 1 To lo  ' odczyt punktu p ze wsp S skupione
                        x1 = BP_StatF.pretS_X(Math.Abs(jj_f), lk, j) * 1000
                        S_S = BP_StatF.pretS_S(Math.Abs(jj_f), lk, j)
                        S_M = BP_StatF.pretS_M(Math.Abs(jj_f), lk, j)
                        ' Wsp. S jest inna od od już spr. x_prec= -1> wtedy dopiero to spr:
                        If Math.Abs(x1 - x_prec) < 0.01 Then Continue For
                        ' Szukam Maks wyk
                        If Math.Abs(S_M) > 0.001 Then
                            If S_M > 0 Then
                                If Math.Abs(S_M / Mymax(1)) > MaksWyk_S Then
                                    MaksWyk_S = Math.Abs(S_M / Mymax(1))
                                    liczl = j : ix1 = lk
                                End If
                            Else
                                If Math.Abs(S_M / Mymax(2)) > MaksWyk_S Then
                                    MaksWyk_S = Math.Abs(S_M / Mymax(2))
                                    liczl = j : ix1 = lk
                                End If
                            End If
                        End If

                        ' In this mode the force ratio is taken against R1.
                        If Math.Abs(S_S / R1) > MaksWyk_S Then
                            MaksWyk_S = Math.Abs(S_S / R1)
                            liczl = j : ix1 = lk
                        End If

                        If Math.Abs(S_M) > 0.001 Then

                            If S_M > 0 Then
                                If (Math.Abs(S_M) / Mymax(1) + Math.Abs(S_S) / R1) / 1.25 > MaksWyk_S Then
                                    MaksWyk_S = ((Math.Abs(S_M) / Mymax(1) + Math.Abs(S_S) / R1) / 1.25)
                                    liczl = j : ix1 = lk
                                End If
                            Else
                                If (Math.Abs(S_M) / Mymax(2) + Math.Abs(S_S) / R1) / 1.25 > MaksWyk_S Then
                                    MaksWyk_S = ((Math.Abs(S_M) / Mymax(2) + Math.Abs(S_S) / R1) / 1.25)
                                    liczl = j : ix1 = lk
                                End If
                            End If
                        End If
                        x_prec = x1
                    Next lk
                End If
            Next j
            ' The worst point-load ratio is folded into the overall maximum before it is printed.
            MaksWyk = Math.Max(MaksWyk, MaksWyk_S)
            If liczl > 0 Then
                kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.8,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(72))

                ' The chosen position is read again from BP_StatF so that its check lines can be
                ' written.
                x1 = BP_StatF.pretS_X(Math.Abs(jj_f), ix1, liczl) * 1000
                S_S = BP_StatF.pretS_S(Math.Abs(jj_f), ix1, liczl)
                S_M = BP_StatF.pretS_M(Math.Abs(jj_f), ix1, liczl)

                Akty += 4.5
                If Math.Abs(S_M) > 0.001 Then
                    If Jezyk < 3 Then
                        kan.WriteLine("3,1.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    Else
                        kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    End If
                    kan.WriteLine(Msgtxt(73) & " " & Msgtxt(74) & "  x=" & Format(x1, "0") + "mm" + "     " + "|M")
                    IndexL("Ed")
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine("| / M")
                    IndexL("Rd")
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    If S_M > 0 Then
                        kan.WriteLine(" = " & Format(S_M, "##0.00") & " / " + Format(Mymax(1), "###0.00") & " = " + Format(Math.Abs(100 * Math.Abs(S_M) / Mymax(1)), "#0.0") & " %")
                    Else
                        kan.WriteLine(" = " & Format(S_M, "##0.00") & " / " + Format(Mymax(2), "###0.00") & " = " + Format(Math.Abs(100 * Math.Abs(S_M) / Mymax(2)), "#0.0") & " %")
                    End If
                    kan.WriteLine("3,@6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                Else
                    If Jezyk < 3 Then
                        kan.WriteLine("3,1.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    Else
                        kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    End If
                    kan.WriteLine(Msgtxt(73) & " " & Msgtxt(74) & "  x=" & Format(x1, "0") + "mm")
                    kan.WriteLine("3,@6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                End If
                kan.WriteLine("F")
                IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / R")
                IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" = " & Format(S_S, "##0.00") & " / " + Format(R1, "###0.00") & " = " + Format(Math.Abs(100 * Math.Abs(S_S) / R1), "#0.0") & "%")


                ' Szukam Maks wyk 
                If Math.Abs(S_M) > 0.001 Then
                    Akty += 4.5
                    kan.WriteLine("3,16.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine("( |M")
                    IndexL("Ed")
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine("| / M")
                    IndexL("Rd")
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" + F")
                    IndexL("Ed")
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" / R")
                    IndexL("Rd")
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" ) / 1.25")
                    If S_M > 0 Then
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format((Math.Abs(100 * S_M) / Mymax(1) + Math.Abs(100 * S_S) / R1) / 1.25, "#0.0") & "%")
                    Else
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format((Math.Abs(100 * S_M) / Mymax(2) + Math.Abs(100 * S_S) / R1) / 1.25, "#0.0") & "%")
                    End If
                End If
            End If
            Akty += 4.3
        End If

    End Sub

    ''' <summary>
    ''' Writes one check line for support Num. Warunek 1 is the reaction check (6.13), 2 the moment
    ''' check (6.7), and 3 the combined check (6.28c). It uses the R1, M1, oppo and Numer set by the
    ''' caller and moves Akty down 4.5.
    ''' </summary>
    Private Sub Warunki(ByVal Warunek As Integer, ByVal Num As Integer)     ' Num- nr podpory
        ' Warunek: 1- na siły; 2- momenty; 3- siła + moment
        Dim RxE As Single = 0
        Select Case Warunek
            Case 1       ' warunek na sily
                ' When the first support is type 3, MG_RE is read one index lower: support 2 reads
                ' MG_RE(1, 2).
                If TypPodp(1) = 3 Then
                    RxE = MG_RE(Num - 1, 2)
                Else
                    RxE = MG_RE(Num, 2)
                End If
                kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & " (6.13)        " + "R")
                IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / R")
                IndexL("Rd" & oppo)
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                ' Example: a reaction of 3.2 against R1 = 4.0 prints 80.0 %. A negative reaction
                ' prints Msgtxt(30) with its value instead of a ratio and leaves MaksWyk
                ' unchanged.
                If RxE >= 0 Then
                    kan.WriteLine(" = " & Format(RxE, "##0.00") & " / " + Format(R1, "###0.00") & " = " + Format(100 * RxE / R1, "#0.0") & "%")
                    MaksWyk = Math.Max(MaksWyk, RxE / R1)
                Else
                    kan.WriteLine("  " + Msgtxt(30) + " (R")
                    IndexL("Ed")
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" = " + Format(RxE, "###0.00") + " kN)")
                End If
                Akty += 4.5
            Case 2       ' warunek na momenty
                kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & " (6.7)          " + "|M")
                IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("| / M")
                IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                ' A negative support moment is checked by absolute value against M1; a zero or
                ' positive one against M_Rd.
                If MG_SW(Num, 5) < 0 Then
                    kan.WriteLine(" = " & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " + Format(M1, "###0.00") & " = " + Format(Math.Abs(100 * MG_SW(Num, 5) / M1), "#0.0") + " %")
                    MaksWyk = Math.Max(MaksWyk, Math.Abs(MG_SW(Num, 5)) / M1)
                Else
                    kan.WriteLine(" = " & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " + Format(M_Rd, "###0.00") & " = " + Format(Math.Abs(100 * MG_SW(Num, 5) / M_Rd), "#0.0") + " %")
                    MaksWyk = Math.Max(MaksWyk, MG_SW(Num, 5) / M_Rd)
                End If
                Akty += 4.5

            Case 3       ' warunek na momenty i siły
                If TypPodp(1) = 3 Then
                    RxE = MG_RE(Num - 1, 2)
                Else
                    RxE = MG_RE(Num, 2)
                End If
                kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & " (6.28c)      " + "(|M")
                IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("| / M")
                IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" + " + "R")
                IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / R")
                IndexL("Rd")
                ' A negative reaction ends the combined line with Msgtxt(30) and no number.
                If RxE < 0 Then  ' < 0 oznacza siłe poz.
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(") / 1.25  " + Msgtxt(30))
                Else
                    kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    If MG_SW(Num, 5) < 0 Then
                        kan.WriteLine(") / 1.25 = (" & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " + Format(M1, "###0.00") & " + " & Format(RxE, "##0.00") & " / " + Format(R1, "###0.00") + ") / 1.25 = ")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        ' Example: |M| 1.0 / M1 2.0 = 0.5 plus R 2.0 / R1 4.0 = 0.5 gives 1.0 /
                        ' 1.25 = 80.0 %.
                        kan.WriteLine(Format(100 * (Math.Abs(MG_SW(Num, 5)) / M1 + RxE / R1) / 1.25, "##0.0") + " %")
                        MaksWyk = Math.Max(MaksWyk, ((Math.Abs(MG_SW(Num, 5)) / M1 + RxE / R1) / 1.25))
                    Else
                        kan.WriteLine(") / 1.25 = (" & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " + Format(M_Rd, "###0.00") & " + " & Format(RxE, "##0.00") & " / " + Format(R1, "###0.00") + ") / 1.25 = ")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Format(100 * (Math.Abs(MG_SW(Num, 5)) / M_Rd + RxE / R1) / 1.25, "##0.0") + " %")
                        MaksWyk = Math.Max(MaksWyk, ((Math.Abs(MG_SW(Num, 5) / M_Rd) + RxE / R1) / 1.25))
                    End If
                End If
                Akty += 4.5
        End Select
    End Sub

    ''' <summary>
    ''' Only Warunek 30 writes anything. It is the combined check of the moment at support Num with
    ''' the reaction of support Num2 against M1 and R1, and it moves Akty down 4.5. Any other value
    ''' leaves the report and Akty untouched.
    ''' </summary>
    Private Sub KOTEK(ByVal Warunek As Integer, ByVal Num As Integer, ByVal Num2 As Integer)
        Dim num_rxq As Integer = 0
        Select Case Warunek
            Case 30
                kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & "(6.28c)      (|M")
                IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("| / M")
                IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" + R")
                IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / R")
                IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                ' The reaction index is one lower when the first support is type 3, as in Warunki.
                If TypPodp(1) = 3 Then
                    num_rxq = Num2 - 1
                Else : num_rxq = Num2
                End If
                kan.WriteLine(") / 1.25 = (" & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " + Format(M1, "###0.00") & " + " & Format(MG_RE(num_rxq, 2), "##0.00") & " / " + Format(R1, "###0.00") + ") / 1.25 = ")
                kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" " + Format(100 * (Math.Abs(MG_SW(Num, 5)) / M1 + MG_RE(num_rxq, 2) / R1) / 1.25, "##0.0") + " %")
                MaksWyk = Math.Max(MaksWyk, ((Math.Abs(MG_SW(Num, 5)) / M1 + MG_RE(num_rxq, 2) / R1) / 1.25))
                Akty += 4.5
        End Select
    End Sub

    ''' <summary>
    ''' Writes each span's largest and smallest deflection in mm. The ratios span / deflection are
    ''' shown as L/n: spans next to a type 3 support are kept apart from the others and marked with
    ''' Msgtxt(75).
    ''' </summary>
    Private Sub Wyniki_Ugie()
        Dim Strz1, strz2, docel, docel2 As Single
        Dim docel_m, docel_w As Single
        Dim ch As String
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,3.0,5.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(51))  ' "Ugięcia od obc. charakterystycznych ..."
        ' 10000 acts as the "none found" start value. docel and docel2 track downward and upward
        ' ratios of the other spans; docel_w and docel_m track those of the spans next to a type 3
        ' support.
        docel = 10000.0
        docel2 = 10000.0
        Akty += 6
        docel_w = 10000.0
        docel_m = 10000.0
        ch = " "

        ' When the first support is type 3, span 1–2 is written here, and ch gets the Msgtxt(75)
        ' note. The loop below then skips span 1, and span NL when the last support is type 3.
        If TypPodp(1) = 3 Then
            ch = "  (" & Msgtxt(75) & ")"
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("1 - 2" & "    max: " & Format(MG_UG(1, 1), "###0.0") & " mm")
            kan.WriteLine("3,60.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("min: " & Format(MG_UG(1, 2), "###0.0") & " mm")
            Akty += 4.3
            If MG_UG(1, 1) > 0.00001 Then
                ' Example: a span of 3000 with a deflection of 12 gives 250, printed as L/250.
                ' Int(x + 0.5) rounds to the nearest whole number.
                Strz1 = L(1) / MG_UG(1, 1)
                docel_w = Math.Min(docel_w, Strz1)
            End If
            If MG_UG(1, 2) < 0.00001 Then
                ' An upward deflection is negative, so its ratio is taken by absolute value.
                strz2 = Math.Abs(L(1) / MG_UG(1, 2))
                docel_m = Math.Min(docel_m, strz2)
            End If
        End If

        For j As Integer = 1 To NL
            If (j = 1 And ch <> " ") Or (j = NL And TypPodp(Ile_L + 1) = 3) Then Continue For
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(j & " - " & CStr(j + 1) & "    max: " & Format(MG_UG(j, 1), "###0.0") & " mm")
            If MG_UG(j, 1) > 0.00001 Then
                Strz1 = L(j) / MG_UG(j, 1)
                docel = Math.Min(docel, Strz1)
            End If
            kan.WriteLine("3,60.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("min: " & Format(MG_UG(j, 2), "###0.0") & " mm")
            If MG_UG(j, 2) < 0.00001 Then
                strz2 = Math.Abs(L(j) / MG_UG(j, 2))
                docel2 = Math.Min(docel2, strz2)
            End If
            Akty += 4.3
        Next j

        ' When the last support is type 3, span NL is written here. ch is set only after the loop,
        ' so it affects just the closing lines.
        If TypPodp(Ile_L + 1) = 3 Then  ' ew wybór obciążenia 
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Ile_L & " - " & CStr(Ile_L + 1) & "    max: " & Format(MG_UG(NL, 1), "###0.0") & " mm")
            kan.WriteLine("3,60.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("min: " & Format(MG_UG(NL, 2), "###0.0") & " mm")
            ch = "  (" & Msgtxt(75) & ")"
            Akty += 4.3
            If MG_UG(NL, 1) > 0.00001 Then
                Strz1 = L(NL) / MG_UG(NL, 1)
                docel_w = Math.Min(docel_w, Strz1)
            End If
            If MG_UG(NL, 2) < 0.00001 Then
                strz2 = Math.Abs(L(NL) / MG_UG(NL, 2))
                docel_m = Math.Min(docel_m, strz2)
            End If
        End If
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        ' The downward limit is always printed; it stays 10000 when no span had a positive
        ' deflection.
        kan.WriteLine(Msgtxt(52) & "   L/" & CStr(Int(docel + 0.5)))
        If Int(docel_w) < 10000 Then
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("  " & "(" & Msgtxt(75) & ")" & "   L/" & CStr(Int(docel_w + 0.5)) & "  (" & Msgtxt(76) & ")")
        Else
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(ch)
        End If
        Akty += 4.3
        ' The upward line is written only when some span gave a ratio. Otherwise only the separate
        ' span's upward ratio is printed, if one was found.
        If docel2 < 9999 Then
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(53) & "   L/ -" & CStr(Int(docel2 + 0.5)))
            If Int(docel_m) < 10000 Then
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("  " & "(" & Msgtxt(75) & ")" & "   L/ -" & CStr(Int(docel_m + 0.5)) & "  (" & Msgtxt(76) & ")")
            Else
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(ch)
            End If
            Akty += 4.3
        Else
            ' docMS = 9999 bez moment
            If Int(docel_m) < 10000 Then
                kan.WriteLine("3,5.0," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(53) & "   L/ -" & CStr(Int(docel_m + 0.5)) & "  (" & Msgtxt(76) & ")")
            End If
            Akty += 4.3
        End If
    End Sub

    ''' <summary>
    ''' Walks the supports in order: support 1, the intermediate supports 2 to Ile_L, then support
    ''' Ile_L+1. Before each Warunki call it sets Numer, R1, M1 and oppo. It reads WartosciRd's
    ''' results, so that must run first.
    ''' </summary>
    Private Sub Wyniki_Wyd()
        Numer = CStr(1)
        ' Type 1 gets a reaction check only: R_Rd under Norma 2010, otherwise R_wRd2022 with the
        ' prEN suffix. Type 2 gets reaction, moment and combined checks with R_Rd and Mp_Rd. Type
        ' 4 checks the reaction against R2_Rd. Type 3 and any other value get no check here.
        Select Case TypPodp(1)
            Case 1
                '  R_Rd  -(5.26)
                If Norma = 2010 Then
                    R1 = R_Rd
                    oppo = " "
                Else
                    R1 = R_wRd2022
                    oppo = prEN
                End If
                Warunki(1, 1)
            Case 2
                oppo = " "
                R1 = R_Rd
                Warunki(1, 1)
                M1 = Mp_Rd
                Warunki(2, 1)
                Warunki(3, 1)
            Case 3      ' wyłącznie momenty 
            Case 4
                oppo = " "
                R1 = R2_Rd
                Warunki(1, 1)
        End Select
        ' Intermediate supports use RB_Rd and Mp_Rd for all three checks. A single span has none.
        If Ile_L > 1 Then
            R1 = RB_Rd
            M1 = Mp_Rd
            oppo = " "
            For i = 2 To Ile_L
                Numer = CStr(i)
                Warunki(1, i)
                Warunki(2, i)
                Warunki(3, i)
            Next i
        End If
        ' The string goes back in as an index by implicit conversion: Ile_L = 3 gives "4", which
        ' reads TypPodp(4).
        Numer = CStr(Ile_L + 1)
        Select Case TypPodp(Numer)
            Case 1
                If Norma = 2010 Then
                    R1 = R_Rd
                    oppo = " "
                Else
                    R1 = R_wRd2022
                    oppo = prEN
                End If
                Warunki(1, Numer)
            Case 2
                oppo = " "
                R1 = R_Rd
                Warunki(1, Numer)
                M1 = Mp_Rd
                Warunki(2, Numer)
                Warunki(3, Numer)
            Case 3      ' wyłącznie momenty 
            Case 4
                oppo = " "
                R1 = R2_Rd
                Warunki(1, Numer)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the whole report through kan, then closes it, so the helper must run only after this
    ''' returns. Glowka comes first, and Akty starts at 24. WartosciRd must come before Wyniki_Wyd,
    ''' MomentyTAKP and Sily_Skupione, which read its resistances. The overall maximum is printed
    ''' only after all three have raised MaksWyk.
    ''' </summary>
    Private Sub Zapis_WP_dlaW98()
        Dim h, l As Single
        Dim x1, x2, x3 As Single
        Glowka()
        Akty = 24   ' wstepnie 
        Rep_danych()
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(29))
        Akty = Akty + 2.5
        ' Node table geometry. NP = 3 puts the right border at 16 + 33 + 3 = 52, with column lines
        ' at 19, 30 and 41. Horizontal lines are drawn at Akty, +6, +12 and +18. Labels sit at
        ' rows x2 and x3, and the codes row sits at h.
        x1 = 16 + NP * 11 + 3
        x2 = Akty + 4
        x3 = x2 + 6
        h = x3 + 6
        kan.WriteLine("1,3." & "," & NaszFor(Akty, "##0.0") & ",0")
        kan.WriteLine("1," & NaszFor(x1, "###0.0") & "," & NaszFor(Akty, "##0.0") & ",1")
        kan.WriteLine("1,3." & "," & NaszFor(Akty + 6, "##0.0") & ",0")
        kan.WriteLine("1," & NaszFor(x1, "###0.0") & "," & NaszFor(Akty + 6, "##0.0") & ",1")
        kan.WriteLine("1,3." & "," & NaszFor(Akty + 12, "##0.0") & ",0")
        kan.WriteLine("1," & NaszFor(x1, "###0.0") & "," & NaszFor(Akty + 12, "##0.0") & ",1")
        kan.WriteLine("1,3." & "," & NaszFor(Akty + 18, "##0.0") & ",0")
        kan.WriteLine("1," & NaszFor(x1, "###0.0") & "," & NaszFor(Akty + 18, "##0.0") & ",1")


        kan.WriteLine("1,3." & "," & NaszFor(Akty, "##0.0") & ",0")
        kan.WriteLine("1,3." & "," & NaszFor(Akty + 18, "##0.0") & ",1")
        kan.WriteLine("3,5.," & NaszFor(x2, "##0.0") & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
        kan.WriteLine("węzeł:")
        kan.WriteLine("3,5.," & NaszFor(x3, "##0.0") & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
        kan.WriteLine("x =")
        kan.WriteLine("3,5.," & NaszFor(h, "##0.0") & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
        kan.WriteLine("Kod")

        ' For each node: a column line at 19 + 11i, the node number at 23 + 11i, and Int(1000 ·
        ' Wspol_W(i)) at 20 + 11i. Int truncates, so 1.2345 prints as 1234. Wspol_W is zero-based,
        ' but the nodes are numbered from 1.
        For i = 0 To NP - 1
            l = 19 + i * 11
            kan.WriteLine("1," & NaszFor(l, "###0.0") & "," & NaszFor(Akty, "##0.0") & ",0")
            kan.WriteLine("1," & NaszFor(l, "###0.0") & "," & NaszFor(Akty + 18, "##0.0") & ",1")
            l = l + 4
            kan.WriteLine("3," & NaszFor(l, "##") & "," & NaszFor(x2, "##0.0") & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
            kan.WriteLine(i + 1)
            kan.WriteLine("3," & NaszFor(l - 3, "##") & "," & NaszFor(x3, "##0.0") & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
            kan.WriteLine(Int(1000 * Wspol_W(i)))
        Next i
        ' The codes row is written at h, which is Akty + 16.
        KodyWP(1, NP, h)
        kan.WriteLine("1," & NaszFor(x1, "###0.0") & "," & NaszFor(Akty, "##0.0") & ",0")
        kan.WriteLine("1," & NaszFor(x1, "###0.0") & "," & NaszFor(Akty + 18, "##0.0") & ",1")
        ' Wyniki
        Akty += 24
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,3.0,5.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(19))
        Akty += 6
        WartosciRd()
        Wyniki_Wyd()
        Akty = Akty + 1.5

        MomentyTAKP()

        Akty = Akty + 5
        ' siły skupione, only when there are point loads
        If Ile_Pc > 0 Then Sily_Skupione()
        ' Example: MaksWyk 0.934 prints as 93.4 %.
        kan.WriteLine("3,50.," & NaszFor(Akty + 0.5, "##0.0") & ",1,1.8,3.6,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(50) & "  " & Format(100 * MaksWyk, "###0.0") & " %")
        Akty += 5
        Wyniki_Ugie()
        Nozka()
        kan.Close()

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Saves the configuration and sets Tryb_powrotu to 5 and Kontynuacja to False before closing.
    ''' tbWroc leaves both as they were.
    ''' </summary>
    Private Sub tbExit_Click(sender As System.Object, e As System.EventArgs) Handles tbExit.Click
        Zapisz_B7cfg()
        Tryb_powrotu = 5
        Kontynuacja = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' The control file gets mode 1, then the report is rebuilt in print layout and the helper
    ''' runs, waiting until it exits. Zapis_WP_dlaW98 does not touch W_KK.txt, so writing it first
    ''' is safe. The preview is not refreshed, and DrukKK stays 2 until tbKoment resets it.
    ''' </summary>
    Private Sub tbPrintW_Click(sender As System.Object, e As System.EventArgs) Handles tbPrintW.Click
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "1, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbNewLine)
        FileClose(1)
        DrukKK = 2
        Zapis_WP_dlaW98()
        Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True)

    End Sub

    ''' <summary>
    ''' Example: Value 100 puts Picture2's top at −50; Value 0 puts it at 50, just below the
    ''' toolbar.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        Picture2.Top = -VScrollBar1.Value + 50
    End Sub

    ''' <summary>
    ''' Same steps as tbPrintW, with mode −1 in the control file.
    ''' </summary>
    Private Sub tbPrint_Click(sender As System.Object, e As System.EventArgs) Handles tbPrint.Click

        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-1, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbNewLine)
        FileClose(1)
        DrukKK = 2
        Zapis_WP_dlaW98()
        Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True)
    End Sub

    ''' <summary>
    ''' Saves the configuration and closes; Tryb_powrotu keeps the 0 set in Load.
    ''' </summary>
    Private Sub tbWroc_Click(sender As System.Object, e As System.EventArgs) Handles tbWroc.Click
        Zapisz_B7cfg()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the helper with mode 2 without rebuilding the report, so it works on the last build.
    ''' After a print, that build is the print layout.
    ''' </summary>
    Private Sub tbEMF_Click(sender As System.Object, e As System.EventArgs) Handles tbEMF.Click
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "2, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbNewLine)
        FileClose(1)
        Shell(Chr(34) & Application.StartupPath & "\W98_prt.exe" & Chr(34) & "  " & Chr(34) & Application.StartupPath & "\W_KK.txt" & Chr(34), AppWinStyle.Hide, True)
    End Sub

    ''' <summary>
    ''' Writes the support description block used under Norma 2022: the support kind chosen by
    ''' Podpar and its Categ, then t_supp, bz, l_sb, l_bl and l_end as they apply. Each line moves
    ''' Akty down 4.5.
    ''' </summary>
    Private Sub Opis_podp()
        Dim co As String
        Dim ckn(14) As String
        Dim supp, txt1, txt2, txt3, txt4, txt5, res3 As String
        txt4 = Msgtxt(89)
        txt5 = Msgtxt(90)
        ' Only indexes 3, 4 and 11 to 14 of ckn are filled, so Podpar picks one of these.
        ckn(11) = Msgtxt(91) ' "inaczej"
        ckn(12) = Msgtxt(92) ' "dwa brzegi podparte na podporach suwliwych lub nieprzesuwnych"
        ckn(13) = Msgtxt(93) ' "jeden koniec w poziomie zamocowany a drugi swobodny"
        ckn(14) = Msgtxt(94) ' "jeden koniec w pionie zamocowany a drugi swobodny"
        ckn(3) = Msgtxt(85) ' "jeden brzeg podparty(suwliwe) ,a drugi zamocowany sztywno"
        ckn(4) = Msgtxt(86) ' "jeden brzeg podparty(suwliwe) ,a drugi, swobodny"
        txt1 = Msgtxt(95) & " " ' "Kryterium podparcia" 
        supp = Msgtxt(81) & " "
        txt2 = Msgtxt(96) & " " ' "Podparcie wewnętrzne" 
        txt3 = Msgtxt(83) & " " ' "Wspornik" 
        res3 = Msgtxt(84) & " b = "
        ' Kategorie phi
        Akty = Akty + 4.5
        co = txt5 & ckn(Podpar) & ", " & txt4 & Format(Categ, " #")

        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(co)

        ' t_supp is written only for Podpar 12 and 13, and bz for 12 to 14. The three lengths that
        ' follow are always written.
        Select Case Podpar
            Case 12, 13
                co = "  " & txt3 + "t"
                Akty = Akty + 4.5
                kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(co)
                IndexL("supp")
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" =" & NaszFor(t_supp, "#0.00") & " mm")

        End Select
        Select Case Podpar
            Case 12 To 14
                co = "  " & res3 & NaszFor(bz, "##0.0") & " mm"
                Akty = Akty + 4.5
                kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(co)
        End Select
        co = "  " & txt1 & " l"
        Akty = Akty + 4.5
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(co)
        IndexL("sb")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(" =" & Format(l_sb, "##0") & " mm")
        co = "  " & txt2 & " l"
        Akty = Akty + 4.5
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(co)
        IndexL("bl")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(" =" & Format(l_bl, "##0") & " mm")
        co = "  " & supp & " l"
        Akty = Akty + 4.5
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(co)
        IndexL("end")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(" =" & Format(l_end, "##0") & " mm")

    End Sub

End Class
