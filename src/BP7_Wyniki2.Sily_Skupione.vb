Partial Public Class BP7_Wyniki2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Walks members 1 to NL and fixes each member's resistances once. It then visits that member's
    ''' k concentrated forces in order. The ratios are bending |Mi|/Msc and force |Mt|/R1. When a
    ''' moment is present it adds their sum divided by 1.25. When Mt is positive it adds shear
    ''' |Mt|/(0.5*V1).
    ''' </summary>
    Private Sub Sily_Skupione()
        ' Msc(1) is the resistance for positive Mi and Msc(2) for negative Mi. p1 remembers the
        ' position of the previous point in mm.
        Dim Msc(2) As Single, s1, p1, Sc1, Mt, Mi As Single
        Dim MscS(2) As Single, R1S, V1S As Single
        Dim k, r, gg, qq As Integer
        Dim BylSc As Boolean
        Dim i, i1 As Integer
        ' With S_all = 0 every force is written out. Otherwise all forces are only scanned, and
        ' just the one with the highest ratio is written.
        If S_all = 0 Then 'wymiarowanie przekroju
            ' p1 starts at -1, so the first point is never skipped, even at x = 0. It is not reset
            ' per member, so a first point at the same position as the previous member's last
            ' point is skipped.
            BylSc = True : liza = 0 : p1 = -1
            For i = 1 To NL
                ' liza advances before it is used, so the first member with j = 0 reads index 1.
                j = Math.Abs(ML(i)) : If j = 0 Then liza += 1
                ' k is the number of forces pretS gives for member i. Zero skips the member,
                ' including its resistance lookup.
                k = pretS(Math.Abs(jj_f), i)
                If k > 0 Then
                    ' The section heading is written once, before the first member that has
                    ' forces. It is not written when no member has any.
                    If BylSc Then
                        kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.8,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Msgtxt(72)) 'SIŁY SKUPIONE
                        BylSc = False
                    End If
                    If j = 0 Then
                        Msc(2) = Mom_Z(1, liza)
                        Msc(1) = Mom_Z(2, liza)
                        R1 = Ra_Z(liza) : V1 = Va_Z(liza) : j = j 'ustal Dodatkowo
                    Else
                        ' Case 5 combines two sets. R_Rd + R_Rdw is kept in s1 because the second
                        ' WartosciWz call is read through the same fields. For example, R_Rd 50,
                        ' first R_Rdw 20 and second R_Rdw 30 give R1 = 100.
                        Select Case TypPrzes(j)
                            Case 1 : WartosciRd() : Msc(2) = Mp_Rd : Msc(1) = M_Rd : V1 = VRd(Wybr_t_nr)
                            Case 2 : WartosciWz(Nr_plus(j)) : Msc(2) = Mp_Rdw : Msc(1) = M_Rdw : R_Rd = R_Rdw : V1 = VRd(Nr_plus(j))
                            Case 3 : WartosciWz(Nr_doda(j)) : Msc(1) = M_Rd + M_Rdw : Msc(2) = Mp_Rd + Mp_Rdw : R_Rd += R_Rdw : V1 = VRd(Wybr_t_nr) + VRd(Nr_doda(j))
                            Case 5 : WartosciWz(Nr_plus(j)) : Msc(1) = M_Rdw : Msc(2) = Mp_Rdw : s1 = R_Rd + R_Rdw
                                WartosciWz(Nr_doda(j)) : Msc(1) += M_Rdw : Msc(2) += Mp_Rdw : R_Rd = s1 + R_Rdw : V1 = VRd(Nr_plus(j)) + VRd(Nr_doda(j))
                        End Select
                        ' R1 takes R_Rd as left by the case above, which for cases 3 and 5 is
                        ' already the summed value.
                        R1 = R_Rd
                    End If
                    'kotrola wykorzystanie przekroju dla sił skupionych 
                    For r = 1 To k
                        ' The position is multiplied by 1000 and printed with mm, so 2.5 becomes
                        ' 2500.
                        Sc1 = pretS_X(Math.Abs(jj_f), r, i) * 1000
                        Mt = pretS_S(Math.Abs(jj_f), r, i) : Mi = pretS_M(Math.Abs(jj_f), r, i)
                        ' A force closer than 0.01 to the previous position is skipped, so
                        ' duplicate entries at one position are handled once.
                        If Math.Abs(Sc1 - p1) < 0.01 Then Continue For
                        ' Akty is the running position written into every layout line. Each block
                        ' advances it by 4.5 before writing its lines.
                        Akty += 4.5
                        ' Moments of size 0.001 or less count as zero, which drops both the
                        ' bending line and the combined check.
                        If Math.Abs(Mi) > 0.001 Then
                            ' Jezyk 1 and 2 get a different value in the layout line than the
                            ' other languages.
                            If Jezyk = 1 Or Jezyk = 2 Then kan.WriteLine("3,1.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            If Jezyk <> 1 And Jezyk <> 2 Then kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(Msgtxt(73) + " " + Msgtxt(74) + "  x=" + Format(Sc1, "0") + "mm  |M")
                            ' Text is split around the IndexL calls so that the Ed and Rd parts
                            ' fall between fragments. Each following fragment is preceded by a
                            ' layout line at the same Akty.
                            IndexL("Ed") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5") : kan.WriteLine("| / M") : IndexL("Rd") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            ' The sign picks the resistance. Mi = -12 with Msc(2) = 80 prints
                            ' 15.0% and raises MaksWyk to at least 0.15.
                            If Mi > 0 Then kan.WriteLine(" = " & Format(Mi, "##0.00") & " / " & Format(Msc(1), "###0.00") & " = " & Format(Math.Abs(100 * Math.Abs(Mi) / Msc(1)), "#0.0") & "%") : MaksWyk = Math.Max(MaksWyk, Math.Abs(Mi / Msc(1))) Else kan.WriteLine(" = " & Format(Mi, "##0.00") & " / " & Format(Msc(2), "###0.00") & " = " & Format(Math.Abs(100 * Math.Abs(Mi) / Msc(2)), "#0.0") & "%") : MaksWyk = Math.Max(MaksWyk, Math.Abs(Mi / Msc(2)))
                            If Jezyk = 1 Or Jezyk = 2 Then kan.WriteLine("3,@3.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            If Jezyk <> 1 And Jezyk <> 2 Then kan.WriteLine("3,@6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        Else
                            If Jezyk = 1 Or Jezyk = 2 Then kan.WriteLine("3,1.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            If Jezyk <> 1 And Jezyk <> 2 Then kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(Msgtxt(73) + " " + Msgtxt(74) + "  x=" + Format(Sc1, "0") + "mm")
                            If Jezyk = 1 Or Jezyk = 2 Then kan.WriteLine("3,@3.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            If Jezyk <> 1 And Jezyk <> 2 Then kan.WriteLine("3,@6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        End If
                        kan.WriteLine("F") : IndexL("Ed") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" / R") : IndexL("Rd") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                        ' The ratio uses absolute values: Mt = 30 and R1 = 60 print 50.0%.
                        kan.WriteLine(" = " & Format(Mt, "##0.00") & " / " & Format(R1, "###0.00") & " = " & Format(Math.Abs(100 * Math.Abs(Mt) / R1), "#0.0") & "%") : MaksWyk = Math.Max(MaksWyk, Math.Abs(Mt / R1))
                        ' Combined check: Mi = 40, Msc(1) = 100, Mt = 30 and R1 = 60 give (0.40 +
                        ' 0.50) / 1.25 = 0.72, printed as 72.0%.
                        If Math.Abs(Mi) > 0.001 Then
                            Akty += 4.5
                            kan.WriteLine("3,16.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine("( |M") : IndexL("Ed") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine("| / M") : IndexL("Rd") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" + F") : IndexL("Ed") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" / R") : IndexL("Rd") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" ) / 1.25")
                            If Mi > 0 Then kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5") : kan.WriteLine(" = " & Format((Math.Abs(100 * Mi) / Msc(1) + Math.Abs(100 * Mt) / R1) / 1.25, "#0.0") & "%") : MaksWyk = Math.Max(MaksWyk, (Math.Abs(Mi) / Msc(1) + Math.Abs(Mt) / R1) / 1.25) Else kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5") : kan.WriteLine(" = " & Format((Math.Abs(100 * Mi) / Msc(2) + Math.Abs(100 * Mt) / R1) / 1.25, "#0.0") & "%") : MaksWyk = Math.Max(MaksWyk, (Math.Abs(Mi) / Msc(2) + Math.Abs(Mt) / R1) / 1.25)
                        End If
                        ' Shear is compared with half of V1 and only for positive Mt. Mt = 30 and
                        ' V1 = 100 give 30 / 50 = 60.0%.
                        If Mt > 0 Then
                            Akty += 4.5
                            kan.WriteLine("3,16.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" V") : IndexL("Ed") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" / ( 0.5*V") : IndexL("Rd") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                            kan.WriteLine(" ) = " & Format(Math.Abs(Mt), "##0.00") & " / " & Format(0.5 * V1, "###0.00") & " = " & Format(Math.Abs(100 * Mt) / (0.5 * V1), "#0.0") & " %") : MaksWyk = Math.Max(MaksWyk, Math.Abs(Mt) / (0.5 * V1))
                        End If
                        ' Updated only for points that were not skipped, so the duplicate test
                        ' always compares with the last point handled.
                        p1 = Sc1
                    Next r
                End If
            Next i
            ' Closing gap after the section, 4.3 rather than 4.5.
            Akty += 4.3
        Else 'uzytkownik
            ' Same member loop and resistance selection as above, but nothing is written until the
            ' scan ends.
            BylSc = True : liza = 0 : p1 = -1 : MaksWyk_S = 0
            For i = 1 To NL
                j = Math.Abs(ML(i)) : If j = 0 Then liza += 1
                k = pretS(Math.Abs(jj_f), i)
                If k > 0 Then 'szukaj max wykorzystania
                    If j = 0 Then
                        Msc(2) = Mom_Z(1, liza)
                        Msc(1) = Mom_Z(2, liza)
                        R1 = Ra_Z(liza) : V1 = Va_Z(liza)
                    Else
                        Select Case TypPrzes(j)
                            Case 1 : WartosciRd() : Msc(2) = Mp_Rd : Msc(1) = M_Rd : V1 = VRd(Wybr_t_nr)
                            Case 2 : WartosciWz(Nr_plus(j)) : Msc(2) = Mp_Rdw : Msc(1) = M_Rdw : R_Rd = R_Rdw : V1 = VRd(Nr_plus(j))
                            Case 3 : WartosciWz(Nr_doda(j)) : Msc(1) = M_Rd + M_Rdw : Msc(2) = Mp_Rd + Mp_Rdw : R_Rd += R_Rdw : V1 = VRd(Wybr_t_nr) + VRd(Nr_doda(j))
                            Case 5 : WartosciWz(Nr_plus(j)) : Msc(1) = M_Rdw : Msc(2) = Mp_Rdw : s1 = R_Rd + R_Rdw
                                WartosciWz(Nr_doda(j)) : Msc(1) += M_Rdw : Msc(2) += Mp_Rdw : R_Rd = s1 + R_Rdw : V1 = VRd(Nr_plus(j)) + VRd(Nr_doda(j))
                        End Select
                        R1 = R_Rd
                    End If
                    For r = 1 To k
                        Sc1 = pretS_X(Math.Abs(jj_f), r, i) * 1000
                        Mt = pretS_S(Math.Abs(jj_f), r, i) : Mi = pretS_M(Math.Abs(jj_f), r, i)
                        If Math.Abs(Sc1 - p1) < 0.01 Then Continue For
                        If Math.Abs(Mi) > 0.001 Then
                            If Mi > 0 Then
                                ' i1 and qq remember the member and point index of the highest
                                ' ratio so far. The comparison is strict, so on a tie the earlier
                                ' point wins.
                                If Math.Abs(Mi / Msc(1)) > MaksWyk_S Then MaksWyk_S = Math.Abs(Mi / Msc(1)) : i1 = i : qq = r
                            Else
                                If Math.Abs(Mi / Msc(2)) > MaksWyk_S Then MaksWyk_S = Math.Abs(Mi / Msc(2)) : i1 = i : qq = r
                            End If
                        End If
                        ' Each ratio is compared on its own, so the chosen point is the one
                        ' holding the single largest ratio of any kind.
                        If Math.Abs(Mt / R1) > MaksWyk_S Then MaksWyk_S = Math.Abs(Mt / R1) : i1 = i : qq = r
                        'kontrola wykorzystanie przekroju dla sił skupionych 
                        If Math.Abs(Mi) > 0.001 Then
                            If Mi > 0 Then
                                If (Math.Abs(Mi) / Msc(1) + Math.Abs(Mt) / R1) / 1.25 > MaksWyk_S Then MaksWyk_S = (Math.Abs(Mi) / Msc(1) + Math.Abs(Mt) / R1) / 1.25 : i1 = i : qq = r
                            Else
                                If (Math.Abs(Mi) / Msc(2) + Math.Abs(Mt) / R1) / 1.25 > MaksWyk_S Then MaksWyk_S = (Math.Abs(Mi) / Msc(2) + Math.Abs(Mt) / R1) / 1.25 : i1 = i : qq = r
                            End If
                        End If
                        'kontrola wykorzystanie przekroju dla sił skupionych 
                        If Mt > 0 Then If Math.Abs(Mt) / (0.5 * V1) > MaksWyk_S Then MaksWyk_S = Math.Abs(Mt) / (0.5 * V1) : i1 = i : qq = r
                        ' Same duplicate tracking as in the full report.
                        p1 = Sc1
                    Next r
                    If i1 = i Then MscS(1) = Msc(1) : MscS(2) = Msc(2) : R1S = R1 : V1S = V1
                End If
            Next i
            ' The governing ratio is merged into MaksWyk rather than replacing it.
            MaksWyk = Math.Max(MaksWyk, MaksWyk_S)
            If qq > 0 Then
                Msc(1) = MscS(1) : Msc(2) = MscS(2) : R1 = R1S : V1 = V1S
                kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.8,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Msgtxt(72)) 'SIŁY SKUPIONE
                ' The governing point is read again through member i1 and index qq, and the same
                ' blocks as the full report are written for it.
                Sc1 = pretS_X(Math.Abs(jj_f), qq, i1) * 1000
                Mt = pretS_S(Math.Abs(jj_f), qq, i1) : Mi = pretS_M(Math.Abs(jj_f), qq, i1)
                Akty += 4.5
                If Math.Abs(Mi) > 0.001 Then
                    ' Here the layout values used for languages other than 1 and 2 are written
                    ' whatever Jezyk is.
                    kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(73) + " " + Msgtxt(74) + "  x=" + Format(Sc1, "0") + "mm  |M")
                    IndexL("Ed") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5") : kan.WriteLine("| / M") : IndexL("Rd") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    If Mi > 0 Then kan.WriteLine(" = " & Format(Mi, "##0.00") & " / " & Format(Msc(1), "###0.00") & " = " & Format(Math.Abs(100 * Math.Abs(Mi) / Msc(1)), "#0.0") & "%") Else kan.WriteLine(" = " & Format(Mi, "##0.00") & " / " & Format(Msc(2), "###0.00") & " = " & Format(Math.Abs(100 * Math.Abs(Mi) / Msc(2)), "#0.0") & "%")
                    kan.WriteLine("3,@6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                Else
                    kan.WriteLine("3,6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Msgtxt(73) + " " + Msgtxt(74) + "  x=" + Format(Sc1, "0") + "mm")
                    kan.WriteLine("3,@6.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                End If
                kan.WriteLine("F") : IndexL("Ed") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / R") : IndexL("Rd") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" = " & Format(Mt, "##0.00") & " / " & Format(R1, "###0.00") & " = " & Format(Math.Abs(100 * Math.Abs(Mt) / R1), "#0.0") & "%")
                If Math.Abs(Mi) > 0.001 Then
                    Akty += 4.5
                    kan.WriteLine("3,16.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine("( |M") : IndexL("Ed") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine("| / M") : IndexL("Rd") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" + F") : IndexL("Ed") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" / R") : IndexL("Rd") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" ) / 1.25")
                    ' Combined percentage, computed as in the full report: (|Mi|/Msc + |Mt|/R1) /
                    ' 1.25.
                    If Mi > 0 Then kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5") : kan.WriteLine(" = " & Format((Math.Abs(100 * Mi) / Msc(1) + Math.Abs(100 * Mt) / R1) / 1.25, "#0.0") & "%") Else kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5") : kan.WriteLine(" = " & Format((Math.Abs(100 * Mi) / Msc(2) + Math.Abs(100 * Mt) / R1) / 1.25, "#0.0") & "%")
                End If
                If Mt > 0 Then
                    Akty += 4.5
                    kan.WriteLine("3,16.," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" V") : IndexL("Ed") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" / ( 0.5*V") : IndexL("Rd") : kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    ' The shear ratio is |Mt| over half of V1, printed with a space before the percent
                    ' sign as in the full report.
                    kan.WriteLine(" ) = " & Format(Math.Abs(Mt), "##0.00") & " / " & Format(0.5 * V1, "###0.00") & " = " & Format(Math.Abs(100 * Mt) / (0.5 * V1), "#0.0") & " %")
                End If
            End If
            ' Same closing gap as in the full report.
            Akty += 4.3
        End If 'skupione
    End Sub
End Class
