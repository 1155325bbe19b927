Option Explicit On

Partial Public Class BP7_Wyniki2
    Inherits Form

    ''' <summary>
    ''' Writes the deflection part of the report: a heading, then a max and a min row for each span,
    ''' then summary lines giving the worst span-to-deflection ratio. The smallest L/deflection
    ''' governs, so each ratio is folded in with Math.Min. End pieces at type 3 supports are
    ''' gathered in L_UGIm and L_UGIm_a, apart from the inner spans in L_UGI and L_UGI_a, and are
    ''' printed with Msgtxt(76). Each text row is preceded by a control line carrying the current
    ''' Akty, and Akty is advanced after each row.
    ''' </summary>
    Private Sub Wyniki_Ugie()
        ' The heading control line uses a larger size set than the rows below, and Akty moves by 6
        ' afterwards instead of the 4.3 used per row.
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,3.0,5.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(51))                   ' Ugięcia dźwigarów
        ' 100000 means no ratio yet. A limit stays at this value when no span has a usable
        ' deflection, and the summary lines test against it to choose between printing L/n and
        ' printing a label alone.
        Dim L_UGI As Single = 100000, L_UGI_a As Single = 100000
        Akty = Akty + 6!
        Dim x1 As Single, x2 As Single
        ' The same sentinel applies to the end pieces. The _a variants hold ratios taken from the
        ' min deflection column MG_UG(,2), as absolute values.
        Dim L_UGIm As Single = 100000, L_UGIm_a As Single = 100000
        ' Lit stays a single space unless a type 3 support exists at either end. In that case it
        ' becomes the parenthesised Msgtxt(75) and is printed in the summary where no end-piece
        ' ratio is available.
        Dim Lit As String = " ", Lit1 As String

        ' ------------------- dźwigarek - początkowy ---------------------------
        If TypPodp(1) = 3 Then
            Lit = "  (" + Msgtxt(75) + ")"           ' Pomijamy przeguby
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("1 - 2    max: " & Format(MG_UG(1, 1), "###0.0") & " mm")
            kan.WriteLine("3,60.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("min: " & Format(MG_UG(1, 2), "###0.0") & " mm")
            Akty = Akty + 4.3
            ' A ratio is taken only for a max deflection above 0.00001, which avoids dividing by
            ' zero. For example, L(1)=3000 and MG_UG(1,1)=7.5 give 400, later written as L/400.
            If MG_UG(1, 1) > 0.00001 Then x1 = L(1) / MG_UG(1, 1) : L_UGIm = Math.Min(L_UGIm, x1)
            ' The min deflection counts when it is below 0.00001 but not exactly zero, so negative
            ' values qualify. Math.Abs makes the ratio positive: L=3000 with -2.0 gives 1500.
            If MG_UG(1, 2) < 0.00001 And MG_UG(1, 2) <> 0.0! Then x2 = Math.Abs(L(1) / MG_UG(1, 2)) : L_UGIm_a = Math.Min(L_UGIm_a, x2)
        End If

        ' ----------------------- dźwigarek - pośrednie
        For i = 1 To NL
            ' Rows with ML(i) of zero or less are skipped entirely: nothing is written, no ratio
            ' is taken and Akty does not move. ML(i) maps row i to its length index in L.
            If ML(i) > 0 Then
                j = ML(i)
                kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(i & " - " & i + 1 & "    max: " & Format(MG_UG(i, 1), "###0.0") & " mm")
                ' The length comes from L(ML(i)), while the deflection is indexed by i itself.
                If MG_UG(i, 1) > 0.00001 Then x1 = L(ML(i)) / MG_UG(i, 1) : L_UGI = Math.Min(L_UGI, x1)
                kan.WriteLine("3,60.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("min: " & Format(MG_UG(i, 2), "###0.0") & " mm")
                If MG_UG(i, 2) < 0.00001 Then x2 = Math.Abs(L(ML(i)) / MG_UG(i, 2)) : L_UGI_a = Math.Min(L_UGI_a, x2)
                Akty = Akty + 4.3
            End If
        Next i

        ' -------------------- dźwigarek - końcowe
        If TypPodp(Ile_L + 1) = 3 Then
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Ile_L & " - " & Ile_L + 1 & "    max: " & Format(MG_UG(NL, 1), "###0.0") & " mm")
            kan.WriteLine("3,60.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine("min: " & Format(MG_UG(NL, 2), "###0.0") & " mm")
            Lit = "  (" + Msgtxt(75) + ")"           ' Pomijamy przeguby
            Akty = Akty + 4.3
            ' The end-piece ratio uses L(Ile_L) and goes to L_UGIm rather than L_UGI, so it is
            ' reported on its own line with Msgtxt(76).
            If MG_UG(NL, 1) > 0.00001 Then x1 = L(Ile_L) / MG_UG(NL, 1) : L_UGIm = Math.Min(L_UGIm, x1)
            If MG_UG(NL, 2) < 0.00001 And MG_UG(NL, 2) <> 0.0! Then x2 = Math.Abs(L(Ile_L) / MG_UG(NL, 2)) : L_UGIm_a = Math.Min(L_UGIm_a, x2)
        End If

        ' ----------------------------- Wartości ugięcia maksymalnego
        kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        ' Int(x + 0.5) rounds the ratio to the nearest whole number, so 399.6 prints as L/400.
        If L_UGI < 100000! Then
            kan.WriteLine(Msgtxt(52) + "   L/" & Int(L_UGI + 0.5))
            ' Lit1 prefixes the end-piece ratio on the following line. When no inner-span ratio
            ' was found it is blank, so the end-piece ratio appears without the Msgtxt(75) label.
            Lit1 = "  (" + Msgtxt(75) + ")"
        Else
            kan.WriteLine(Msgtxt(52))
            Lit1 = "  "
        End If
        ' When no end piece gave a ratio, the second line shows Lit, which is a single space
        ' unless an end support of type 3 exists.
        If Int(L_UGIm) < 100000! Then
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Lit1 + "   L/" & Int(L_UGIm + 0.5) & "  (" + Msgtxt(76) + ")")
        Else
            kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Lit)
        End If
        Akty = Akty + 4.3
        ' In the min deflection summary, inner-span ratios print a minus sign after L/. Akty
        ' advances 4.3 in both branches, so one row is reserved whether or not anything is
        ' printed.
        If L_UGI_a < 100000! Then   ' -----------------------------------------------
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
            kan.WriteLine(Msgtxt(53) + "   L/ -" & Int(L_UGI_a + 0.5))
            If Int(L_UGIm_a) < 100000! Then
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("  (" + Msgtxt(75) + ")   L/ -" & Int(L_UGIm_a + 0.5) & "  (" + Msgtxt(76) + ")")
            Else
                kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Lit)
            End If
            Akty = Akty + 4.3
        Else
            ' With no inner-span min ratio, only the end-piece min ratio is printed, and only if
            ' one exists.
            If Int(L_UGIm_a) < 100000! Then
                kan.WriteLine("3,5.0," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(53) + "   L/ -" & Int(L_UGIm_a + 0.5) & "  (" + Msgtxt(76) + ")")
            End If
            Akty = Akty + 4.3
        End If
    End Sub

    ''' <summary>
    ''' Writes the bending check for each span with ML(i) &gt; 0 as one formula row: M Ed / M Rd =
    ''' design / resistance = percentage, after which Akty moves by 4.3. TypPrzes(j) chooses how the
    ''' resistance is obtained, and the sign of MG_MP(i) chooses between the M_ and Mp_ resistance
    ''' variants. Every ratio is folded into MaksWyk.
    ''' </summary>
    Private Sub Wyniki_MPrz()
        For i As Integer = 1 To NL
            If ML(i) > 0 Then
                j = ML(i)

                Select Case TypPrzes(j)
                        ' -------------------------------------------     wspornik
                    Case 1
                    ' For type 1, both resistance values are read after WartosciRd.
                    WartosciRd()
                    kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    ' A positive design moment is checked against M_Rd. A zero or negative moment
                    ' uses Mp_Rd and prints the absolute value between vertical bars. For example,
                    ' MG_MP = -45.2 and Mp_Rd = 60 give 45.2 / 60 = 0.753, printed as 75.3 %.
                    If MG_MP(i) > 0 Then
                        kan.WriteLine(i & " - " & i + 1 & " (6.7)       M")
                        ' The formula text is split around IndexL calls, and each piece is
                        ' followed by a fresh control line at the same Akty, so all pieces
                        ' continue the same row.
                        IndexL("Ed")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" / M")
                        IndexL("Rd")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(Math.Abs(MG_MP(i)), "###0.00") & " / " & Format(M_Rd, "###0.00"))
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(100 * Math.Abs(MG_MP(i) / M_Rd), "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, Math.Abs(MG_MP(i) / M_Rd))
                    Else        ' -------------------------------------- wartosc bezwzgledna
                        kan.WriteLine(i & " - " & i + 1 & " (6.7)       |M")
                        IndexL("Ed")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine("|")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" / M")
                        IndexL("Rd")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(Math.Abs(MG_MP(i)), "###0.00") & " / " & Format(Mp_Rd, "###0.00"))
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(100 * Math.Abs(MG_MP(i) / Mp_Rd), "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, Math.Abs(MG_MP(i) / Mp_Rd))
                    End If
                        ' ----------------------------------------------- wysun Ī
                    Case 2
                    ' For type 2, the resistance comes from WartosciWz for section Nr_plus(j)
                    ' alone.
                    WartosciWz(Nr_plus(j))
                    kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    If MG_MP(i) > 0 Then
                        kan.WriteLine(i & " - " & i + 1 & " (6.7)      M")
                        IndexL("Ed")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" / M")
                        IndexL("Rd")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(Math.Abs(MG_MP(i)), "###0.00") & " / " & Format(M_Rdw, "###0.00"))
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        ' MaksWyk receives the same ratio that is printed, without the factor of
                        ' 100.
                        kan.WriteLine(" = " & Format(100 * Math.Abs(MG_MP(i)) / M_Rdw, "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, Math.Abs(MG_MP(i)) / M_Rdw)
                    Else           ' --------------------------- wartosc bezwzgledna
                        kan.WriteLine(i & " - " & i + 1 & " (6.7)      |M")
                        IndexL("Ed")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine("|")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" / M")
                        IndexL("Rd")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(Math.Abs(MG_MP(i)), "###0.00") & " / " & Format(Mp_Rdw, "###0.00"))
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(100 * Math.Abs(MG_MP(i)) / Mp_Rdw, "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, Math.Abs(MG_MP(i)) / Mp_Rdw)
                    End If
                        ' ----------------------------------------------- przegubowy + dodatkowy
                    Case 3
                    ' Type 3 calls WartosciWz for section Nr_doda(j) and checks against the sum of
                    ' M_Rd and M_Rdw, or Mp_Rd and Mp_Rdw for a non-positive moment.
                    WartosciWz(Nr_doda(j))
                    kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    If MG_MP(i) > 0 Then
                        kan.WriteLine(i & " - " & i + 1 & " (6.7)      M")
                        IndexL("Ed")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" / M")
                        IndexL("Rd")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(Math.Abs(MG_MP(i)), "###0.00") & " / " & Format(M_Rd + M_Rdw, "###0.00"))
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(100 * Math.Abs(MG_MP(i)) / (M_Rd + M_Rdw), "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, Math.Abs(MG_MP(i)) / (M_Rd + M_Rdw))
                    Else          ' --------------------------- wartosc bezwzgledna
                        kan.WriteLine(i & " - " & i + 1 & " (6.7)      |M")
                        IndexL("Ed")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine("|")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" / M")
                        IndexL("Rd")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(Math.Abs(MG_MP(i)), "###0.00") & " / " & Format(Mp_Rd + Mp_Rdw, "###0.00"))
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(100 * Math.Abs(MG_MP(i)) / (Mp_Rd + Mp_Rdw), "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, Math.Abs(MG_MP(i)) / (Mp_Rd + Mp_Rdw))
                    End If

                        '     ---------------------------------------------  przegubowy + obustronny (nowy)
                    Case 5
                    ' Type 5 adds the resistances of sections Nr_plus(j) and Nr_doda(j). M1 takes
                    ' the first WartosciWz result before the second call overwrites M_Rdw, so
                    ' values of 40 and 25 give M1 = 65.
                    kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    If MG_MP(i) > 0 Then
                        WartosciWz(Nr_plus(j))
                        M1 = M_Rdw
                        WartosciWz(Nr_doda(j))
                        M1 = M1 + M_Rdw
                        kan.WriteLine(i & " - " & i + 1 & " (6.7)      M")
                        IndexL("Ed")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" / M")
                        IndexL("Rd")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(Math.Abs(MG_MP(i)), "###0.00") & " / " & Format(M1, "###0.00"))
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(100 * Math.Abs(MG_MP(i)) / M1, "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, Math.Abs(MG_MP(i)) / M1)
                    Else          ' --------------------------- wartosc bezwzgledna
                        ' The non-positive branch builds M1 the same way but from Mp_Rdw.
                        WartosciWz(Nr_plus(j))
                        M1 = Mp_Rdw
                        WartosciWz(Nr_doda(j))
                        M1 = M1 + Mp_Rdw
                        kan.WriteLine(i & " - " & i + 1 & " (6.7)      |M")
                        IndexL("Ed")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine("|")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" / M")
                        IndexL("Rd")
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(Math.Abs(MG_MP(i)), "###0.00") & " / " & Format(M1, "###0.00"))
                        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" = " & Format(100 * Math.Abs(MG_MP(i)) / M1, "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, Math.Abs(MG_MP(i)) / M1)
                    End If
                End Select
                ' Akty advances for every span with ML(i) > 0. A TypPrzes value that matches no
                ' Case therefore leaves an empty row.
                Akty = Akty + 4.3
            End If
        Next i
    End Sub

End Class
