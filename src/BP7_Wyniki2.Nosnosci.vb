Partial Public Class BP7_Wyniki2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns through RBlok the reaction for thickness tloknr, scaled by the same size factor
    ''' RB_Rd uses. All file access here and below goes through handle 1, so each FileOpen must be
    ''' matched by FileClose before the next open.
    ''' </summary>
    Private Sub NosnoscPPosr(ByVal tloknr As Object, ByRef RBlok As Object)
        Dim Ile As Integer
        Dim typ As String
        Dim I_weld As Single
        Dim W_d As Single

        Sciezka = Application.StartupPath & "\Baza\"
        Nazwarob = blstl(Nr_plikuS) & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        ' The fifth record of the header file, after four skipped lines, is read as the first span
        ' length.
        typ = LineInput(1)
        typ = LineInput(1)
        typ = LineInput(1)
        typ = LineInput(1)
        Input(1, Ile)
        FileClose(1)
        ' Pozytyw selects the "p" or "n" capacity file for the same section.
        If Pozytyw = True Then
            typ = "p"
        Else
            typ = "n"
        End If
        Nazwarob = blstl(Nr_plikuS) & typ & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (tloknr - 1)
        Przewin(Ile_rek)
        ' Only the first value of the thickness row is used here.
        Input(1, I_weld)
        FileClose(1)
        ' Reaction as load times span over 2, with the span converted by /1000: W_d =
        ' I_weld·(Ile/1000)/2·podzia.
        W_d = I_weld * Ile / 2000 * podzia
        ' The factor equals 2 when b = 10, since then 0.02·b/t = 0.2/t and the numerator and
        ' denominator match.
        RBlok = W_d * 2 * (0.5 + Math.Sqrt(0.02 * b / tt(tloknr))) / (0.5 + Math.Sqrt(0.2 / tt(tloknr)))
    End Sub
    ''' <summary>
    ''' Computes reactions and moments for the added thickness Nr_twzm and the 2022 local-resistance
    ''' value R_wRd2022, reading the same header and capacity files as WartosciRd.
    ''' </summary>
    Private Sub WartosciWz(ByVal Nr_twzm As Integer)
        Dim R_d1 As Single
        Dim typ As String
        Dim Il_i As Integer = 1
        ' Indexed from 1, so the header's span count Il_i must be at most 41.
        Dim Ile(0 To 41) As Integer
        Dim p_skos As Integer
        Dim i_start As Integer
        Dim VRd(0 To 41) As Single
        Dim Vprog As Single

        Sciezka = Application.StartupPath & "\Baza\"
        Nazwarob = blstl(Nr_plikuS) & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        typ = LineInput(1)
        typ = LineInput(1)
        ' Nonzero when the second header line contains "+". This switches the reaction column when
        ' pdp_skr is set, and starts the moment scan one column later.
        p_skos = InStrRev(typ, "+")
        Input(1, Il_i)
        typ = LineInput(1)
        For i = 1 To Il_i
            Input(1, Ile(i))
        Next
        FileClose(1)
        If Pozytyw = True Then
            typ = "p"
        Else
            typ = "n"
        End If
        Nazwarob = blstl(Nr_plikuS) & typ & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Wybr_t_nr - 1)
        Przewin(Ile_rek)
        For i = 1 To Il_i
            Input(1, VRd(i))
        Next
        FileClose(1)
        ' Reaction for the base row read just above. R_Rd is overwritten here as well as in
        ' WartosciRd.
        If pdp_skr = True And p_skos > 0 Then
            R_Rd = VRd(2) * Ile(1) / 2000 * podzia
        Else
            R_Rd = VRd(1) * Ile(1) / 2000 * podzia
        End If
        ' The same file is reopened so that Przewin counts from its start, this time for row
        ' Nr_twzm.
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Nr_twzm - 1)
        Przewin(Ile_rek)
        For i = 1 To Il_i
            Input(1, VRd(i))
        Next
        FileClose(1)
        If pdp_skr = True And p_skos > 0 Then
            R_Rdw = VRd(2) * Ile(1) / 2000 * podzia
        Else
            R_Rdw = VRd(1) * Ile(1) / 2000 * podzia
        End If
        ' TypPrzes(1) = 1, or any type not listed, leaves R_wRd2022 as an earlier call set it.
        ' Types 2 and 5 use only the added thickness, while type 3 also includes the base one.
        If Norma = 2022 Then
            Select Case TypPrzes(1)
                Case 1 'IPE i HEB

                Case 2 'IPN
                    Select Case Categ
                        Case 1
                            ' Capped at 0.15. For example, (l_end + l_sb) = 0.25·1.5·hw gives
                            ' 0.18·0.5 = 0.09, so the reaction is scaled by 0.09/0.075 = 1.2. Any
                            ' ratio of at least about 0.69 hits the cap, giving a factor of 2.
                            K1lok = 0.18 * ((l_end + l_sb) / (1.5 * hw)) ^ 0.5
                            If K1lok > 0.15 Then
                                K1lok = 0.15
                            End If
                            R_wRd2022 = R_Rdw * K1lok / 0.075
                        Case 2
                            R_wRd2022 = R_Rdw * 2 * (0.5 + (0.02 * l_bl / tt(Nr_twzm)) ^ 0.5) / (0.5 + (0.2 / tt(Nr_twzm)) ^ 0.5)
                    End Select
                Case 3 'ceownik gatunków standardowych
                    Select Case Categ

                        Case 1
                            K1lok = 0.18 * ((l_end + l_sb) / (1.5 * hw)) ^ 0.5
                            If K1lok > 0.15 Then
                                K1lok = 0.15
                            End If
                            ' The channel case sums the base and added reactions before applying
                            ' K1lok.
                            R_wRd2022 = (R_Rd + R_Rdw) * K1lok / 0.075
                        Case 2
                            ' Each thickness gets its own size factor, using l_bl with that row's
                            ' tt, before the two are added.
                            R_d1 = R_Rd * 2 * (0.5 + (0.02 * l_bl / tt(Wybr_t_nr)) ^ 0.5) / (0.5 + (0.2 / tt(Wybr_t_nr)) ^ 0.5)
                            R_wRd2022 = R_d1 + R_Rdw * 2 * (0.5 + (0.02 * l_bl / tt(Nr_twzm)) ^ 0.5) / (0.5 + (0.2 / tt(Nr_twzm)) ^ 0.5)
                    End Select
                Case 5 ' dwuteowniki dopuszczone z wykr. prostok.
                    Select Case Categ
                        Case 1
                            K1lok = 0.18 * ((l_end + l_sb) / (1.5 * hw)) ^ 0.5
                            If K1lok > 0.15 Then
                                K1lok = 0.15
                            End If
                            R_wRd2022 = R_Rdw * K1lok / 0.075
                        Case 2
                            R_wRd2022 = R_Rdw * 2 * (0.5 + (0.02 * l_bl / tt(Nr_twzm)) ^ 0.5) / (0.5 + (0.2 / tt(Nr_twzm)) ^ 0.5)
                    End Select

            End Select

        End If
        ' Doubles the added reaction R_Rdw.
        R2_Rdw = 2 * R_Rdw
        RB_Rdw = R_Rdw * 2 * (0.5 + Math.Sqrt(0.02 * b / tt(Nr_twzm))) / (0.5 + Math.Sqrt(0.2 / tt(Nr_twzm)))
        ' The bending capacity Mp_Rdw comes from the opposite-sign file, and M_Rdw below from the
        ' same-sign file.
        If Pozytyw = True Then
            typ = "n"
        Else
            typ = "p"
        End If

        Nazwarob = blstl(Nr_plikuS) & typ & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Nr_twzm - 1)
        Przewin(Ile_rek)
        For i = 1 To Il_i
            Input(1, VRd(i))
        Next
        FileClose(1)
        ' Threshold of 99% of the first span's load × span. For example, VRd(1) = 20 and Ile(1) =
        ' 1000 give 19800, so a span of 2000 qualifies once its load falls below 9.9.
        Vprog = 0.99 * VRd(1) * Ile(1)
        ' Column 1, and column 2 as well when the header has "+", are never tested.
        If p_skos = 0 Then
            i_start = 2
        Else
            i_start = 3
        End If
        For i = i_start To Il_i
            If VRd(i) < (Vprog / Ile(i)) Then
                ' qL²/8 with the span in metres. For example, load 9.5 at span 2000 gives 9.5·4/8
                ' = 4.75, times podzia.
                Mp_Rdw = VRd(i) * (Ile(i) / 1000) ^ 2 / 8 * podzia
                Exit For
            End If
        Next
        ' The 1.025 factor applies only to the value found by the scan. The check below overwrites
        ' it with the unscaled last-span value when no span qualified, or when the match was the
        ' last span.
        Mp_Rdw = Mp_Rdw * 1.025
        If i >= Il_i Then
            Mp_Rdw = VRd(Il_i) * (Ile(Il_i) / 1000) ^ 2 / 8 * podzia
        End If
        If Pozytyw = True Then
            typ = "p"
        Else
            typ = "n"
        End If

        Nazwarob = blstl(Nr_plikuS) & typ & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Nr_twzm - 1)
        Przewin(Ile_rek)
        For i = 1 To Il_i
            Input(1, VRd(i))
        Next
        FileClose(1)
        Vprog = 0.99 * VRd(1) * Ile(1)
        For i = i_start To Il_i
            If VRd(i) < (Vprog / Ile(i)) Then
                M_Rdw = VRd(i) * (Ile(i) / 1000) ^ 2 / 8 * podzia
                Exit For
            End If
        Next
        M_Rdw = M_Rdw * 1.025
        If i >= Il_i Then
            M_Rdw = VRd(Il_i) * (Ile(Il_i) / 1000) ^ 2 / 8 * podzia
        End If
    End Sub
    ''' <summary>
    ''' Fills the base-section fields (R_Rd, R2_Rd, RB_Rd, Mp_Rd, M_Rd), plus R_wRd2022 under the
    ''' newer standard, then loads the form's VRd table.
    ''' </summary>
    Private Sub WartosciRd()
        Dim Bazapd As String = ""
        Dim typ As String = ""
        Dim Il_i As Integer = 1
        Dim Ile(0 To 41) As Integer
        Dim p_skos As Integer
        Dim i_start As Integer
        Dim VRd(0 To 41) As Single
        Dim Vprog As Single
        Dim V_d As Single

        Sciezka = Application.StartupPath & "\Baza\"
        Bazapd = Application.StartupPath & "\BazaN\"

        Nazwarob = blstl(Nr_plikuS) & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        typ = LineInput(1)
        typ = LineInput(1)

        p_skos = InStrRev(typ, "+")
        Input(1, Il_i)
        typ = LineInput(1)
        For i = 1 To Il_i
            Input(1, Ile(i))
        Next
        FileClose(1)
        If Pozytyw = True Then
            typ = "p"
        Else
            typ = "n"
        End If
        Nazwarob = blstl(Nr_plikuS) & typ & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Wybr_t_nr - 1)
        Przewin(Ile_rek)
        For i = 1 To Il_i
            Input(1, VRd(i))
        Next
        FileClose(1)
        ' R_Rd keeps this column choice, which may be VRd(2).
        If pdp_skr = True And p_skos > 0 Then
            V_d = VRd(2) * Ile(1) / 2000 * podzia
        Else
            V_d = VRd(1) * Ile(1) / 2000 * podzia
        End If
        R_Rd = V_d
        ' Under Norma 2010 the jump skips R_wRd2022 entirely, so it keeps any earlier value.
        If Norma = 2010 Then
            prEN = " "
            GoTo przewin_1
        End If
        prEN = "(PN2025)"

        Select Case Categ
            Case 1
                K1lok = 0.18 * ((l_end + l_sb) / (1.5 * hw)) ^ 0.5
                ' Uses >= where the other methods use >. The capped value is the same either way.
                If K1lok >= 0.15 Then
                    K1lok = 0.15
                End If
                R_wRd2022 = V_d * K1lok / 0.075
            Case 2
                R_wRd2022 = V_d * 2 * (0.5 + (0.02 * l_bl / tt(Wybr_t_nr)) ^ 0.5) / (0.5 + (0.2 / tt(Wybr_t_nr)) ^ 0.5)

        End Select
przewin_1:
        ' Recomputed from column 1 regardless of pdp_skr, so RB_Rd always starts from VRd(1).
        V_d = VRd(1) * Ile(1) / 2000 * podzia
        RB_Rd = V_d * 2 * (0.5 + Math.Sqrt(0.02 * b / tt(Wybr_t_nr))) / (0.5 + Math.Sqrt(0.2 / tt(Wybr_t_nr)))
        R2_Rd = 2 * R_Rd

        ' The same scan as in WartosciWz follows, run on Wybr_t_nr rows instead of Nr_twzm.
        If Pozytyw = True Then
            typ = "n"
        Else
            typ = "p"
        End If

        Nazwarob = blstl(Nr_plikuS) & typ & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Wybr_t_nr - 1)
        Przewin(Ile_rek)
        For i = 1 To Il_i
            Input(1, VRd(i))
        Next
        FileClose(1)
        Vprog = 0.99 * VRd(1) * Ile(1)
        If p_skos > 0 Then
            i_start = 3
        Else
            i_start = 2
        End If
        For i = i_start To Il_i
            If VRd(i) < (Vprog / Ile(i)) Then
                Mp_Rd = VRd(i) * (Ile(i) / 1000) ^ 2 / 8 * podzia
                Exit For
            End If
        Next
        Mp_Rd = Mp_Rd * 1.025
        If i >= Il_i Then
            Mp_Rd = VRd(Il_i) * (Ile(Il_i) / 1000) ^ 2 / 8 * podzia
        End If

        If Pozytyw = True Then
            typ = "p"
        Else
            typ = "n"
        End If
        Nazwarob = blstl(Nr_plikuS) & typ & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Wybr_t_nr - 1)
        Przewin(Ile_rek)
        For i = 1 To Il_i
            Input(1, VRd(i))
        Next
        FileClose(1)
        Vprog = 0.99 * VRd(1) * Ile(1)
        For i = i_start To Il_i
            If VRd(i) < (Vprog / Ile(i)) Then
                M_Rd = VRd(i) * (Ile(i) / 1000) ^ 2 / 8 * podzia
                Exit For
            End If
        Next
        M_Rd = M_Rd * 1.025
        If i >= Il_i Then
            M_Rd = VRd(Il_i) * (Ile(Il_i) / 1000) ^ 2 / 8 * podzia
        End If
        ' The file is taken from the BazaN folder rather than Baza. Ile_t values are read into the
        ' form field and each is multiplied by podzia.
        Nazwarob = blstlV(Nr_plikuV) & ".dan"
        FileOpen(1, Bazapd & Nazwarob, OpenMode.Input)
        For i = 1 To Ile_t
            Input(1, Me.VRd(i))
            Me.VRd(i) = Me.VRd(i) * podzia
        Next
        FileClose(1)
    End Sub
    ''' <summary>
    ''' Computes the combined reaction R1 of the base thickness and the added thickness Nr_doda2.
    ''' Nr_doda2 is Object, so the arithmetic and the tt lookup bind at run time.
    ''' </summary>
    Private Sub WartosciWz2(ByVal Nr_doda2 As Object)
        Dim R_d1 As Single
        Dim typ As String
        Dim Il_i As Integer = 1
        Dim Ile(0 To 41) As Integer
        Dim p_skos As Integer
        Dim VRd(0 To 41) As Single

        Sciezka = Application.StartupPath & "\Baza\"
        Nazwarob = blstl(Nr_plikuS) & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        typ = LineInput(1)
        typ = LineInput(1)
        p_skos = InStrRev(typ, "+")
        Input(1, Il_i)
        typ = LineInput(1)
        For i = 1 To Il_i
            Input(1, Ile(i))
        Next
        FileClose(1)
        If Pozytyw = True Then
            typ = "p"
        Else
            typ = "n"
        End If
        Nazwarob = blstl(Nr_plikuS) & typ & ".dan"
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Wybr_t_nr - 1)
        Przewin(Ile_rek)
        For i = 1 To Il_i
            Input(1, VRd(i))
        Next
        FileClose(1)
        If pdp_skr = True And p_skos > 0 Then
            R_Rd = VRd(2) * Ile(1) / 2000 * podzia
        Else
            R_Rd = VRd(1) * Ile(1) / 2000 * podzia
        End If
        ' Nazwarob still names the same-sign file, so row Nr_doda2 is read from the same table as
        ' the base row.
        FileOpen(1, Sciezka & Nazwarob, OpenMode.Input)
        Ile_rek = 2 + 4 * (Nr_doda2 - 1)
        Przewin(Ile_rek)
        For i = 1 To Il_i
            Input(1, VRd(i))
        Next
        FileClose(1)
        If pdp_skr = True And p_skos > 0 Then
            R_Rdw = VRd(2) * Ile(1) / 2000 * podzia
        Else
            R_Rdw = VRd(1) * Ile(1) / 2000 * podzia
        End If
        ' Under 2022, R1 takes R_wRd2022. A Categ other than 1 or 2 leaves that value from an
        ' earlier call.
        If Norma = 2022 Then
            Select Case Categ
                Case 1
                    K1lok = 0.18 * ((l_end + l_sb) / (1.5 * hw)) ^ 0.5
                    If K1lok > 0.15 Then
                        K1lok = 0.15
                    End If
                    R_wRd2022 = (R_Rd + R_Rdw) * K1lok / 0.075
                Case 2
                    R_d1 = R_Rd * 2 * (0.5 + (0.02 * l_bl / tt(Wybr_t_nr)) ^ 0.5) / (0.5 + (0.2 / tt(Wybr_t_nr)) ^ 0.5)
                    R_wRd2022 = R_d1 + R_Rdw * 2 * (0.5 + (0.02 * l_bl / tt(Nr_doda2)) ^ 0.5) / (0.5 + (0.2 / tt(Nr_doda2)) ^ 0.5)
            End Select
            R1 = R_wRd2022
        Else
            ' Otherwise the two reactions are added without any size factor.
            R1 = R_Rd + R_Rdw
        End If
    End Sub
End Class
