Imports System
Imports System.IO


''' <summary>
''' Shows the results of the second lap-joint case by driving an external helper program through a
''' small instruction file. Each toolbar action rewrites W_KK.txt on file number 1 with a leading
''' code and the report file paths, runs W98_prt.exe on it hidden, and waits for it to end. Where a
''' preview is wanted, the action then reloads $a1.emf into the picture box from a copy of the
''' file in memory. On load, ZapisZa2_dlaW98 writes and closes the report through kan before the
''' helper's first run. Every handler closes file number 1 before returning, because each of them
''' opens it again.
''' </summary>
Public Class BP7_Wyniki_Za2

    Private Sub BP7_Wyniki_Za2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any Jezyk value outside 0 to 4 leaves the designer title in place.
        Select Case Jezyk
            Case 0
                Me.Text = "Wyniki - Połączenie zakładkowe II"
            Case 1
                Me.Text = "Results - Lap joint II"
            Case 2
                Me.Text = "Результаты - Нахлёстка II"
            Case 3
                Me.Text = "Eredmény - toldás II"
            Case 4
                Me.Text = "Výsledky - Překrytí II"
        End Select
        'Zapis do pliku dla W98
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        ' The first field differs per action: -2 here, 3 for the second run at load, 2 for EMF, -1
        ' for print and 1 for print with a chosen printer.
        Print(1, "-2,0.85,0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        FileClose(1)
        ' Runs after FileClose and before Shell, so the helper starts only once the instruction
        ' file and the report have both been written.
        ZapisZa2_dlaW98()
        Dim i As Integer
        ' Wait is True, so the EMF below is read only after the helper has exited.
        i = Shell("""" & Application.StartupPath & "\W98_prt.exe""  """ & Application.StartupPath & "\W_KK.txt" & """", vbHide, True)
        ' The read throws if $a1.emf does not exist when the helper finishes.
        PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath & "\$a1.emf")))

        'Zapis do pliku dla W98
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)

        Print(1, "3,0.85,0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        FileClose(1)
        ' Second helper run at load with code 3, started after the preview has already been
        ' loaded.
        i = Shell("""" & Application.StartupPath & "\W98_prt.exe""  """ & Application.StartupPath & "\W_KK.txt" & """", vbHide, True, 0)
    End Sub

    Private Sub tbEMF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEMF.Click
        'Zapis do pliku dla W98
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        ' Unlike the load runs, the save, print and print-with-printer actions list BP1.wyd as a
        ' second path.
        Print(1, "2, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbNewLine)
        FileClose(1)
        Dim i As Integer
        i = Shell("""" & Application.StartupPath & "\W98_prt.exe""  """ & Application.StartupPath & "\W_KK.txt" & """", vbHide, True)
    End Sub

    Private Sub tbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPrint.Click
        'Zapis do pliku dla W98
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "-1, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbNewLine)
        FileClose(1)
        Dim i As Integer
        ' Timeout -1 makes Shell wait for the helper without a time limit before the preview is
        ' reloaded.
        i = Shell("""" & Application.StartupPath & "\W98_prt.exe""  """ & Application.StartupPath & "\W_KK.txt" & """", vbHide, True, -1)
        PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath & "\$a1.emf")))
    End Sub

    Private Sub tbPrintW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPrintW.Click
        'Zapis do pliku dla W98
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "1, 0.85, 0.4, 0.9" & vbNewLine)
        Print(1, Application.StartupPath & "\BP.wyd" & vbNewLine)
        Print(1, Application.StartupPath & "\BP1.wyd" & vbNewLine)
        FileClose(1)
        Dim i As Integer
        i = Shell("""" & Application.StartupPath & "\W98_prt.exe""  """ & Application.StartupPath & "\W_KK.txt" & """", vbHide, True)
        PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath & "\$a1.emf")))
    End Sub

    Private Sub tbWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbWroc.Click
        ' The form has no control box, so this button is the form's own way to close it.
        Close()
    End Sub
    Private Sub ZapisZa2_dlaW98()
        Dim Identa As String = ""
        Dim No_lacza As String = ""
        Call Glowka()
        ' Akty is a running position formatted into each control record; it starts at 24.0 and
        ' becomes 29.5 after the picture block, then grows by 4.5 per row (34.0, 38.5, 43.0 and so
        ' on).
        Akty = 24
        If Jezyk = 2 Then kan.WriteLine("8,1") ' dla rosyjskiego drukowania
        ' Each text line follows a control record carrying the current Akty; records that start
        ' "3,," reuse that value without advancing it.
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,2.7,5.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(39) & "  " & Format(Nr_podp_Uc, ""))
        kan.WriteLine("5,105.5," & NaszFor(Akty, "##0.0") & ",65.3,35.5")
        ' Case 8 depends on t3L and t3P: t3L = 10 with t3P = 8 gives Zakl8.bmp, while equal values
        ' give Zakl9.bmp.
        Select Case PrzypadZak2
            Case 1, 3
                Identa = "Zakl1.bmp"
            Case 2
                Identa = "Zakl2.bmp"
            Case 4, 5
                Identa = "Zakl4.bmp"
            Case 6, 7
                Identa = "Zakl6.bmp"
            Case 8
                If t3L > t3P Then
                    Identa = "Zakl8.bmp"
                Else
                    Identa = "Zakl9.bmp"
                End If
            Case Else
                Identa = "Zakl2.bmp"
        End Select
        kan.WriteLine(Application.StartupPath & "\Styki\" & Identa)

        ' Identa now stops holding the image name and is reused for the thickness text.
        Akty = Akty + 5.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        Select Case PrzypadZak2
            Case 1 To 3
                Identa = Format(t_do_lacz, "#0.00")
                No_lacza = Format(Nos_lacz, "#0.00")
            Case 4, 6
                Identa = Format(t1A, "#0.00") & " / " & Format(t_do_lacz, "#0.00")
                No_lacza = Format(Nos_lacz2, "#0.00") & " / " & Format(Nos_lacz, "#0.00")
            Case 5
                Identa = Format(t1A, "#0.00") & " / " & Format(t2B, "#0.00") & " / " & Format(t3P, "#0.00")
                No_lacza = Format(Nos_lacz1, "#0.00") & " / " & Format(Nos_lacz2, "#0.00") & " / " & Format(Nos_lacz3, "#0.00")
            Case 7
                Identa = Format(t2B, "#0.00") & " / " & Format(t1A, "#0.00") & " / " & Format(t3L, "#0.00")
                No_lacza = Format(Nos_lacz1, "#0.00") & " / " & Format(Nos_lacz2, "#0.00") & " / " & Format(Nos_lacz3, "#0.00")
            ' Thicknesses run smallest to largest of t3L and t3P, then t1A: t3L = 10, t3P = 8 and
            ' t1A = 12 give "8.00 / 10.00 / 12.00", with forces in the order 3, 2, 1.
            Case 8
                Identa = Format(Math.Min(t3L, t3P), "#0.00") & " / " & Format(Math.Max(t3L, t3P), "#0.00") & " / " & Format(t1A, "#0.00")
                No_lacza = Format(Nos_lacz3, "#0.00") & " / " & Format(Nos_lacz2, "#0.00") & " / " & Format(Nos_lacz1, "#0.00")
            Case 51
                Identa = Format(Math.Min(t3P, t3P), "#0.00") & " / " & Format(Math.Max(t3L, t3P), "#0.00") & " / " & Format(t1A, "#0.00")
                No_lacza = Format(Nos_lacz3, "#0.00") & " / " & Format(Nos_lacz2, "#0.00") & " / " & Format(Nos_lacz1, "#0.00")
            Case 71
                Identa = Format(Math.Min(t3L, t3L), "#0.00") & " / " & Format(Math.Max(t3L, t3P), "#0.00") & " / " & Format(t1A, "#0.00")
                No_lacza = Format(Nos_lacz3, "#0.00") & " / " & Format(Nos_lacz2, "#0.00") & " / " & Format(Nos_lacz1, "#0.00")
        End Select
        kan.WriteLine(Ident & "   t = " & Identa & " mm")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        ' When TypPodp(1) is 3, the length is the larger of L at Nr_podp_Uc and the next index;
        ' otherwise it is the larger of the previous index and Nr_podp_Uc.
        If TypPodp(1) = 3 Then
            kan.WriteLine("   L = " & Format(Math.Max(L(Nr_podp_Uc), L(Nr_podp_Uc + 1)) & " mm", ""))
        Else
            kan.WriteLine("   L = " & Format(Math.Max(L(Nr_podp_Uc - 1), L(Nr_podp_Uc)) & " mm", ""))
        End If
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(32) & "  " & NazwaWkr)
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(33) & "  " & No_lacza & " kN")
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(34) & "  " & Format(A_ram, "###0") & " mm")
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(40) & "  " & Format(Zlok, "###0") & " mm " & LPLP)
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(38))
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")

        kan.WriteLine("    " & Msgtxt(55) & ":  " & Format(MomZak, "###0.00") & " kNm/m")
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine("    " & Msgtxt(56) & ": V")
        ' The line is split around IndexL calls, and the records that follow use the same Akty so
        ' the text continues on one row.
        IndexL(" A,Ed")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" = " & Format(SipZak1, "###0.00") & ",   V")
        IndexL(" B,Ed")
        kan.WriteLine("3,," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        ' Takes the larger absolute value of the two MG_SW entries: -3.2 and 2.5 give "3.20".
        kan.WriteLine(" = " & Format(Math.Abs(Math.Max(Math.Abs(MG_SW(PW(AktPZ) - 1, 4)), Math.Abs(MG_SW(PW(AktPZ), 3)))), "###0.00") & " kN/m")
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(57) & "  A: " & Format(Nuc(1), "###0.00") & ",  B: " & Format(Nuc(2), "###0.00") & " kN/m")
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(41) & " A:  " & Format(Ile_wkr, "###0"))
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(41) & " B:  " & Format(Ile_wkr2, "###0"))
        Akty = Akty + 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty, "##0.0") & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        ' The total counts Ile_wkr twice: Ile_wkr = 4 and Ile_wkr2 = 3 give 11.
        kan.WriteLine(Msgtxt(36) & "  " & Format(2 * Ile_wkr + Ile_wkr2, "###0") & "  " & Msgtxt(37))
        Akty = Akty + 4.5
        Nozka()
        ' Closing kan after the footer ends the report before Load runs the helper on it.
        kan.Close()

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub
End Class
