Partial Public Class BP7_Wyniki2
    Inherits Form

    ''' <summary>
    ''' Writes the input-data part of the report in a fixed order: title, spans, Z values, b,
    ''' moments of inertia, distributed loads, diagrams, point loads and the final chart. Akty is
    ''' the running vertical position that every command line embeds; each row moves it down, and
    ''' the value it holds on exit is where the next section starts. Every "3,..." line is followed
    ''' by the text it applies to, and every "5,..." line is followed by an image path.
    ''' </summary>
    Private Sub Rep_danych()
        Dim LewyTop As Single
        Dim Pierwsz As Single
        Dim etyk As String
        Dim Za_d As Single
        Dim of_gr As Boolean
        Dim jest_J As Boolean
        Dim jest_Zad As Boolean
        of_gr = False
        jest_J = False
        ' of_gr and jest_J start False and become True only when the scans below find a matching
        ' span, so the sections they guard are skipped by default.
        jest_Zad = True 'na razie zawsze

        'nazwisko projektanta
        If Jezyk = 2 Then kan.WriteLine("8,1")

        ' The heading takes Msgtxt(0) at the current Akty, and the next lines move down from
        ' there.
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,3.0,5.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(0))
        Akty += 5

        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.9,4.0,1.,0.,0,0,0,700,5")
        kan.WriteLine(Ident & "  t = " & IdentGr & " mm")
        kan.WriteLine("3,100.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        ' Pozytyw picks which of the two messages, Msgtxt(2) or Msgtxt(3), follows Msgtxt(1) on
        ' the same row as the identifier.
        If Pozytyw Then
            kan.WriteLine(Msgtxt(1) & ": " & Msgtxt(2))
        Else
            kan.WriteLine(Msgtxt(1) & ": " & Msgtxt(3))
        End If

        Akty = Akty + 4.5
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(4))
        Akty = Akty + 4.3

        ' All span entries share one row, 21 units apart: for example, span 3 starts at 5 + 21*2 =
        ' 47.
        For i = 1 To Ile_L
            LewyTop = 5 + 21 * (i - 1)
            kan.WriteLine("3," & NaszFor(LewyTop, "##0.0") & "," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("L")
            ' Format with an empty pattern gives the plain index, so span 2 gets the subscript
            ' "2". The command with empty position fields that follows joins the " = value" text
            ' to the same entry.
            IndexL(Format(i, ""))
            kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
            ' The "###00" pattern always shows at least two digits, so 5 prints as "05".
            kan.WriteLine(" = " & Format(L(i), "###00"))
        Next i
        ' Za_d keeps the row of the span entries, so the OznZ image below lines up with that row
        ' rather than with the later Akty.
        Za_d = Akty
        Akty = Akty + 4.3
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(5) & " = " & CStr(TotalL1) & " mm")
        If Norma = 2022 Then
            Opis_podp()
        End If
        '-------------------------------------------------------- tu napisy do zadan przy podatnych
        Akty = Akty + 4.5
        ' The scan starts at span 2 and stops at the first positive DoW2Z. Span 1 never switches
        ' this section on.
        For i = 2 To Ile_L
            If DoW2Z(i) > 0 Then
                of_gr = True
                Exit For
            End If
        Next i
        If of_gr Then
            ' The image is placed one unit below Za_d, the saved span row, at a fixed horizontal
            ' position of 151.
            kan.WriteLine("5,151.," & NaszFor(Za_d + 1, "##0.0") & ",24.8,10.8")
            kan.WriteLine(Application.StartupPath & "\OznZ.bmp")
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(7))
            Akty = Akty + 4.3
            j = 0
            ' Spans with a positive Zakl_LP(1, i) get a full row of their own with an L and a P
            ' entry. The other spans with a positive DoW2Z share rows as "2*Z" entries.
            For i = 2 To 8
                If DoW2Z(i) > 0 Then
                    If Zakl_LP(1, i) > 0 Then 'postet w przel
                        LewyTop = 5
                        ' If 2*Z entries already partly fill the current row, the L/P pair starts
                        ' on a new row.
                        If j > 0 Then Akty = Akty + 4.3
                        kan.WriteLine("3," & NaszFor(LewyTop, "##0.0") & "," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" Z")
                        IndexL(Format(i, "") & "L")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & NaszFor(Zakl_LP(1, i), "0"))
                        LewyTop = 25
                        kan.WriteLine("3," & NaszFor(LewyTop, "##0.0") & "," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" Z")
                        IndexL(Format(i, "") & "P")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & NaszFor(Zakl_LP(2, i), "0"))
                        ' Resetting j and moving Akty down means an entry after an L/P pair starts
                        ' at column 5 on a fresh row.
                        j = 0
                        LewyTop = 5
                        Akty = Akty + 4.3
                    Else
                        ' Shared entries are 24 units apart, at 5, 29, 53, 77, 101 and 125.
                        LewyTop = 5 + 24 * j
                        kan.WriteLine("3," & NaszFor(LewyTop, "##0.0") & "," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine("2*Z")
                        IndexL(Format(i, ""))
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        ' DoW2Z is multiplied by 1000 and printed with no decimals: for example,
                        ' 0.012 prints as "2*12".
                        kan.WriteLine(" = 2*" & NaszFor(1000 * DoW2Z(i), "0"))
                        j += 1
                    End If
                    ' After six shared entries the row is full, so the next one wraps to column 5
                    ' on a new row.
                    If j = 6 Then
                        j = 0
                        Akty = Akty + 4.3
                    End If
                End If
            Next i
            Akty = Akty + 4.3
        End If
        ' This b row is written only when there is more than one span.
        If Ile_L > 1 Then 'b
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(6) & " = " & CStr(b))
            Akty = Akty + 4.3
        End If
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(9) & " J")
        IndexL("y")
        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
        ' The value shown is Jk at index Wybr_t_nr, with two decimals. IndexG("4") and "/m" then
        ' follow on the same row.
        kan.WriteLine(" = " & Format(Jk(Wybr_t_nr), "###0.00") & " cm")

        IndexG("4")
        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("/m")

        Akty = Akty + 4.3
        ' jest_J becomes True as soon as any span has a TypPrzes other than 1. If every span is
        ' type 1, the per-span list is skipped.
        For i = 1 To Ile_L 'poszukiwanie powłok
            If TypPrzes(i) <> 1 Then
                jest_J = True
                Exit For
            End If
        Next i
        If jest_J Then
            'Falda:
            'J(x)
            'Falda(r):
            'J(x,nr_plus) = J(k)  reduced concrete
            'Falda(r):
            'J(x,nr_doda) = J(k) + J(a1)  maximum compresive concrete
            'Falda(r):
            'J(x,nr_plus,nr_doda) = J(k) + J(a1) minimum compresive concrete
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(10))
            Akty = Akty + 4.3
            j = 0
            For i = 1 To Ile_L
                ' Type 1 writes nothing, and neither does any type other than 2, 3 or 5. Only
                ' written entries advance j, so skipped spans leave no gaps in the row.
                Select Case TypPrzes(i)
                    Case 1

                    Case 2
                        LewyTop = 5 + 24 * j
                        kan.WriteLine("3," & NaszFor(LewyTop, "##0.0") & "," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine("J")
                        IndexL("y" & Format(i, ""))
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(Jk(Nr_plus(i)), "###0.00"))
                        j += 1
                    Case 3
                        LewyTop = 5 + 24 * j
                        kan.WriteLine("3," & NaszFor(LewyTop, "##0.0") & "," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine("J")
                        IndexL("y" & Format(i, ""))
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        ' Type 3 adds Jk(Wybr_t_nr), the value printed above, to Jk(Nr_doda(i)).
                        ' Type 5 adds Jk(Nr_plus(i)) instead.
                        kan.WriteLine(" = " & Format(Jk(Nr_doda(i)) + Jk(Wybr_t_nr), "###0.00"))
                        j += 1
                    Case 5
                        LewyTop = 5 + 24 * j
                        kan.WriteLine("3," & NaszFor(LewyTop, "##0.0") & "," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine("J")
                        IndexL("y" & Format(i, ""))
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(Jk(Nr_doda(i)) + Jk(Nr_plus(i)), "###0.00"))
                        j += 1
                End Select
                ' This list allows seven entries per row, one more than the Z list, so the last
                ' column sits at 5 + 24*6 = 149.
                If j = 7 Then
                    j = 0
                    Akty = Akty + 4.3
                End If
            Next i
            Akty = Akty + 4.3
        End If
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(8))
        ' The closing bracket is part of the format pattern, so a GammaCwla of 1.35 prints as "
        ' 1.35 )". Uw_cwl also enlarges the Loads image height below.
        If Uw_cwl > 0 Then
            kan.WriteLine("3,,,1,1.5,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("   (" & Msgtxt(16) & Format(GammaCwla, " 0.00 )"))
        End If
        Akty = Akty + 4.3
        ' The column headers sit at 20, 45, 70, 95 and 120. The value columns below are offset
        ' slightly from these.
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

        Akty = Akty + 4.3
        kan.WriteLine("3,16.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("[kN/m2]")
        kan.WriteLine("3,41.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("[kN/m2]")
        kan.WriteLine("3,67.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("[mm]")
        kan.WriteLine("3,93.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        kan.WriteLine("[mm]")
        Akty = Akty + 4.3
        For i = 1 To Ile_qc
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            ' The first column holds the load's sequence number i, not a stored value.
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
            Akty = Akty + 4.3
        Next
        ' The image height grows with each distributed load and with Uw_cwl. For example, Uw_cwl =
        ' 1 and Ile_qc = 2 give 1.3 + 3.2 + 13.2 = 17.7, and Akty then moves on by 19.7.
        Pierwsz = 1.3 + Uw_cwl * 3.2 + Ile_qc * 6.6
        ' "16" is written before an image group and "17" after it. The same pair wraps the Wykres
        ' image at the end.
        kan.WriteLine("16")

        kan.WriteLine("5,0.1," & NaszFor(Akty, "##0.0") & ",178.0," & Format(Pierwsz, "##0.0"))
        kan.WriteLine(Application.StartupPath & "\Loads.bmp")
        Akty = Akty + Pierwsz + 2
        kan.WriteLine("17")

        kan.WriteLine("5,0.1," & NaszFor(Akty, "##0.0") & ",176.0,16.0")
        kan.WriteLine(Application.StartupPath & "\Belka.bmp")

        ' The Belka image is 16 high, so Akty moves by exactly that amount. After the 5-high Wezly
        ' image it moves by 10, leaving a gap.
        Akty = Akty + 16
        kan.WriteLine("5,0.1," & NaszFor(Akty, "##0.0") & ",176.0,5.0")
        kan.WriteLine(Application.StartupPath & "\Wezly.bmp")

        Akty = Akty + 10
        ' The whole point-load block, including its header, is written only when Ile_Pc is
        ' positive.
        If Ile_Pc > 0 Then
            Akty = Akty + 4
            kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",2,2.5,4.8,1.,0.,0,0,0,700,5")

            etyk = Msgtxt(19) & " " & Msgtxt(69) & " " & Math.Abs(jj_f)
            kan.WriteLine(etyk)
            ' The falda_skr check uses the same absolute jj_f value as the header, and when it
            ' passes it adds the Msgtxt(71) note.
            If falda_skr(Math.Abs(jj_f)) Then
                kan.WriteLine("3,@3.," & NaszFor(Akty, "##0.0") & ",2,2.0,3.8,1.,0.,0,0,0,700,5")
                etyk = " (" & Msgtxt(71) & ")"
                kan.WriteLine(etyk)
            End If

            Akty = Akty + 5
            kan.WriteLine("5,0.1," & NaszFor(Akty, "##0.0") & ",176.0,5.0")
            kan.WriteLine(Application.StartupPath & "\Sily.bmp")
            Akty = Akty + 10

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

            kan.WriteLine("5,135.," & NaszFor(Akty, "##0.0") & ",30.," & NaszFor(15, "##0.0"))
            ' This image is read from the P2S folder, unlike the others, which come from
            ' Application.StartupPath.
            kan.WriteLine(P2S & "\PZGrys1.bmp")

            Akty = Akty + 4.5
            kan.WriteLine("3,7.5," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("[kN]")
            kan.WriteLine("3,37.5," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("[kN]")
            kan.WriteLine("3,68.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine("[mm]")
            kan.WriteLine("3,120.," & NaszFor(Akty, "##0.0") & ",1,1.5,3.1,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(69))
            Akty = Akty + 4.1
            For i = 1 To Ile_Pc
                ' Only point loads whose fifth field equals the absolute value of jj_f are listed.
                ' Akty moves only for listed rows, so if none match, just the headers appear.
                If obc_P(5, i) = Math.Abs(jj_f) Then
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
                    Akty = Akty + 4
                End If
            Next i
            Akty = Akty + 4
        End If
        kan.WriteLine("16")
        If DrukKK = 2 Then
            ' When DrukKK is 2 and Akty is past 170, the position jumps to 335 and a blank text is
            ' written there. The chart is then placed at 335 rather than straight below the loads.
            If Akty > 170 Then
                Akty = 335
                kan.WriteLine("3,16.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" ")
            End If
        End If

        kan.WriteLine("5,0.1," & NaszFor(Akty, "##0.0") & ",176.0,40")
        kan.WriteLine(Application.StartupPath & "\Wykres.bmp")
        kan.WriteLine("17")
        ' Akty moves by 50, which is the 40-high chart plus 10. The caller continues from this
        ' value.
        Akty = Akty + 50
    End Sub
End Class
