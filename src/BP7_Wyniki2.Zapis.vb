Partial Public Class BP7_Wyniki2
    Inherits Form

    ''' <summary>
    ''' Writes the beam report to kan in a fixed order: header, data section, node table, results,
    ''' shifting moments, maximum utilisation line, deflections, footer. It then closes kan, so
    ''' nothing may be written to the report after this method returns. The node table holds at most
    ''' 14 node columns per block, so more than 14 nodes produce a second block below the first.
    ''' </summary>
    Private Sub Zapis_W2_dlaW98()
        Dim k As Integer = 0
        BP7_Moddule.Glowka()
        ' Akty is the running vertical position for drawing. Every section below reads it for its
        ' coordinates and advances it past what it drew, so the call order decides the layout.
        Dim HAkt As Single = 24
        BP7_Moddule.Akty = HAkt
        Rep_danych()
        Dim xpprz, ypprz, ppr As Single

        BP7_Moddule.kan.WriteLine("3,5.," & NaszFor(BP7_Moddule.Akty) & ",1,1.6,3.4,1.,0.,0,0,0,400,5")
        BP7_Moddule.kan.WriteLine(Msgtxt(29))

        BP7_Moddule.Akty = Akty + 2.5
        Dim DlugSTR As Single
        Dim Nadzz As Integer
        Dim xwyz As Single

        ' The table width is a 16-unit label column plus 11 units per node plus a margin of 3. NP
        ' = 5 gives 16 + 55 + 3 = 74, and NP = 14 gives exactly 173, the cap used when there are
        ' more nodes.
        If NP <= 14 Then
            DlugSTR = 16 + NP * 11 + 3
            Nadzz = NP
        Else
            DlugSTR = 173
            Nadzz = 14
        End If

        ' Three text rows, 6 units apart, start 4 units below the top rule. With Akty at 26.5 they
        ' sit at 30.5, 36.5 and 42.5, inside the bands bounded by the rules at Akty, +6, +12 and
        ' +18.
        xwyz = Akty + 4
        xpprz = xwyz + 6
        ypprz = xpprz + 6

        BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty) & ",0")
        BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty) & ",1")
        'Naglowek nowy--------------------------------------------------------
        BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty + 6) & ",0")
        BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty + 6) & ",1")
        BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty + 12) & ",0")
        BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty + 12) & ",1")
        BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty + 18) & ",0")
        BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty + 18) & ",1")
        BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty) & ",0")
        BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty + 18) & ",1")

        BP7_Moddule.kan.WriteLine("3,5.," & NaszFor(xwyz) & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
        BP7_Moddule.kan.WriteLine(Msgtxt(77))
        BP7_Moddule.kan.WriteLine("3,5.," & NaszFor(xpprz) & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
        BP7_Moddule.kan.WriteLine("x =")
        BP7_Moddule.kan.WriteLine("3,5.," & NaszFor(ypprz) & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
        BP7_Moddule.kan.WriteLine(Msgtxt(78))

        ' Each node column starts at x = 19 + 11·i and is drawn as a line through all three bands.
        ' The node number is placed 4 units in and the coefficient 1 unit in. For i = 0 the column
        ' is at 19 (text at 23 and 20); for i = 13 it is at 162 and ends at the table edge of 173.
        For i = 0 To Nadzz - 1
            ppr = 19 + i * 11
            BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(ppr, "###0.0") & "," & BP7_Moddule.NaszFor(BP7_Moddule.Akty) & ",0")
            BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(ppr, "###0.0") & "," & BP7_Moddule.NaszFor(BP7_Moddule.Akty + 18) & ",1")
            ppr = ppr + 4
            BP7_Moddule.kan.WriteLine("3," & NaszFor(ppr, "##") & "," & NaszFor(xwyz) & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
            BP7_Moddule.kan.WriteLine(CStr(i + 1))
            BP7_Moddule.kan.WriteLine("3," & NaszFor(ppr - 3, "##") & "," & NaszFor(xpprz) & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
            ' The coefficient is scaled by 1000 and printed as a whole number.
            BP7_Moddule.kan.WriteLine(NaszFor(1000 * Wspol_W(i), "0"))
        Next

        ' Fills the third row for nodes 1 to Nadzz. The following pair then closes the table at x
        ' = DlugSTR.
        KodyW(1, Nadzz, ypprz)
        'Rozpoczecie kodow
        BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty) & ",0")
        BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty + 18) & ",1")
        BP7_Moddule.Akty = BP7_Moddule.Akty + 4.3
        ' The second block covers nodes 15 to NP and has its own width. NP = 20 gives 16 + 6·11 +
        ' 3 = 85.
        If BP7_Moddule.NP > 14 Then
            BP7_Moddule.kan.WriteLine("15,49.0")

            BP7_Moddule.Akty = Akty + 16
            DlugSTR = 16 + (NP - 14) * 11 + 3
            xwyz = Akty + 4
            xpprz = xwyz + 6
            ypprz = xpprz + 6
            'Naglowek nowy-------------------------------------------------------------------------------------------------
            BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty) & ",0")
            BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty) & ",1")
            BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty + 6) & ",0")
            BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty + 6) & ",1")
            BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty + 12) & ",0")
            BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty + 12) & ",1")
            BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty + 18) & ",0")
            BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty + 18) & ",1")
            BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty) & ",0")
            BP7_Moddule.kan.WriteLine("1,3.," & NaszFor(BP7_Moddule.Akty + 18) & ",1")
            BP7_Moddule.kan.WriteLine("3,5.," & NaszFor(xwyz) & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
            BP7_Moddule.kan.WriteLine("węzeł:")
            BP7_Moddule.kan.WriteLine("3,5.," & NaszFor(xpprz) & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
            BP7_Moddule.kan.WriteLine("x =")
            BP7_Moddule.kan.WriteLine("3,5.," & NaszFor(ypprz) & ",1,1.4,3.3,1.,0.,0,0,0,400,5")

            BP7_Moddule.kan.WriteLine("Kod")
            BP7_Moddule.kan.WriteLine("1,19.," & NaszFor(BP7_Moddule.Akty) & ",0")
            BP7_Moddule.kan.WriteLine("1,19.," & NaszFor(BP7_Moddule.Akty + 18) & ",1")


            ' i keeps its real node index, so Wspol_W and the printed number (i + 1) stay correct,
            ' while the x position restarts at 19.
            For i = 14 To BP7_Moddule.NP - 1
                ppr = 19 + (i - 14) * 11
                BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(ppr, "###0.0") & "," & BP7_Moddule.NaszFor(BP7_Moddule.Akty) & ",0")
                BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(ppr, "###0.0") & "," & BP7_Moddule.NaszFor(BP7_Moddule.Akty + 18) & ",1")
                ppr = ppr + 4
                BP7_Moddule.kan.WriteLine("3," & NaszFor(ppr, "##") & "," & NaszFor(xwyz) & ",1,1.4,3.3,1.,0.,0,0,0,400,5")

                BP7_Moddule.kan.WriteLine(CStr(i + 1))
                BP7_Moddule.kan.WriteLine("3," & NaszFor(ppr - 3, "##") & "," & NaszFor(xpprz) & ",1,1.4,3.3,1.,0.,0,0,0,400,5")
                BP7_Moddule.kan.WriteLine(NaszFor(1000 * Wspol_W(i), "0"))
            Next

            ' Fills the third row for nodes 15 to NP at this block's ypprz.
            KodyW2(15, NP, ypprz)
            BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty) & ",0")
            BP7_Moddule.kan.WriteLine("1," & BP7_Moddule.NaszFor(DlugSTR, "###0.0") & "," & NaszFor(BP7_Moddule.Akty + 18) & ",1")

        End If
        ' Moves below the table so the result sections start clear of it.
        BP7_Moddule.Akty = BP7_Moddule.Akty + 24

        'Wyniki
        Wyniki_Wy()

        ' Momenty Przesuwajace
        MomentyTAK()
        Wyniki_MPrz()
        ' Concentrated forces are written only when podzia is below 1.
        If podzia < 1 Then
            Sily_Skupione()
        End If

        BP7_Moddule.kan.WriteLine("3,50.," & NaszFor(BP7_Moddule.Akty + 0.5) & ",1,1.8,3.6,1.,0.,0,0,0,700,5")
        ' A MaksWyk of 0.873 prints as "87.3 %".
        BP7_Moddule.kan.WriteLine(Msgtxt(50) & "  " & Format(100 * MaksWyk, "###0.0") & " %")
        BP7_Moddule.Akty = BP7_Moddule.Akty + 5

        'Ugiecia
        Wyniki_Ugie()
        BP7_Moddule.Nozka()
        ' Closing here ends the report, so Nozka must be the last write.
        BP7_Moddule.kan.Close()
    End Sub

End Class
