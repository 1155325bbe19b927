' W98_prt: a STAND-IN for the maker's report renderer and printer W98_prt.exe, which cannot be
' had. Own code, written from what its callers (BP7_Wyniki2, BP71_WynikiP, BP7_Wyniki_Uc2/Za2)
' write for it.
'
' Called as "W98_prt.exe <path of W_KK.txt>". W_KK.txt holds "<mode>, 0.85, 0.4, 0.9" (the mode
' and three numbers), then the paths of the .wyd files: the report (BP.wyd) and the header alone
' (BP1.wyd, for later pages). The stand-in draws the records of the first .wyd onto one white
' page image, 3.75 px per mm (the report's 180 mm make 675 px, the width of the results window's
' picture), as tall as the report, and saves it as PNG bytes in the folder of W_KK.txt, which
' the callers write beside the program (their Windows path, "...\W98_prt.exe", gives Mono no
' folder of this program to go by), in 32-bit ARGB (under Mono a 24-bit picture at least as
' wide as the window's PictureBox and taller than it stays blank there):
'   -20  $a2.emf                      (the preview that the results window loads)
'    -2  $a1.emf                      (the joint reports' preview)
'    -1  W98_prt_druk.png             (print on the default printer: the printed page)
'     1  W98_prt_drukW.png            (print with a printer choice)
'     2  W98_prt_eksport.png          (export)
'     3  nothing
' It exits with 0, with 1 when W_KK.txt or the .wyd cannot be read, with 2 for another mode.
'
' The .wyd records (UTF-16, one a line, numbers with a dot, lengths in mm, y downwards):
'   1,x,y,p[,...]            p = 0 moves the pen to x,y; p = 1 draws a line to it
'   3,x,y,f,w,h,...,weight,a then a line of text: h is the letter height, weight 700 is bold,
'                            y the baseline; an empty x goes on after the previous text, an
'                            empty y keeps its baseline, "@d" is an offset from the previous
'                            text (x from its end)
'   5,x,y,w,h                then the path of a picture, drawn into that box when it loads
' Other records (8 font set, 15 page break, 16/17 keep together) change nothing on this page.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Globalization
Imports System.IO

Module W98_prt

    Const Skala As Single = 3.75F   ' px per mm
    Const Szer As Single = 180.0F   ' page width in mm

    Function Main(args As String()) As Integer
        If args.Length < 1 Then Console.Error.WriteLine("W98_prt: W_KK.txt path missing") : Return 1
        Dim wkk = Sciezka(args(0))
        If Not File.Exists(wkk) Then Console.Error.WriteLine("W98_prt: no " & wkk) : Return 1
        Dim linie = File.ReadAllLines(wkk)
        Dim tryb As Integer = CInt(Liczba(linie(0).Split(","c)(0)))
        Dim cel As String
        Select Case tryb
            Case -20 : cel = "$a2.emf"
            Case -2 : cel = "$a1.emf"
            Case -1 : cel = "W98_prt_druk.png"
            Case 1 : cel = "W98_prt_drukW.png"
            Case 2 : cel = "W98_prt_eksport.png"
            Case 3 : Return 0
            Case Else : Console.Error.WriteLine("W98_prt: mode " & tryb) : Return 2
        End Select
        Dim wyd = If(linie.Length > 1, Sciezka(linie(1).Trim()), "")
        If Not File.Exists(wyd) Then Console.Error.WriteLine("W98_prt: no " & wyd) : Return 1
        Using strona = Rysuj(File.ReadAllLines(wyd))
            strona.Save(Path.Combine(Path.GetDirectoryName(Path.GetFullPath(wkk)), cel), ImageFormat.Png)
        End Using
        Return 0
    End Function

    ''' <summary>The callers write Windows paths; on Unix the backslashes become slashes.</summary>
    Function Sciezka(p As String) As String
        If Path.DirectorySeparatorChar = "/"c Then Return p.Replace("\"c, "/"c)
        Return p
    End Function

    Function Liczba(s As String) As Single
        Dim v As Single
        Single.TryParse(s.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, v)
        Return v
    End Function

    ''' <summary>Draws the records onto a white page tall enough for the lowest y in them.</summary>
    Function Rysuj(rek As String()) As Bitmap
        Dim maxY As Single = 297
        For Each r In rek
            Dim p = r.Split(","c)
            If p.Length >= 3 AndAlso (p(0) = "1" OrElse p(0) = "3" OrElse p(0) = "5") AndAlso Not p(2).StartsWith("@") Then
                Dim y = Liczba(p(2)) + If(p(0) = "5" AndAlso p.Length > 4, Liczba(p(4)), 0)
                If y + 15 > maxY Then maxY = y + 15
            End If
        Next
        Dim bmp As New Bitmap(CInt(Szer * Skala), CInt(maxY * Skala), PixelFormat.Format32bppArgb)
        Using g = Graphics.FromImage(bmp), pioro As New Pen(Color.Black, 1)
            g.Clear(Color.White)
            g.TextRenderingHint = Text.TextRenderingHint.AntiAlias
            Dim px, py As Single          ' pen position
            Dim ty, tKoniec As Single     ' previous text: baseline and end
            Dim k = 0
            While k < rek.Length
                Dim p = rek(k).Split(","c)
                Select Case p(0).Trim()
                    Case "1"
                        If p.Length >= 4 Then
                            Dim x = Liczba(p(1)), y = Liczba(p(2))
                            If p(3).Trim() = "1" Then g.DrawLine(pioro, px * Skala, py * Skala, x * Skala, y * Skala)
                            px = x : py = y
                        End If
                    Case "3"
                        k += 1
                        Dim tekst = If(k < rek.Length, rek(k), "")
                        Dim x = Pozycja(p(1), tKoniec, tKoniec)
                        Dim y = Pozycja(If(p.Length > 2, p(2), ""), ty, ty)
                        Dim h = If(p.Length > 5, Liczba(p(5)), 3.4F)
                        If h <= 0 Then h = 3.4F
                        Dim styl = If(p.Length > 11 AndAlso Liczba(p(11)) >= 700, FontStyle.Bold, FontStyle.Regular)
                        Using f As New Font(FontFamily.GenericSansSerif, h * Skala, styl, GraphicsUnit.Pixel)
                            Dim wznies = f.Size * f.FontFamily.GetCellAscent(styl) / f.FontFamily.GetEmHeight(styl)
                            g.DrawString(tekst, f, Brushes.Black, x * Skala, y * Skala - wznies, StringFormat.GenericTypographic)
                            tKoniec = x + g.MeasureString(tekst, f, New PointF(0, 0), StringFormat.GenericTypographic).Width / Skala
                        End Using
                        ty = y
                    Case "5"
                        k += 1
                        If p.Length >= 5 AndAlso k < rek.Length Then
                            Dim plik = Sciezka(rek(k).Trim())
                            If File.Exists(plik) Then
                                Try
                                    Using obraz = Image.FromFile(plik)
                                        g.DrawImage(obraz, Liczba(p(1)) * Skala, Liczba(p(2)) * Skala, Liczba(p(3)) * Skala, Liczba(p(4)) * Skala)
                                    End Using
                                Catch ex As Exception
                                    Console.Error.WriteLine("W98_prt: " & plik & ": " & ex.Message)
                                End Try
                            End If
                        End If
                End Select
                k += 1
            End While
        End Using
        Return bmp
    End Function

    ''' <summary>A text coordinate: a number, "@d" (offset from odniesienie) or empty (puste).</summary>
    Function Pozycja(s As String, odniesienie As Single, puste As Single) As Single
        s = s.Trim()
        If s = "" Then Return puste
        If s.StartsWith("@") Then Return odniesienie + Liczba(s.Substring(1))
        Return Liczba(s)
    End Function
End Module
