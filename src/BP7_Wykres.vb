''' <summary>
''' Draws the results from shared arrays (MG_UGP, MG_MPP, MG_UG, obc_P, Wspol_W) into three
''' off-screen bitmaps during Load, saves them to image files and closes itself. SkalaU must run
''' before any diagram is drawn, because it sets the pixel scales.
''' </summary>
Public Class BP7_Wykres

    ''' <summary>
    ''' Each Graphics draws on the bitmap of the matching name and is disposed when its drawing is
    ''' done; Paint later reuses the names for the window surface.
    ''' </summary>
    Dim Wykres, Wezly, Sily As Graphics
    Dim WykresVirt, WezlyVirt, SilyVirt As Bitmap
    Dim Pisak1, Pisak2, Pisak3, Pisak4, Pisak5, pisak6 As Pen
    Dim SkalM, SkalQ, SkalU, SkalX As Single  'skale w pixelach
    Dim Cyfry As Font
    ''' <summary>
    ''' kal is the chart bitmap height and kal2 is the y of the zero axis at its middle, so values
    ''' can reach kal2 pixels either side.
    ''' </summary>
    Dim kal, kal2 As Integer

    Private Sub BP7_Wykres_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        kal = 200
        kal2 = 100
        WykresVirt = New Bitmap(945, kal, Imaging.PixelFormat.Format24bppRgb) 'format taki jak ekran -> format24bppRgb
        WezlyVirt = New Bitmap(945, 19, Imaging.PixelFormat.Format24bppRgb) 'format taki jak ekran -> format24bppRgb
        SilyVirt = New Bitmap(945, 22, Imaging.PixelFormat.Format24bppRgb)
        Pisak1 = New Pen(Color.Black, 1)
        Pisak2 = New Pen(Color.Green, 3)
        Pisak3 = New Pen(Color.Magenta, 2)
        Pisak4 = New Pen(Color.Red, 1)
        Pisak5 = New Pen(Color.Blue, 1)
        pisak6 = New Pen(Color.Black, 2)
        Cyfry = New Font("Arial", 10, FontStyle.Regular)

        'Wyzerowanie bitmapy
        InicjujObszar()
        Sily = Graphics.FromImage(SilyVirt)
        Sily.Clear(Color.White)

        'Określenie skali wykresu
        Wykres.DrawLine(Pisak1, 20, kal2, 930, kal2) ' oś odciętych
        ' Must come before the loops below, which read SkalU, SkalX, SkalM and SkalQ.
        SkalaU()

        'Rysowanie wykresu Ugiec {
        Dim X1, X2, Y1, Y2, M1, M2, Q1, Q2 As Single
        ' A negative position in column 2 ends an element's point list. Bitmap y grows downward,
        ' so a positive deflection is drawn below the axis. X adds the element offset Wspol_W(i-1)
        ' before scaling, so all elements share one 910-pixel axis starting at x=20.
        For i As Integer = 1 To NL
            For j = 1 To 76
                If MG_UGP(i, j + 1, 2) < 0 Then Exit For
                Y1 = kal2 + MG_UGP(i, j, 1) * SkalU
                Y2 = kal2 + MG_UGP(i, j + 1, 1) * SkalU
                X1 = 20 + CSng((MG_UGP(i, j, 2) + Wspol_W(i - 1)) * SkalX)
                X2 = 20 + CSng((MG_UGP(i, j + 1, 2) + Wspol_W(i - 1)) * SkalX)
                Wykres.DrawLine(Pisak2, X1, Y1, X2, Y2)
            Next
        Next

        'Rysowanie wykresu N,T  {
        Dim xmax As Integer
        ' Moments add to kal2, so positive moments hang below the axis; shear subtracts, so
        ' positive shear rises above it.
        For i As Integer = 1 To NL
            For j = 1 To 100
                If MG_MPP(i, j + 1, 3) < 0 Then Exit For
                X1 = 20 + CSng((MG_MPP(i, j, 3) + Wspol_W(i - 1)) * SkalX)
                X2 = 20 + CSng((MG_MPP(i, j + 1, 3) + Wspol_W(i - 1)) * SkalX)
                M1 = kal2 + MG_MPP(i, j, 2) * SkalM
                M2 = kal2 + MG_MPP(i, j + 1, 2) * SkalM
                Wykres.DrawLine(Pisak3, X1, M1, X2, M2)
            Next
            ' xmax keeps the index of the last valid point. After the outer loop it belongs to
            ' element NL and is used for the right-end closing line.
            For j = 1 To 100
                If MG_MPP(i, j + 1, 3) < 0 Then
                    xmax = j
                    Exit For
                End If
                X1 = 20 + CSng((MG_MPP(i, j, 3) + Wspol_W(i - 1)) * SkalX)
                X2 = 20 + CSng((MG_MPP(i, j + 1, 3) + Wspol_W(i - 1)) * SkalX)
                Q1 = kal2 - MG_MPP(i, j, 1) * SkalQ
                Q2 = kal2 - MG_MPP(i, j + 1, 1) * SkalQ
                Wykres.DrawLine(Pisak4, X1, Q1, X2, Q2)
            Next
            ' Draws a vertical step at the node between elements, from this element's last shear
            ' value to the next element's first, so a change there shows as a jump.
            If i < NL Then
                Y1 = Q2
                Y2 = kal2 - MG_MPP(i + 1, 1, 1) * SkalQ
                Wykres.DrawLine(Pisak4, X2, Y1, X2, Y2)
            End If
        Next
        'rysowanie wykresu N,T celowe przed wykonaniem grafiki dodatkowej

        Wykres.DrawLine(Pisak4, 20, kal2, 20, kal2 - MG_MPP(1, 1, 1) * SkalQ)
        Wykres.DrawLine(Pisak4, 930, kal2, 930, kal2 - MG_MPP(NL, xmax, 1) * SkalQ)
        ' Disposing the Graphics leaves the drawing in WykresVirt.
        Wykres.Dispose() 'usunięcie obiektu Wykres

        'Wykres wezPunktów
        Dim NrWezla As Integer
        Wezly.DrawString(Format(1, ""), Cyfry, Brushes.Black, 15, 3)
        For i As Integer = 2 To NP - 1
            ' Uses the same scale as SkalX. With TotalL1 = 6000 and Wspol_W(1) = 3, node 2 is
            ' placed at 15 + 1000*3*910/6000 = 470, and Int truncates the result. The first and
            ' last labels use the fixed x values 15 and 925.
            NrWezla = Int(15 + 1000 * Wspol_W(i - 1) * 910 / TotalL1)
            Wezly.DrawString(Format(i, ""), Cyfry, Brushes.Black, NrWezla, 3)
        Next
        Wezly.DrawString(Format(NP, ""), Cyfry, Brushes.Black, 925, 3)
        Wezly.Dispose()  'usunięcie obiektu Wezly

        'Wykres działających sił
        Sily.DrawLine(pisak6, 20, 20, 930, 20) 'rysowanie prostej unosnienie

        'rozmieszczenie sił
        Dim silX As Integer
        ' j is not local and the loops above leave it changed, so it is reset here. Only loads
        ' whose row 5 equals the absolute value of jj_f are drawn.
        j = Math.Abs(jj_f)

        For k = 1 To Ile_Pc
            If obc_P(5, k) = j Then 'działanie sił poziomych
                ' Row 3 is in the same units as TotalL1, so there is no factor of 1000 here as
                ' there is for the node labels.
                silX = Int(15 + obc_P(3, k) * 910 / TotalL1)
                ' A positive row 1 gives a red arrow with its head at y=18, just above the line at
                ' y=20. Any other value gives a blue arrow with its head at the top.
                If obc_P(1, k) > 0 Then 'dodatnie w dół
                    Sily.DrawLine(Pisak4, silX, 2, silX, 18)
                    Sily.DrawLine(Pisak4, silX, 18, silX - 5, 13)
                    Sily.DrawLine(Pisak4, silX, 18, silX + 5, 13)
                Else
                    Sily.DrawLine(Pisak5, silX, 2, silX, 18)
                    Sily.DrawLine(Pisak5, silX, 2, silX - 5, 13)
                    Sily.DrawLine(Pisak5, silX, 2, silX + 5, 13)
                End If
            End If
        Next k

        Sily.Dispose()

        ' Requests a repaint; Close below still runs within this same Load call.
        Me.Invalidate() 'przerysowanie okna po wyjściu z procedury Load
        'końcowe rysowanie
        ' Image.Save hands the path to GDI+ as it is, so the names are joined with the platform's
        ' separator rather than "\".
        WykresVirt.Save(IO.Path.Combine(Application.StartupPath, "Wykres.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
        WykresVirt.Save(IO.Path.Combine(Application.StartupPath, "Wykres.png"), System.Drawing.Imaging.ImageFormat.Png)
        WezlyVirt.Save(IO.Path.Combine(Application.StartupPath, "Wezly.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)
        WezlyVirt.Save(IO.Path.Combine(Application.StartupPath, "Wezly.png"), System.Drawing.Imaging.ImageFormat.Png)
        SilyVirt.Save(IO.Path.Combine(Application.StartupPath, "Sily.bmp"), System.Drawing.Imaging.ImageFormat.Bmp)

        Me.Close() 'zamknięcie okna wykresu

    End Sub

    Private Sub InicjujObszar()
        Wykres = Graphics.FromImage(WykresVirt)
        Wykres.Clear(Color.White)   'zerowanie tla bitmapy
        Wezly = Graphics.FromImage(WezlyVirt)
        Wezly.Clear(Color.White)
    End Sub

    ''' <summary>
    ''' Takes the largest absolute deflection from MG_UG and the extreme moment (column 2) and shear
    ''' (column 1) values from MG_MPP. Each scale maps the largest value to 100 or 112 pixels and is
    ''' then reduced by 0.75. For example, a peak moment of 40 gives SkalM = 112/40*0.75 = 2.1, so
    ''' it is drawn 84 pixels from the axis, inside the 200-pixel bitmap.
    ''' </summary>
    Private Sub SkalaU()
        Dim MX, MY, MXdod, MYdod As Single
        Dim QX, QY As Single
        MX = Math.Abs(MG_UG(1, 1))
        MY = Math.Abs(MG_UG(1, 2))
        MXdod = -1000000
        MYdod = 1000000
        QX = -1000000
        QY = 1000000
        For i = 1 To NL
            If Math.Abs(MG_UG(i, 1)) > MX Then MX = Math.Abs(MG_UG(i, 1))
            If Math.Abs(MG_UG(i, 2)) > MY Then MY = Math.Abs(MG_UG(i, 2))
            ' Uses the shared j. Starting at row 0, it reads row j+1 while row j's position is not
            ' negative.
            j = 0
            Do While MG_MPP(i, j, 3) >= 0
                j = j + 1
                If MG_MPP(i, j, 2) > MXdod Then MXdod = MG_MPP(i, j, 2)
                If MG_MPP(i, j, 2) < MYdod Then MYdod = MG_MPP(i, j, 2)
                If MG_MPP(i, j, 1) > QX Then QX = MG_MPP(i, j, 1)
                If MG_MPP(i, j, 1) < QY Then QY = MG_MPP(i, j, 1)
            Loop
        Next
        If MX >= Math.Abs(MY) Then
            SkalU = 100 / MX
        Else
            SkalU = 100 / Math.Abs(MY) 'wszystko na wysokosc oknna do 200
        End If
        ' Maps TotalL1/1000 onto 910 pixels, matching the axis from 20 to 930.
        SkalX = 910 / (TotalL1 / 1000)
        If MXdod >= Math.Abs(MYdod) Then
            SkalM = 112 / MXdod
        Else
            SkalM = 112 / Math.Abs(MYdod) 'zakladka wykresu MNQT
        End If
        If QX >= Math.Abs(QY) Then
            SkalQ = 112 / QX
        Else
            SkalQ = 112 / Math.Abs(QY) 'zakladka wykresu NTQ
        End If

        SkalU = 0.75 * SkalU
        SkalM = 0.75 * SkalM
        SkalQ = 0.75 * SkalQ

    End Sub

    ''' <summary>
    ''' Copies the finished bitmaps to the window. Only WykresVirt and WezlyVirt are shown; SilyVirt
    ''' goes only to file.
    ''' </summary>
    Private Sub BP7_Wykres_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Wykres = e.Graphics
        Wykres.DrawImage(WykresVirt, 10, 65, WykresVirt.Width, WykresVirt.Height)
        'Wezly rysowanie obiektu graphicgs w petli program sie sypie
        Wezly = e.Graphics
        Wezly.DrawImage(WezlyVirt, 10, 65 + WykresVirt.Height, WezlyVirt.Width, WezlyVirt.Height)

    End Sub

    Private Sub BP7_Wykres_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Pisak1.Dispose()
        Pisak2.Dispose()
        Pisak3.Dispose()
        Pisak4.Dispose()
        Pisak5.Dispose()
        pisak6.Dispose()
        Cyfry.Dispose()
        WykresVirt.Dispose()
        WezlyVirt.Dispose()
        SilyVirt.Dispose()
    End Sub

End Class
