Partial Public Class BP7_Wyniki2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the checks in three passes that share class-level state: the first support, then each
    ''' intermediate point 2 to NP-1, then the last support NP. Each pass sets the label (Numer,
    ''' NumerKK or NRK) and the values R1, M1, M2 and V1 first, then calls Warunki or Warunki2. The
    ''' Wartosci* calls must come before the shared values that follow them are read, because those
    ''' values are taken as they stand after each call.
    ''' </summary>
    Private Sub Wyniki_Wy()
        ' b counts spans. Before it is used, it is advanced by intermediate points of TypW 1, 5
        ' and 6, but not by -1 or -2.
        Dim b, d As Integer
        Dim a As String = ""
        Dim a1 As Single, a2 As Single
        ' At a TypW 5 point, s1, s3 and s5 gather the resistance and the two moments of the span
        ' on the left (b-1), and s2, s4 and s6 gather those of the span on the right (b). s7 holds
        ' the second NosnoscPPosr result that is added to s1 or s2.
        Dim s1 As Single, s2 As Single
        Dim s3 As Single, s4 As Single
        Dim s5 As Single, s6 As Single
        ' z keeps the first share of R_Rdw in the TypPrzes 5 branches, because R1 is overwritten
        ' before the 2022 formulas need it. zz holds that share after scaling.
        Dim z As Single
        Dim zz As Single
        Dim s7 As Single
        ' When the first support is of type 3, Podp_wsp is -1; otherwise it is 0.
        If TypPodp(1) = 3 Then
            Podp_wsp = -1
        Else
            Podp_wsp = 0
        End If
        ' The header line and message 19 are written only when Ile_Pc is 0. Akty then moves on by
        ' 6, so an Akty of 10.0 is printed as "10.0" and becomes 16.0.
        If Ile_Pc = 0 Then
            kan.WriteLine("3,5.," & NaszFor(Akty, "##0.0") & ",1,3.0,5.5,1.,0.,0,0,0,700,5")
            kan.WriteLine(Msgtxt(19))
            Akty = Akty + 6
        End If
        ' pdp_skr stays True while the end supports are processed. It goes False for the
        ' intermediate points and back to True for the last support.
        pdp_skr = True
        WartosciRd()
        ' A type 3 first support takes the label "2 : " and the index 2. This matches the index 2
        ' passed to Warunki in the rm-zm branch further down.
        If TypPodp(1) = 3 Then
            Numer = "2 : "
            NumerKK = 2
        Else
            Numer = "1 : "
            NumerKK = 1
        End If
        ' Only TypPrzes values 1, 2, 3 and 5 produce first-support checks. Any other value writes
        ' nothing for this support.
        Select Case TypPrzes(1)
            Case 1
                Select Case TypPodp(1)
                    Case 1  'rm
                        ' Norma 2010 takes R_Rd with a blank oppo. Every other Norma value takes
                        ' R_wRd2022 and marks the line with prEN.
                        If Norma = 2010 Then
                            R1 = R_Rd
                            oppo = " "
                        Else
                            R1 = R_wRd2022
                            oppo = prEN
                        End If
                        Warunki(1, 1) ' R1
                    Case 2  'zm
                        If Norma = 2010 Then
                            R1 = R_Rd
                            oppo = " "
                        Else
                            R1 = R_wRd2022
                            oppo = prEN
                        End If
                        Warunki(1, 1) ' R1
                        M1 = Mp_Rd
                        M2 = M_Rd
                        Warunki(2, 1) : Warunki(3, 1)
                    ' VB cases do not fall through, so an empty rm-zm case writes nothing and does
                    ' not run the rm-rm case.
                    Case 3  'rm-zm
                    Case 4  'rm-rm
                        oppo = " "
                        ' For rm-rm the single resistance is doubled: an R_Rd of 40 gives an R1 of
                        ' 80.
                        R1 = 2 * R_Rd
                        Warunki(1, 1) ' R1
                End Select
            Case 2
                ' The R_Rdw, Mp_Rdw and M_Rdw values used in this branch are read after WartosciWz
                ' has run for Nr_plus(1).
                WartosciWz(Nr_plus(1))
                Select Case TypPodp(1)
                    Case 1 'rm
                        If Norma = 2010 Then
                            ' Inside Case 2 this test is always true, so under Norma 2010 R1 is
                            ' always R_Rdw.
                            If TypPrzes(1) = 2 Then
                                R1 = R_Rdw
                            Else
                                R1 = R_Rd
                            End If
                        Else
                            R1 = R_wRd2022
                            oppo = prEN
                        End If
                        Warunki(1, 1) ' R1
                    Case 2 'zm
                        ' For zm, the resistance follows Norma, but the moments M1 and M2 are
                        ' taken the same way under both editions.
                        If Norma = 2010 Then
                            R1 = R_Rd
                        Else
                            R1 = R_wRd2022
                        End If
                        Warunki(1, 1) ' R1
                        M1 = Mp_Rdw
                        M2 = M_Rd
                        Warunki(2, 1) : Warunki(3, 1)
                    Case 3 'rm-zm
                    Case 4 'rm-rm
                        R1 = R2_Rdw
                        Warunki(1, 1) ' R1
                End Select
            Case 3
                ' Values are loaded for Nr_doda(1), and in the 2010 formulas their R_Rdw is added
                ' to R_Rd.
                WartosciWz(Nr_doda(1))
                Select Case TypPodp(1)
                    ' rm and rm-rm share one rule: under 2010, R1 is R_Rd + R_Rdw, for example 30
                    ' + 20 = 50.
                    Case 1, 4 'rm, rm-rm
                        If Norma = 2010 Then
                            R1 = R_Rd + R_Rdw
                        Else
                            R1 = R_wRd2022
                            oppo = prEN
                        End If
                        Warunki(1, 1) ' R1
                    Case 2 'zm
                        ' For zm the summed resistance is used whatever the Norma, and both
                        ' moments are summed in the same way.
                        R1 = R_Rd + R_Rdw
                        Warunki(1, 1) ' R1
                        M1 = Mp_Rd + Mp_Rdw
                        M2 = M_Rd + M_Rdw
                        Warunki(2, 1) : Warunki(3, 1)
                    Case 3 'rm-zm
                End Select
            Case 5
                ' TypPrzes 5 joins two parts. The values read after WartosciWz(Nr_plus(1)) are
                ' kept in R1, z, R3, M1 and M2. The second call, for Nr_doda(1), then supplies the
                ' R_Rdw, Mp_Rdw and M_Rdw that are added to them.
                WartosciWz(Nr_plus(1))

                R1 = R_Rdw
                R3 = R_Rd
                ' z keeps the Nr_plus share of R_Rdw so that the 2022 formulas below can still use
                ' it.
                z = R1
                M1 = Mp_Rdw
                M2 = M_Rdw
                WartosciWz(Nr_doda(1))
                Select Case TypPodp(1)
                    Case 1 'rm 
                        ' Under 2010 the two R_Rdw shares are added. A z of 25 and a second R_Rdw
                        ' of 15 give an R1 of 40.
                        If Norma = 2010 Then
                            R1 = R1 + R_Rdw
                            R1 = R1
                        Else
                            ' For any Categ other than 1 or 2, R_wRd2022 is not recomputed here
                            ' and keeps its current value.
                            Select Case Categ
                                Case 1
                                    ' K1lok is 0.18 times the square root of (l_end + l_sb) /
                                    ' (1.5·hw), capped at 0.15. When l_end + l_sb equals 1.5·hw,
                                    ' the root is 1 and 0.18 is capped to 0.15, so the sum is
                                    ' multiplied by 2. A ratio of 0.25 gives 0.09, which
                                    ' multiplies the sum by 1.2.
                                    K1lok = 0.18 * ((l_end + l_sb) / (1.5 * hw)) ^ 0.5
                                    If K1lok > 0.15 Then K1lok = 0.15
                                    R_wRd2022 = (z + R_Rdw) * K1lok / 0.075
                                Case 2
                                    ' Each share is scaled by 2·(0.5 + √(0.02·l_bl/t)) / (0.5 +
                                    ' √(0.2/t)), where t is the tt value of its own part. With
                                    ' l_bl = 10 the numerator and denominator match, so each share
                                    ' is exactly doubled: a z of 25 becomes a zz of 50.
                                    zz = z * 2 * (0.5 + (0.02 * l_bl / tt(Nr_plus(1))) ^ 0.5) / (0.5 + (0.2 / tt(Nr_plus(1))) ^ 0.5)
                                    R_wRd2022 = zz + R_Rdw * 2 * (0.5 + (0.02 * l_bl / tt(Nr_doda(1))) ^ 0.5) / (0.5 + (0.2 / tt(Nr_doda(1))) ^ 0.5)
                            End Select
                            R1 = R_wRd2022
                            oppo = prEN
                        End If
                        Warunki(1, 1) ' R1
                    Case 2 'zm
                        R1 = R1 + R_Rdw
                        Warunki(1, 1) ' R1
                        M1 = M1 + Mp_Rdw
                        M2 = M2 + M_Rdw
                        Warunki(2, 1) : Warunki(3, 1)
                    ' rm-zm checks the resistance and the first moment under index 2, matching the
                    ' "2 : " label chosen above for a type 3 first support. No third check is
                    ' written.
                    Case 3 'rm-zm
                        R1 = R1 + R_Rdw
                        Warunki(1, 2) ' R1
                        M1 = M1 + Mp_Rdw
                        Warunki(2, 2)
                    Case 4 'rm-rm
                        ' rm-rm also adds R3, the R_Rd saved from the Nr_plus part. For example,
                        ' 25 + 15 + 30 gives an R1 of 70.
                        R1 = R1 + R_Rdw + R3
                        Warunki(1, 1) ' R1
                        i = i
                End Select
        End Select
        pdp_skr = False
        ' Intermediate points exist only when Ile_L is above 1. With NP of 2 or less, the loop
        ' below does not run.
        If Ile_L > 1 Then
            b = 1
            d = 0
            ' oppo is cleared so that intermediate checks carry no prEN mark.
            oppo = " "
            For i As Integer = 2 To NP - 1
                ' Point i gets the label "i : ", so i = 3 writes "3 : ".
                Numer = Format(i, "##0") & " : "
                NumerKK = i
                Select Case TypW(i)
                    Case 1
                        b = b + 1
                        ' a1 and a2 are the Jstat values of the previous point and this one. When
                        ' they differ by less than 2, the short path below checks span b on its
                        ' own TypPrzes.
                        a1 = Jstat(i - 1)
                        a2 = Jstat(i)
                        If Math.Abs(a1 - a2) < 2 Then
                            Select Case TypPrzes(b)
                                Case 1
                                    R1 = RB_Rd
                                    M1 = Mp_Rd
                                    M2 = M_Rd
                                Case 2
                                    WartosciWz(Nr_plus(b))
                                    R1 = RB_Rdw
                                    M1 = Mp_Rdw
                                    M2 = M_Rdw
                                Case 3
                                    WartosciWz(Nr_doda(b))
                                    R1 = RB_Rd + RB_Rdw
                                    M1 = Mp_Rd + Mp_Rdw
                                    M2 = M_Rd + M_Rdw
                                Case 5
                                    WartosciWz(Nr_plus(b))
                                    R1 = RB_Rdw
                                    M1 = Mp_Rdw
                                    M2 = M_Rdw
                                    WartosciWz(Nr_doda(b))
                                    R1 = R1 + RB_Rdw
                                    M1 = M1 + Mp_Rdw
                                    M2 = M2 + M_Rdw
                                    R1 = R1
                            End Select
                            ' A type 3 support on span b moves the resistance check back to index
                            ' b-1.
                            If TypPodp(b) = 3 Then
                                Warunki(1, b - 1)
                            Else
                                Warunki(1, b)
                            End If
                            Warunki(20, i)
                            Warunki2(30, i, b)
                            ' The enclosing If already holds here, so this always leaves Select
                            ' Case TypW(i). The adjustments and comparisons below run only when
                            ' the Jstat values differ by 2 or more.
                            If Math.Abs(a1 - a2) < 2 Then Exit Select
                        End If
                        ' a1 and a2 are rebuilt from Jk according to the TypPrzes and TypSzcze of
                        ' the two neighbouring spans. For span b-1, TypSzcze 0 and 10 take the
                        ' first path; for span b, TypSzcze 0 and 20 do.
                        If TypPrzes(b - 1) = 3 Then
                            If TypSzcze(b - 1) = 0 Or TypSzcze(b - 1) = 10 Then
                                a1 = Jk(Wybr_t_nr)
                            Else

                                a2 = a2 + Jk(Nr_doda(b - 1))
                            End If
                        End If
                        If TypPrzes(b - 1) = 5 Then
                            If TypSzcze(b - 1) = 0 Or TypSzcze(b - 1) = 10 Then
                                a1 = Jk(Nr_plus(b - 1))
                            Else

                                a2 = a2 + Jk(Nr_doda(b - 1))
                            End If
                        End If
                        If TypPrzes(b) = 3 Then
                            If TypSzcze(b) = 0 Or TypSzcze(b) = 20 Then
                                a2 = Jk(Nr_plus(b))
                            Else

                                a2 = Jk(Nr_plus(b)) + Jk(Nr_doda(b))
                                a1 = a1 + Jk(Nr_doda(b))
                            End If
                        End If
                        If TypPrzes(b) = 5 Then
                            If TypSzcze(b) = 0 Or TypSzcze(b) = 20 Then
                                a2 = Jk(Wybr_t_nr)
                            Else
                                a2 = Jk(Wybr_t_nr) + Jk(Nr_doda(b))
                                a1 = a1 + Jk(Nr_doda(b))
                            End If
                        End If
                        ' When a1 is not above a2, the left span's TypPrzes (b-1)
                        ' selects the branch; otherwise the right span's TypPrzes (b) selects it.
                        If a1 <= a2 Then
                            Select Case TypPrzes(b - 1)
                                Case 1
                                    ' If span b's TypSzcze is 0 or 20, only the base values are
                                    ' checked. Any other value adds the Nr_doda(b) part to R1, M1
                                    ' and M2.
                                    If TypSzcze(b) = 0 Or TypSzcze(b) = 20 Then
                                        R1 = RB_Rd
                                        If TypPodp(1) = 3 Then
                                            Warunki(1, b - 1)
                                        Else
                                            Warunki(1, b)
                                        End If
                                        M1 = Mp_Rd
                                        M2 = M_Rd
                                        Warunki(20, i)
                                        Warunki2(30, i, b)
                                    Else
                                        WartosciWz(Nr_doda(b))
                                        R1 = RB_Rd + RB_Rdw
                                        Warunki(1, b)
                                        M1 = Mp_Rd + Mp_Rdw
                                        M2 = M_Rd + M_Rdw
                                        Warunki(20, i)
                                        Warunki2(30, i, b)
                                    End If
                                Case 2
                                    ' This branch loads the values for span b-1's Nr_plus, but the
                                    ' checks are written under index b.
                                    WartosciWz(Nr_plus(b - 1))
                                    R1 = RB_Rdw
                                    Warunki(1, b)
                                    M1 = Mp_Rdw
                                    M2 = M_Rdw
                                    Warunki(20, i)
                                    Warunki2(30, i, b)
                                Case 3
                                    ' TypSzcze of both spans picks which Nr_doda values, if any,
                                    ' are added. If neither span takes the add-on path, plain
                                    ' RB_Rd, Mp_Rd and M_Rd are used.
                                    If TypSzcze(b - 1) = 0 Or TypSzcze(b - 1) = 10 Then
                                        If TypSzcze(b) = 0 Or TypSzcze(b) = 20 Then
                                            R1 = RB_Rd
                                            If TypPodp(1) = 3 Then
                                                Warunki(1, b - 1)
                                            Else
                                                Warunki(1, b)
                                            End If
                                            M1 = Mp_Rd
                                            M2 = M_Rd
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        Else
                                            WartosciWz(Nr_doda(b))
                                            R1 = RB_Rd + RB_Rdw
                                            Warunki(1, b)
                                            M1 = Mp_Rd + Mp_Rdw
                                            M2 = M_Rd + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        End If
                                    Else
                                        If TypSzcze(b) = 0 Or TypSzcze(b) = 10 Then
                                            ' This branch takes Nr_doda indexed by the point
                                            ' number i-1 rather than by the span counter.
                                            WartosciWz(Nr_doda(i - 1))
                                            R1 = RB_Rd + RB_Rdw
                                            Warunki(1, b)
                                            M1 = Mp_Rd + Mp_Rdw
                                            M2 = M_Rd + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        Else
                                            ' After the second WartosciWz call, R1 and M1 are
                                            ' recomputed from scratch, so only the Nr_doda(b)
                                            ' values reach Warunki.
                                            WartosciWz(Nr_doda(b - 1))
                                            R1 = RB_Rd + RB_Rdw
                                            M1 = Mp_Rd + Mp_Rdw
                                            WartosciWz(Nr_doda(b))
                                            R1 = RB_Rd + RB_Rdw
                                            Warunki(1, b)
                                            M1 = Mp_Rd + Mp_Rdw
                                            Warunki(20, i)
                                            M2 = M_Rd + M_Rdw
                                            Warunki2(30, i, b)
                                        End If

                                    End If
                                Case 5
                                    ' Case 5 adds the Nr_plus and Nr_doda shares of RB_Rdw, Mp_Rdw
                                    ' and M_Rdw. Each share is read right after its own WartosciWz
                                    ' call.
                                    If TypSzcze(b - 1) = 0 Or TypSzcze(b - 1) = 10 Then
                                        If TypSzcze(b) = 0 Or TypSzcze(b) = 20 Then
                                            WartosciWz(Nr_plus(b - 1))
                                            R1 = RB_Rdw
                                            M1 = Mp_Rdw
                                            M2 = M_Rdw
                                            WartosciWz(Nr_doda(b - 1))
                                            R1 = R1 + RB_Rdw
                                            Warunki(1, b)
                                            M1 = M1 + Mp_Rdw
                                            M2 = M2 + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        Else
                                            WartosciWz(Nr_plus(b - 1))
                                            R1 = RB_Rdw
                                            M1 = Mp_Rdw
                                            M2 = M_Rdw
                                            WartosciWz(Nr_doda(b))
                                            R1 = R1 + RB_Rdw
                                            Warunki(1, b)
                                            M1 = M1 + Mp_Rdw
                                            M2 = M2 + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        End If
                                    Else
                                        If TypSzcze(b) = 0 Or TypSzcze(b) = 10 Then
                                            WartosciWz(Nr_plus(b))
                                            R1 = RB_Rdw
                                            M1 = Mp_Rdw
                                            M2 = M_Rdw
                                            Warunki(20, i)
                                            WartosciWz(Nr_doda(i - 1))
                                            R1 = R1 + RB_Rdw
                                            Warunki(1, b)
                                            M1 = M1 + Mp_Rdw
                                            M2 = M2 + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        Else
                                            ' Warunki(20, i) and Warunki2 first run with only the
                                            ' Nr_plus(b) share, then run again below with the
                                            ' summed values.
                                            WartosciWz(Nr_plus(b))
                                            R1 = RB_Rdw
                                            M1 = Mp_Rdw
                                            M2 = M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                            WartosciWz(Nr_doda(b - 1))
                                            R1 = R1 + RB_Rdw
                                            M1 = M1 + Mp_Rdw
                                            WartosciWz(Nr_doda(b))
                                            R1 = R1 + RB_Rdw
                                            Warunki(1, b)
                                            M1 = M1 + Mp_Rdw
                                            Warunki(20, i)
                                            M2 = M2 + M_Rdw
                                            Warunki2(30, i, b)
                                        End If
                                    End If
                            End Select
                        Else

                            ' In the right-span branch, span b's TypPrzes decides. A type 3
                            ' support on span b moves the resistance check to index b-1.
                            Select Case TypPrzes(b)
                                Case 1
                                    R1 = RB_Rd
                                    If TypPodp(b) = 3 Then
                                        Warunki(1, b - 1)
                                    Else
                                        Warunki(1, b)
                                    End If
                                    M1 = Mp_Rd
                                    M2 = M_Rd
                                    Warunki(20, i)
                                    Warunki2(30, i, b)
                                Case 2
                                    WartosciWz(Nr_plus(b))
                                    R1 = RB_Rdw
                                    Warunki(1, b)
                                    M1 = Mp_Rdw
                                    M2 = M_Rdw
                                    Warunki(20, i)
                                    Warunki2(30, i, b)
                                Case 3
                                    ' Here span b's TypSzcze is tested first, then span b-1's.
                                    ' This is the reverse of the order used in the left-span
                                    ' branch.
                                    If TypSzcze(b) = 0 Or TypSzcze(b) = 20 Then
                                        If TypSzcze(b - 1) = 0 Or TypSzcze(b - 1) = 10 Then
                                            R1 = RB_Rd
                                            If TypPodp(1) = 3 Then
                                                Warunki(1, b - 1)
                                            Else
                                                Warunki(1, b)
                                            End If
                                            M1 = Mp_Rd
                                            M2 = M_Rd
                                            Warunki(20, b)
                                            Warunki2(30, i, b)
                                        Else
                                            WartosciWz(Nr_doda(b - 1))
                                            R1 = RB_Rd + RB_Rdw
                                            Warunki(1, b)
                                            M1 = Mp_Rd + Mp_Rdw
                                            M2 = M_Rd + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        End If
                                    Else
                                        If TypSzcze(b - 1) = 0 Or TypSzcze(b - 1) = 10 Then
                                            WartosciWz(Nr_doda(b))
                                            R1 = RB_Rd + RB_Rdw
                                            Warunki(1, b)
                                            M1 = Mp_Rd + Mp_Rdw
                                            M2 = M_Rd + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        Else
                                            WartosciWz(Nr_doda(b - 1))
                                            R1 = RB_Rd + RB_Rdw
                                            M1 = Mp_Rd + Mp_Rdw
                                            WartosciWz(Nr_doda(b))
                                            R1 = RB_Rd + RB_Rdw
                                            Warunki(1, b)
                                            M1 = Mp_Rd + Mp_Rdw
                                            M2 = M_Rd + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        End If
                                    End If
                                Case 5
                                    ' Both sub-branches here load Nr_plus and Nr_doda of span b-1.
                                    ' They give the same sums.
                                    If TypSzcze(b) = 0 Or TypSzcze(b) = 20 Then
                                        If TypSzcze(b - 1) = 0 Or TypSzcze(b - 1) = 10 Then
                                            WartosciWz(Nr_plus(b - 1))
                                            R1 = RB_Rdw
                                            M1 = Mp_Rdw
                                            M2 = M_Rdw
                                            WartosciWz(Nr_doda(b - 1))
                                            R1 = R1 + RB_Rdw
                                            Warunki(1, b)
                                            M1 = M1 + Mp_Rdw
                                            M2 = M2 + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        Else
                                            WartosciWz(Nr_plus(b - 1))
                                            R1 = RB_Rdw
                                            M1 = Mp_Rdw
                                            M2 = M_Rdw
                                            WartosciWz(Nr_doda(b - 1))
                                            R1 = R1 + RB_Rdw
                                            Warunki(1, b)
                                            M1 = M1 + Mp_Rdw
                                            M2 = M2 + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        End If
                                    Else
                                        ' In this path, the Nr_plus(b) share alone is checked
                                        ' first with its own Warunki calls. The Nr_doda(b) share
                                        ' is then added and everything is checked again.
                                        If TypSzcze(b - 1) = 0 Or TypSzcze(b - 1) = 10 Then
                                            WartosciWz(Nr_plus(b))
                                            R1 = RB_Rdw
                                            If TypPodp(1) = 3 Then
                                                Warunki(1, b - 1)
                                            Else
                                                Warunki(1, b)
                                            End If
                                            M1 = Mp_Rdw
                                            M2 = M_Rdw
                                            Warunki(20, b)
                                            Warunki2(30, i, b)
                                            WartosciWz(Nr_doda(b))
                                            R1 = R1 + RB_Rdw
                                            Warunki(1, b)
                                            M1 = M1 + Mp_Rdw
                                            M2 = M2 + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        Else
                                            WartosciWz(Nr_plus(b))
                                            R1 = RB_Rdw
                                            M1 = Mp_Rdw
                                            M2 = M_Rdw
                                            Warunki(20, b)
                                            WartosciWz(Nr_doda(b - 1))
                                            R1 = R1 + RB_Rdw
                                            M1 = M1 + Mp_Rdw
                                            WartosciWz(Nr_doda(b))
                                            R1 = R1 + RB_Rdw
                                            Warunki(1, b)
                                            M1 = M1 + Mp_Rdw
                                            M2 = M2 + M_Rdw
                                            Warunki(20, i)
                                            Warunki2(30, i, b)
                                        End If
                                    End If
                            End Select
                        End If
                    ' At a TypW 5 point, the spans on both sides are summed. The left span (b-1)
                    ' goes into s1, s3, s5 and V1, and the right span (b) into s2, s4, s6 and V2.
                    Case 5
                        b = b + 1
                        Select Case TypPrzes(b - 1)
                            Case 1
                                ' NosnoscPPosr returns its result through its second argument.
                                ' That is why s1, s2 and s7 are read after the call.
                                NosnoscPPosr(Wybr_t_nr, s1)
                                s3 = Mp_Rd
                                s5 = M_Rd
                                V1 = VRd(Wybr_t_nr)
                            Case 2 'Plus
                                WartosciWz(Nr_plus(b - 1))
                                NosnoscPPosr(Nr_plus(b - 1), s1)
                                s3 = Mp_Rdw
                                s5 = M_Rdw
                                V1 = VRd(Nr_plus(b - 1))
                            Case 3 'P_D
                                WartosciWz(Nr_doda(b - 1))
                                s3 = Mp_Rd + Mp_Rdw
                                s5 = M_Rd + M_Rdw
                                ' s1 is the sum of the Wybr_t_nr and Nr_doda results, for example
                                ' 12 + 8 = 20. V1 is built from VRd in the same way.
                                NosnoscPPosr(Wybr_t_nr, s1)
                                NosnoscPPosr(Nr_doda(b - 1), s7)
                                s1 = s1 + s7
                                s3 = Mp_Rd + Mp_Rdw
                                s5 = M_Rd + M_Rdw
                                V1 = VRd(Wybr_t_nr) + VRd(Nr_doda(b - 1))
                            Case 5 'PlPy
                                WartosciWz(Nr_plus(b - 1))
                                s3 = Mp_Rdw
                                s5 = M_Rdw
                                WartosciWz(Nr_doda(b - 1))
                                s3 = s3 + Mp_Rdw
                                s5 = s5 + M_Rdw
                                NosnoscPPosr(Nr_plus(b - 1), s1)
                                NosnoscPPosr(Nr_doda(b - 1), s7)
                                s1 = s1 + s7
                                V1 = VRd(Nr_plus(b - 1)) + VRd(Nr_doda(b - 1))
                        End Select
                        Select Case TypPrzes(b)
                            Case 1
                                NosnoscPPosr(Wybr_t_nr, s2)
                                s4 = Mp_Rd
                                s6 = M_Rd
                                V2 = VRd(Wybr_t_nr)
                            Case 2 'Plus
                                WartosciWz(Nr_plus(b))
                                NosnoscPPosr(Nr_plus(b), s2)
                                s4 = Mp_Rdw
                                s6 = M_Rdw
                                V2 = VRd(Nr_plus(b))
                            Case 3 'P_D
                                WartosciWz(Nr_doda(b))
                                NosnoscPPosr(Wybr_t_nr, s2)
                                NosnoscPPosr(Nr_doda(b), s7)
                                s2 = s2 + s7
                                s4 = Mp_Rdw + Mp_Rd
                                s6 = M_Rd + M_Rdw
                                V2 = VRd(Wybr_t_nr) + VRd(Nr_doda(b))
                            Case 5 'PlPy
                                WartosciWz(Nr_plus(b))
                                s4 = Mp_Rdw
                                s6 = M_Rdw
                                WartosciWz(Nr_doda(b))

                                NosnoscPPosr(Nr_plus(b), s2)
                                NosnoscPPosr(Nr_doda(b), s7)
                                s2 = s2 + s7
                                s4 = s4 + Mp_Rdw
                                s6 = s6 + M_Rdw
                                V2 = VRd(Nr_plus(b)) + VRd(Nr_doda(b))
                        End Select
                        ' The two sides are added, so s1 = 20 and s2 = 18 give an R1 of 38.
                        R1 = s2 + s1
                        M1 = s3 + s4
                        M2 = s5 + s6
                        ' Two rows are stored, at liza+1 and liza+2, with the same moments and
                        ' resistance but different shears. A liza of 4 fills rows 5 and 6, holding
                        ' V1 and V2, and ends at 6.
                        liza = liza + 1
                        Mom_Z(1, liza) = M1
                        Mom_Z(2, liza) = M2
                        Ra_Z(liza) = R1
                        Va_Z(liza) = V1
                        liza = liza + 1
                        Mom_Z(1, liza) = M1
                        Mom_Z(2, liza) = M2
                        Ra_Z(liza) = R1
                        Va_Z(liza) = V2
                        Warunki(1, b)
                        Warunki(20, i)
                        Warunki2(30, i, b)
                    Case 6
                        b = b + 1
                        ' The Nr_doda of the span with the larger TypPrzes is loaded, with span b
                        ' winning ties. TypPrzes(b-1) = 3 and TypPrzes(b) = 1 load Nr_doda(b-1).
                        If TypPrzes(b - 1) > TypPrzes(b) Then
                            WartosciWz(Nr_doda(b - 1))
                        Else
                            WartosciWz(Nr_doda(b))
                        End If
                        R1 = RB_Rd + RB_Rdw
                        M1 = Mp_Rd + Mp_Rdw
                        M2 = M_Rd + M_Rdw
                        Warunki(1, b)
                        Warunki(20, i)
                        Warunki2(30, i, b)
                    ' TypW -1 and -2 do not advance b, so they use the current span b. No
                    ' resistance check is written; only checks 20 and 4 are, plus check 5 when VVR
                    ' is True.
                    Case -1, -2
                        Select Case TypPrzes(b)
                            Case 1
                                M1 = Mp_Rd
                                M2 = M_Rd
                                Warunki(20, i)
                                V1 = VRd(Wybr_t_nr)
                                Warunki(4, i)
                                If VVR = True Then Warunki(5, i)
                            Case 2
                                WartosciWz(Nr_plus(b))
                                M1 = Mp_Rdw
                                M2 = M_Rdw
                                Warunki(20, i)
                                V1 = VRd(Nr_plus(b))
                                Warunki(4, i)
                                If VVR = True Then Warunki(5, i)
                            Case 3
                                WartosciWz(Nr_doda(b))
                                M1 = Mp_Rd + Mp_Rdw
                                M2 = M_Rd + M_Rdw
                                Warunki(20, i)
                                V1 = VRd(Wybr_t_nr) + VRd(Nr_doda(b))
                                Warunki(4, i)
                                If VVR = True Then Warunki(5, i)
                            Case 5
                                WartosciWz(Nr_plus(b))
                                M1 = Mp_Rdw
                                M2 = M_Rdw
                                V1 = VRd(Nr_plus(b))
                                ' R1 is set here, but no Warunki(1, ...) follows it in this
                                ' branch.
                                R1 = R_Rdw
                                WartosciWz(Nr_doda(b))
                                M1 = M1 + Mp_Rdw
                                M2 = M2 + M_Rdw
                                Warunki(20, i)
                                ' V1 is replaced by the sum of both VRd shares before check 4, so
                                ' the Nr_plus-only value set above is never checked.
                                V1 = VRd(Nr_plus(b)) + VRd(Nr_doda(b))
                                Warunki(4, i)
                                If VVR = True Then Warunki(5, i)
                        End Select
                End Select
            Next
        End If
        ' The last support is labelled with NP.
        Numer = Format(NP, "##0") & " : "
        ' NRK starts at NR and is raised by 1 for each end support of type 3. With an NR of 5 and
        ' both ends of type 3, NRK is 7.
        If TypPodp(Ile_L + 1) = 3 Then
            NRK = NR + 1
        Else
            NRK = NR
        End If
        pdp_skr = True
        oppo = " "
        ' Only TypPrzes 1 uses WartosciRd. Every other type loads the Nr_plus values of the last
        ' span.
        If TypPrzes(Ile_L) = 1 Then
            WartosciRd()
        Else
            WartosciWz(Nr_plus(Ile_L))
        End If
        If TypPodp(1) = 3 Then NRK = NRK + 1
        Select Case TypPrzes(Ile_L)
            Case 1
                Select Case TypPodp(Ile_L + 1)
                    Case 1 'Rm
                        If Norma = 2010 Then
                            R1 = R_Rd
                            oppo = " "
                        Else
                            R1 = R_wRd2022
                            oppo = prEN
                        End If
                        Warunki(1, NRK)
                    Case 2 'zm
                        If Norma = 2010 Then
                            R1 = R_Rd
                            oppo = " "
                        Else
                            R1 = R_wRd2022
                            oppo = prEN
                        End If
                        Warunki(1, NRK)
                        M1 = Mp_Rd
                        M2 = M_Rd
                        Warunki(2, NRK)
                        ' The third check receives NR, not the shifted NRK.
                        Warunki(3, NR)
                    Case 4
                        oppo = " "
                        R1 = R2_Rd
                        Warunki(1, NRK)
                    ' Any other support type only clears oppo and writes no checks.
                    Case Else
                        oppo = " "
                End Select
            Case 2
                ' For TypPrzes 2, the values read below come from WartosciWz3 for the last span's
                ' Nr_plus.
                WartosciWz3(Nr_plus(Ile_L))
                Select Case TypPodp(Ile_L + 1)
                    Case 1 'rm
                        If Norma = 2010 Then
                            R1 = R_Rdw
                            oppo = " "
                        Else
                            R1 = R_wRd2022
                            oppo = prEN
                        End If
                        Warunki(1, NRK)
                    Case 2 'zm
                        If Norma = 2010 Then
                            R1 = R_Rdw
                            oppo = " "
                        Else
                            R1 = R_wRd2022
                            oppo = prEN
                        End If
                        Warunki(1, NRK)
                        M1 = Mp_Rdw
                        M2 = M_Rdw
                        Warunki(2, NRK)
                        Warunki(3, NR)
                    Case 4 'rm-rm
                        oppo = " "
                        R1 = R2_Rdw
                        Warunki(1, NRK)
                End Select
            Case 3
                ' Warunki(1, NRK) runs here before any TypPodp branch assigns R1. For rm nothing
                ' more is written.
                WartosciWz2(Nr_doda(Ile_L))
                Warunki(1, NRK)
                Select Case TypPodp(Ile_L + 1)
                    Case 1 'rm
                    Case 2 'zm 

                        If Norma = 2010 Then
                            R1 = R_Rdw
                            oppo = " "
                        Else
                            R1 = R_wRd2022
                            oppo = prEN
                        End If

                        Warunki(1, NRK)
                        M1 = Mp_Rdw
                        M2 = M_Rdw

                        Warunki(2, NRK)
                        Warunki(3, NR)
                    Case 4 'rm-rm
                        oppo = " "
                        ' rm-rm adds the R_Rdw read after WartosciWz2 to R2_Rd, for example 20 +
                        ' 35 = 55.
                        R1 = R_Rdw + R2_Rd
                        Warunki(1, NRK)
                End Select
            Case 5
                ' As at the first support, the Nr_plus share of R_Rdw is kept in R1 and z, its
                ' R_Rd in R3, and its moments in M1 and M2.
                WartosciWz(Nr_plus(Ile_L))

                R1 = R_Rdw
                R3 = R_Rd
                z = R1
                M1 = Mp_Rdw
                M2 = M_Rdw
                WartosciWz(Nr_doda(Ile_L))
                Select Case TypPodp(Ile_L + 1)
                    Case 1 'rm
                        If Norma = 2010 Then
                            R1 = R1 + R_Rdw
                            oppo = " "
                            R1 = R1
                        Else
                            Select Case Categ
                                Case 1
                                    ' Same rule as at the first support: a ratio of 1 gives 0.18,
                                    ' capped to 0.15, which doubles z + R_Rdw. Categ values other
                                    ' than 1 and 2 keep the current R_wRd2022.
                                    K1lok = 0.18 * ((l_end + l_sb) / (1.5 * hw)) ^ 0.5
                                    If K1lok > 0.15 Then K1lok = 0.15
                                    R_wRd2022 = (z + R_Rdw) * K1lok / 0.075
                                Case 2
                                    ' Here tt is indexed by the last span's Nr_plus and Nr_doda.
                                    ' With an l_bl of 10, each share is again doubled.
                                    zz = z * 2 * (0.5 + (0.02 * l_bl / tt(Nr_plus(Ile_L))) ^ 0.5) / (0.5 + (0.2 / tt(Nr_plus(Ile_L))) ^ 0.5)
                                    R_wRd2022 = zz + R_Rdw * 2 * (0.5 + (0.02 * l_bl / tt(Nr_doda(Ile_L))) ^ 0.5) / (0.5 + (0.2 / tt(Nr_doda(Ile_L))) ^ 0.5)
                            End Select
                            R1 = R_wRd2022
                            oppo = prEN
                        End If
                        Warunki(1, NRK)
                    Case 2 'zm
                        ' For zm, both shares are added before the checks run.
                        R1 = R1 + R_Rdw
                        Warunki(1, NRK)
                        M1 = M1 + Mp_Rdw
                        M2 = M2 + M_Rdw
                        Warunki(2, NRK)
                        Warunki(3, NR)
                    Case 4 'rm-rm
                        oppo = " "
                        ' rm-rm adds the saved R3, so an R1 of 25 and an R3 of 30 give 55.
                        R1 = R1 + R3
                        Warunki(1, NRK)
                End Select
        End Select
        ' pdp_skr is reset to False when the pass ends.
        pdp_skr = False
    End Sub
End Class
