Imports System.Drawing.Imaging
Imports System.IO
Imports System.Drawing.Bitmap
Imports System.Drawing.Printing
Public Class BP7_Wyniki_Uc2

    Private Sub BP7_Wyniki_Uc2_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Jezyk values 0 to 4 choose the caption. Any other value keeps the designer caption
        ' "BP7_Wyniki_Uc2".
        Select Case BP7_Moddule.Jezyk
            Case 0
                Me.Text = "Wyniki - Połączenie uciąglające II"
            Case 1
                Me.Text = "Results - Continuity joint II"
            Case 2
                Me.Text = "Результаты - Жесткое сопряжение II"
            Case 3
                Me.Text = "Eredmények - Folyamatos csatlakozás II"
            Case 4
                Me.Text = "Výsledky - Pevné spojení II"
        End Select


        ' OpenMode.Output truncates W_KK.txt, so each renderer run sees only the three lines
        ' written here: a list of numbers, then the two .wyd paths. Channel 1 is closed before
        ' ZapisUc2_dlaW98 runs.
        FileOpen(1, Application.StartupPath() & "\W_KK.txt", OpenMode.Output)
        Print(1, "-2,0.85,0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath() & "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath() & "\BP1.wyd" & vbCrLf)
        FileClose(1)
        ' The report is written after the control file and before the renderer starts, because the
        ' Shell call below blocks until the renderer exits.
        ZapisUc2_dlaW98()
        Dim k As Integer
        ' Both paths are wrapped in quotes so that a start-up folder containing spaces stays one
        ' argument. Wait=True holds the UI thread until W98_prt.exe exits, which is why $a1.emf
        ' can be read on the next line.
        k = Shell("""" & Application.StartupPath() & "\W98_prt.exe"" " & " """ & Application.StartupPath() & "\W_KK.txt""", AppWinStyle.Hide, True)
        ' If the renderer left no $a1.emf, this read throws FileNotFoundException.
        PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath() & "\$a1.emf")))

        ' The control file is rewritten with 3 as its first value. That value is the only field
        ' that differs between the handlers: -2 on load, 3 here, 2 for EMF, -1 for print and 1 for
        ' print with device choice.
        FileOpen(1, Application.StartupPath() & "\W_KK.txt", OpenMode.Output)
        Print(1, "3,0.85,0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath() & "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath() & "\BP1.wyd" & vbCrLf)
        FileClose(1)

        Dim j As Integer
        ' With a Timeout of 0, the load does not wait for this second run to finish.
        j = Shell("""" & Application.StartupPath() & "\W98_prt.exe"" " & " """ & Application.StartupPath() & "\W_KK.txt""", AppWinStyle.Hide, True, 0)


    End Sub

    ''' <summary>
    ''' Unlike the two print handlers, this one does not reload the preview after the renderer
    ''' exits.
    ''' </summary>
    Private Sub tbEMF_Click(sender As Object, e As EventArgs) Handles tbEMF.Click
        FileOpen(1, Application.StartupPath() & "\W_KK.txt", OpenMode.Output)
        Print(1, "2, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath() & "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath() & "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Dim k As Integer
        k = Shell("""" & Application.StartupPath() & "\W98_prt.exe"" " & " """ & Application.StartupPath() & "\W_KK.txt""", AppWinStyle.Hide, True)
    End Sub

    Private Sub tbPrint_Click(sender As Object, e As EventArgs) Handles tbPrint.Click
        FileOpen(1, Application.StartupPath() & "\W_KK.txt", OpenMode.Output)
        Print(1, "-1, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath() & "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath() & "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Dim k As Integer
        k = Shell("""" & Application.StartupPath() & "\W98_prt.exe"" " & " """ & Application.StartupPath() & "\W_KK.txt""",
                  AppWinStyle.Hide, True)
        ' After the renderer exits, $a1.emf is read again, so the window shows whatever file that
        ' run left.
        PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath() & "\$a1.emf")))

    End Sub

    Private Sub tbPrintW_Click(sender As Object, e As EventArgs) Handles tbPrintW.Click
        FileOpen(1, Application.StartupPath() & "\W_KK.txt", OpenMode.Output)
        Print(1, "1, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath() & "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath() & "\BP1.wyd" & vbCrLf)
        FileClose(1)
        Dim k As Integer
        k = Shell("""" & Application.StartupPath() & "\W98_prt.exe"" " & " """ & Application.StartupPath() & "\W_KK.txt""",
                  AppWinStyle.Hide, True)
        PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath() & "\$a1.emf")))


    End Sub

    ''' <summary>
    ''' The designer sets ControlBox to False, so this button is the window's visible way to close.
    ''' </summary>
    Private Sub tbWroc_Click(sender As Object, e As EventArgs) Handles tbWroc.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the results report through kan, mostly as pairs of lines: a numeric record carrying
    ''' the Y position Akty, then the text to place there. Glowka must run first, and Nozka must run
    ''' last before kan.Close, so every line is written before the renderer is called.
    ''' </summary>
    Private Sub ZapisUc2_dlaW98()

        Dim NazwaStyku = "", Lacz1 As String = ""
        Glowka()     'Głowa:   
        ' From 24 the rows advance by 5.5 once, then by 4.5 each: 29.5, 34, 38.5, 43, 47.5, 52,
        ' 56.5 and 61, ending at 65.5.
        Akty = 24.0  'Wpisuje na ekranie współrzędną Y i zmniejsza ją o odpowiednią ilość mm 

        ' Only language 2 gets the extra record "8,1" before the first row.
        If Jezyk = 2 Then kan.WriteLine("8,1") 'inkr,delta Y
        kan.WriteLine("3,3.," & NaszFor(Akty) & ",1,2.7,5.5,1.,0.,0,0,0,700,5")
        kan.WriteLine(Msgtxt(31) & "  " & Format(Nr_podp_Uc))


        kan.WriteLine("5,105.5," & NaszFor(Akty) & ",65.3,35.5")

        ' Case 8 picks a picture by comparing thicknesses: t3P 1.5 against t3L 1.2 gives
        ' Ucgl8.bmp, and equal values give Ucgl9.bmp. Values such as 81 and 82 fall through to
        ' Ucgl0.bmp.
        Select Case PrzypadUci2
            Case 1, 3
                NazwaStyku = "Ucgl0.bmp"
            Case 2
                NazwaStyku = "Ucgl2.bmp"
            Case 4, 5
                NazwaStyku = "Ucgl4.bmp"
            Case 6, 7
                NazwaStyku = "Ucgl7.bmp"
            Case 8
                If t3P > t3L Then
                    NazwaStyku = "Ucgl8.bmp"
                Else
                    NazwaStyku = "Ucgl9.bmp"
                End If
            Case Else
                NazwaStyku = "Ucgl0.bmp"
        End Select
        kan.WriteLine(Application.StartupPath & "\Styki\" & NazwaStyku)    'Tabela dla stykiem

        Akty += 5.5
        kan.WriteLine("3,3.," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")


        ' NazwaStyku is reused here for the thickness text. "#0.00" always gives two decimals, so
        ' case 8 with t1A 1, t2B 1.2, t3L 1.5 and t3P 1.25 reads 1.00 / 1.20 / 1.25 / 1.50,
        ' smaller t3 first, with the current culture's decimal separator.
        Select Case PrzypadUci2
            Case 1 To 3
                NazwaStyku = Format(t_do_lacz, "#0.00")
                Lacz1 = Format(Nos_lacz, "#0.00")
            Case 4, 5
                NazwaStyku = Format(t1A, "#0.00") + " / " + Format(t2B, "#0.00") + " / " + Format(t3P, "#0.00")
                Lacz1 = Format(Nos_lacz1, "#0.00") + " / " + Format(Nos_lacz2, "#0.00") + " / " + Format(Nos_lacz3, "#0.00")
            Case 6, 7
                NazwaStyku = Format(t2B, "#0.00") + " / " + Format(t1A, "#0.00") + " / " + Format(t3L, "#0.00")
                Lacz1 = Format(Nos_lacz1, "#0.00") + " / " + Format(Nos_lacz2, "#0.00") + " / " + Format(Nos_lacz3, "#0.00")
            Case 8
                NazwaStyku = Format(t1A, "#0.00") + " / " + Format(t2B, "#0.00") + " / " + Format(Math.Min(t3L, t3P), "#0.00") + " / " + Format(Math.Max(t3L, t3P), "#0.00")
                Lacz1 = Format(Nos_lacz, "#0.00")
            Case 81
                NazwaStyku = Format(t1A, "#0.00") + " / " + Format(t2B, "#0.00") + " / " + Format(Math.Min(t3L, t3L), "#0.00")
                Lacz1 = Format(Nos_lacz, "#0.00")
            Case 82
                NazwaStyku = Format(t1A, "#0.00") + " / " + Format(t2B, "#0.00") + " / " + Format(Math.Min(t3P, t3P), "#0.00")
                Lacz1 = Format(Nos_lacz, "#0.00")
        End Select
        kan.WriteLine(Ident + "   t = " + NazwaStyku + " mm")

        ' This record repeats the row's Akty, so the L text lands on the same row as the
        ' thickness.
        kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")


        ' When TypPodp(1) = 3, span Nr_podp_Uc is compared with the next span; otherwise it is
        ' compared with the previous one. The longer span is printed. With Nr_podp_Uc 2, L(2) 3000
        ' and L(3) 4500, the first branch prints 4500. Both indices must lie inside L.
        If TypPodp(1) = 3 Then
            kan.WriteLine("   L = " & Format(Math.Max(L(Nr_podp_Uc), L(Nr_podp_Uc + 1)) & " mm", ""))
        Else
            kan.WriteLine("   L = " & Format(Math.Max(L(Nr_podp_Uc - 1), L(Nr_podp_Uc)) & " mm", ""))

        End If

        Akty += 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(32) & "  " & NazwaWkr)

        Akty += 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(33) & "  " & Lacz1 & " kN") 'nos styku

        Akty += 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        ' Int rounds toward minus infinity, so Zlok 152.8 prints as 152 and -3.2 prints as -4.
        kan.WriteLine("Z = " & Int(Zlok) & " mm") 'sila lokalna

        Akty += 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(Msgtxt(34) & "  " & Format(A_ram, "###0") & " mm") 'efekt szerokosc rozkladu ram

        Akty += 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        ' The M and V labels are split across three records at the same Akty so that IndexL can
        ' add " Ed" after each letter before its value.
        kan.WriteLine(Msgtxt(38) & "  M") 'mom moment w rygli
        IndexL(" Ed")
        kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" = " & Format(Muc, "###0.00") & " kNm/m,   V") 'sila tnaca
        IndexL(" Ed")
        kan.WriteLine("3,," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        kan.WriteLine(" = " & Format(Quc, "###0.00") & " kN/m")
        Akty += 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")

        kan.WriteLine(Msgtxt(35) & Format(Ile_wkr, "###0"))
        Akty += 4.5
        kan.WriteLine("3,3.," & NaszFor(Akty) & ",1,1.7,3.5,1.,0.,0,0,0,400,5")
        ' The second count is twice Ile_wkr, so 7 gives 14. "###0" rounds to whole numbers.
        kan.WriteLine(Msgtxt(36) & "  " & Format(2 * Ile_wkr, "###0") & "  " & Msgtxt(37)) 'liczba wkretów na tablicy

        Akty += 4.5

        Nozka()
        kan.Close()


    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
End Class
