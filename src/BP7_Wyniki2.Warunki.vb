Partial Public Class BP7_Wyniki2
    Inherits Form

    '---------------------------------------------------------------------------------------

    Private Sub Warunki(Warunek As Integer, ByRef Num As Integer)


        ' Writes one verification condition selected by Warunek: a formula line, then the numeric
        ' substitution, then the percentage, and raises MaksWyk. A Warunek value with no Case
        ' writes nothing and leaves Akty unchanged.
        Select Case Warunek
            Case 1
                Dim no2 As Integer, d As Single = 0, e As Single = 0
                ' When TypPodp(1) is 3, the reaction row is one below Num. Warunki2 derives JRe
                ' the same way from Num2.
                If TypPodp(1) = 3 Then no2 = Num - 1 Else no2 = Num
                d = MG_RE(no2, 2)
                ' Every header line passes the running Akty value through NaszFor. That is why
                ' Akty must be moved on after each condition.
                kan.WriteLine("3,5.," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & "(6.13)        R")
                IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / R") : IndexL("Rd" & oppo)
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                ' Only a non-negative reaction is checked. For example, d = 12.5 and R1 = 50 print
                ' "12.50 / 50.00 = 25.0%" and feed 0.25 into MaksWyk.
                If d >= 0 Then
                    kan.WriteLine(" = " & Format(d, "##0.00") & " / " & Format(R1, "###0.00") & " = " & Format(100 * d / R1, "#0.0") & "%")
                    MaksWyk = Math.Max(MaksWyk, (d / R1))
                Else
                    ' A negative reaction prints Msgtxt(30) with the value in kN instead of a
                    ' ratio, and MaksWyk is left alone.
                    kan.WriteLine("  " & Msgtxt(30) & " (R")
                    IndexL("Ed")
                    kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" = " & Format(d, "####0.00") & "kN)")
                End If
                ' Each condition advances Akty by 4.5, so the next condition's header lines carry
                ' a larger value.
                Akty = Akty + 4.5

            Case 2
                kan.WriteLine("3,5.," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & "(6.7)          |M") : IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("| / M") : IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                ' The sign of MG_RE(Num, 3) picks the resistance. For example, -30 against M1 = 60
                ' prints "30.00 / 60.00 = 50.0 %" and a ratio of 0.5.
                If MG_RE(Num, 3) < 0 Then
                    kan.WriteLine(" = " & Format(Math.Abs(MG_RE(Num, 3)), "##0.00") & " / " & Format(M1, "###0.00") & " = " & Format(Math.Abs(100 * MG_RE(Num, 3) / M1), "#0.0") & " %")
                    MaksWyk = Math.Max(MaksWyk, (Math.Abs(MG_RE(Num, 3)) / M1))
                Else
                    kan.WriteLine(" = " & Format(Math.Abs(MG_RE(Num, 3)), "##0.00") & " / " & Format(M2, "###0.00") & " = " & Format(Math.Abs(100 * MG_RE(Num, 3) / M2), "#0.0") & " %")
                    MaksWyk = Math.Max(MaksWyk, (Math.Abs(MG_RE(Num, 3)) / M2))
                End If
                Akty = Akty + 4.5

            Case 3
                Dim map, xap As String
                ' Both branches below open with this prefix. The closing "/ 1.25" is written
                ' inline with the substituted numbers.
                xap = ") / 1.25 = ("
                kan.WriteLine("3,5.," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & "(6.28c)      (|M") : IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("| / M") : IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" + R") : IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / R") : IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                ' The combined bending-and-reaction check runs only for a positive reaction. For
                ' example, |M| = 40 over M2 = 80 plus R = 25 over R1 = 50 gives (0.5 + 0.5) / 1.25
                ' = 0.8, printed as 80.0 %.
                If MG_RE(Num, 2) > 0 Then
                    If MG_RE(Num, 3) < 0 Then
                        kan.WriteLine(xap & Format(Math.Abs(MG_RE(Num, 3)), "##0.00") & " / " & Format(M1, "###0.00") & " + " & Format(MG_RE(Num, 2), "##0.00") & " / " & Format(R1, "###0.00") & ") / 1.25 = ")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Format(100 * (Math.Abs(MG_RE(Num, 3)) / M1 + MG_RE(Num, 2) / R1) / 1.25, "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, ((Math.Abs(MG_RE(Num, 3)) / M1 + MG_RE(Num, 2) / R1) / 1.25))
                    Else
                        kan.WriteLine(xap & Format(Math.Abs(MG_RE(Num, 3)), "##0.00") & " / " & Format(M2, "###0.00") & " + " & Format(MG_RE(Num, 2), "##0.00") & " / " & Format(R1, "###0.00") & ") / 1.25 = ")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(Format(100 * (Math.Abs(MG_RE(Num, 3)) / M2 + MG_RE(Num, 2) / R1) / 1.25, "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, ((Math.Abs(MG_RE(Num, 3)) / M2 + MG_RE(Num, 2) / R1) / 1.25))
                    End If

                Else
                    ' With zero or negative reaction, only the closing of the formula and
                    ' Msgtxt(30) are written, and MaksWyk is not changed.
                    map = ") / 1.25 "
                    kan.WriteLine(map & Msgtxt(30))
                End If

                Akty = Akty + 4.5

            Case 4
                kan.WriteLine("3,5.," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & "(6.8)          |V") : IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("| / V") : IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                ' The shear ratio uses the absolute value of MG_SW(Num, 3), so the shear sign
                ' never affects the result.
                kan.WriteLine(" = " & Format(Math.Abs(MG_SW(Num, 3)), "##0.00") & " / " & Format(V1, "###0.00") & " = " & Format(Math.Abs(100 * MG_SW(Num, 3) / V1), "#0.0") & " %")
                MaksWyk = Math.Max(MaksWyk, (Math.Abs(MG_SW(Num, 3) / V1)))
                If Math.Abs(MG_SW(Num, 3) / V1) > 0.5 Then VVR = True Else VVR = False
                Akty = Akty + 4.5

            Case 5
                kan.WriteLine("3,5.," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & "(6.27)        |M") : IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("| / M") : IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" + (( 2 V") : IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" /  V") : IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(") - 1)") : Wykladnik("2")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                ' Shear from MG_SW(Num, 3) and moment from MG_SW(Num, 5) are combined as |M|/M +
                ' (2|V|/V1 - 1)². For example, |M| = 20, M1 = 80, |V| = 45 and V1 = 60 give 0.25 +
                ' 0.5² = 0.5, printed as 50.0 %.
                If MG_SW(Num, 5) < 0 Then
                    kan.WriteLine(" = " & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " & Format(M1, "##0.00") & " + (2 * " & Format(Math.Abs(MG_SW(Num, 3)), "##0.00") & " / ")
                    kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Format(V1, "###0.00") & " - 1 )") : Wykladnik("2")
                    kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" = " & Format(100 * (Math.Abs(MG_SW(Num, 5)) / M1 + Math.Pow((2 * Math.Abs(MG_SW(Num, 3)) / V1 - 1), 2)), "##0.0") & " %")
                    ' Math.Pow returns Double, so the Max result is converted back with CSng to
                    ' fit the Single field.
                    MaksWyk = CSng(Math.Max(MaksWyk, (Math.Abs(MG_SW(Num, 5)) / M1 + Math.Pow((2 * Math.Abs(MG_SW(Num, 3)) / V1 - 1), 2))))
                Else
                    kan.WriteLine(" = " & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " & Format(M2, "##0.00") & " + (2 * " & Format(Math.Abs(MG_SW(Num, 3)), "##0.00") & " / ")
                    kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(Format(V1, "###0.00") & " - 1 )") : Wykladnik("2")
                    kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                    kan.WriteLine(" = " & Format(100 * (Math.Abs(MG_SW(Num, 5)) / M2 + Math.Pow((2 * Math.Abs(MG_SW(Num, 3)) / V1 - 1), 2)), "##0.0") & " %")
                    MaksWyk = CSng(Math.Max(MaksWyk, (Math.Abs(MG_SW(Num, 5)) / M2 + Math.Pow((2 * Math.Abs(MG_SW(Num, 3)) / V1 - 1), 2))))
                End If
                Akty = Akty + 4.5

            Case 20
                kan.WriteLine("3,5.," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & "(6.7)          |M") : IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("| / M") : IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                ' Same check as condition 2, but the moment is read from MG_SW(Num, 5) rather than
                ' MG_RE(Num, 3).
                If MG_SW(Num, 5) < 0 Then
                    kan.WriteLine(" = " & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " & Format(M1, "###0.00") & " = " & Format(Math.Abs(100 * MG_SW(Num, 5) / M1), "#0.0") & " %")
                    MaksWyk = Math.Max(MaksWyk, (Math.Abs(MG_SW(Num, 5) / M1)))
                Else
                    kan.WriteLine(" = " & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " & Format(M2, "###0.00") & " = " & Format(Math.Abs(100 * MG_SW(Num, 5) / M2), "#0.0") & " %")
                    MaksWyk = Math.Max(MaksWyk, (Math.Abs(MG_SW(Num, 5) / M2)))
                End If
                Akty = Akty + 4.5

        End Select

    End Sub

    ''' <summary>
    ''' Combined bending-and-reaction check for condition 30. The moment comes from the MG_SW row
    ''' Num and the reaction from an MG_RE row derived from Num2, so the two indices may differ.
    ''' </summary>
    Private Sub Warunki2(Warunek As Integer, Num As Integer, Num2 As Integer)

        Dim JRe As Integer = 0, map As String
        Select Case Warunek

            Case 30
                map = ") / 1.25 "
                kan.WriteLine("3,5.," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(Numer & "(6.28c)      (|M") : IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine("| / M") : IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" + R") : IndexL("Ed")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                kan.WriteLine(" / R") : IndexL("Rd")
                kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
                ' Applies the same one-row offset as condition 1 when TypPodp(1) is 3.
                If TypPodp(1) = 3 Then JRe = Num2 - 1 Else JRe = Num2
                ' Positive reaction only. The result is (|M|/M1 or M2 + R/R1) / 1.25, with M1 used
                ' for a negative moment.
                If MG_RE(JRe, 2) > 0 Then
                    If MG_SW(Num, 5) < 0 Then
                        kan.WriteLine(map & "= (" & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " & Format(M1, "###0.00") & " + " & Format(MG_RE(JRe, 2), "##0.00") & " / " & Format(R1, "###0.00") & ") / 1.25 = ")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" " & Format(100 * (Math.Abs(MG_SW(Num, 5)) / M1 + MG_RE(JRe, 2) / R1) / 1.25, "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, ((Math.Abs(MG_SW(Num, 5)) / M1 + MG_RE(JRe, 2) / R1) / 1.25))
                    Else
                        kan.WriteLine(map & "= (" & Format(Math.Abs(MG_SW(Num, 5)), "##0.00") & " / " & Format(M2, "###0.00") & " + " & Format(MG_RE(JRe, 2), "##0.00") & " / " & Format(R1, "###0.00") & ") / 1.25 = ")
                        kan.WriteLine("3,,,1,1.6,3.4,1.,0.,0,0,0,400,5")
                        kan.WriteLine(" " & Format(100 * (Math.Abs(MG_SW(Num, 5)) / M2 + MG_RE(JRe, 2) / R1) / 1.25, "##0.0") & " %")
                        MaksWyk = Math.Max(MaksWyk, ((Math.Abs(MG_SW(Num, 5)) / M2 + MG_RE(JRe, 2) / R1) / 1.25))
                    End If
                Else
                    kan.WriteLine(map & Msgtxt(30))
                End If
                ' Akty is advanced whichever branch ran, keeping the spacing of later conditions
                ' consistent.
                Akty = Akty + 4.5

        End Select
    End Sub

    ''' <summary>
    ''' Resistances of span Nr for the (6.27) check of BP7_F627, taken as Wyniki_Wy takes them for
    ''' its own (6.27) check at a lap end of span b (TypW -1 and -2): by the span's TypPrzes, from
    ''' WartosciRd and WartosciWz. MRd_ujem is used for a negative moment (M1 there), MRd_dod for a
    ''' positive one (M2) and VRd_prz is the shear resistance (V1). A TypPrzes without a case there
    ''' leaves all three at 0, as it leaves the report's.
    ''' </summary>
    Friend Sub Nosnosci627(ByVal Nr As Integer, ByRef MRd_ujem As Single, ByRef MRd_dod As Single, ByRef VRd_prz As Single)
        MRd_ujem = 0 : MRd_dod = 0 : VRd_prz = 0
        WartosciRd()
        Select Case TypPrzes(Nr)
            Case 1
                MRd_ujem = Mp_Rd
                MRd_dod = M_Rd
                VRd_prz = VRd(Wybr_t_nr)
            Case 2
                WartosciWz(Nr_plus(Nr))
                MRd_ujem = Mp_Rdw
                MRd_dod = M_Rdw
                VRd_prz = VRd(Nr_plus(Nr))
            Case 3
                WartosciWz(Nr_doda(Nr))
                MRd_ujem = Mp_Rd + Mp_Rdw
                MRd_dod = M_Rd + M_Rdw
                VRd_prz = VRd(Wybr_t_nr) + VRd(Nr_doda(Nr))
            Case 5
                WartosciWz(Nr_plus(Nr))
                MRd_ujem = Mp_Rdw
                MRd_dod = M_Rdw
                WartosciWz(Nr_doda(Nr))
                MRd_ujem = MRd_ujem + Mp_Rdw
                MRd_dod = MRd_dod + M_Rdw
                VRd_prz = VRd(Nr_plus(Nr)) + VRd(Nr_doda(Nr))
        End Select
    End Sub

End Class
