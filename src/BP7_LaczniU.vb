''' <summary>
''' The user's own connector, chosen as the last entry of the connector list in BP7_Uciag2/3 and
''' BP7_Zaklad2/3. The user types the connector's name and the capacity of one connector (kN) in
''' the governing thickness t_do_lacz, which the caller has set. Next stores them in NazwaWkr and
''' Nos_lacz and sets Kontynuacja; Back leaves both unchanged and clears Kontynuacja, so that the
''' caller stops instead of counting with an old or zero capacity.
''' </summary>
Public Class BP7_LaczniU
    ''' <summary>
    ''' Message for a missing name or a capacity that is not a number above zero.
    ''' </summary>
    Dim Komunikat As String = ""

    Private Sub BP7_LaczniU_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Jezyk
            Case 0
                Text = "Łącznik użytkownika"
                Label1.Text = "Podaj nazwę łącznika i jego nośność"
                lblNazwa.Text = "Nazwa:"
                lblNos.Text = "Nośność jednego łącznika:"
                Komunikat = "Podaj nazwę i nośność większą od zera!"
            Case 1
                Text = "User's connector"
                Label1.Text = "Enter the connector's name and its capacity"
                lblNazwa.Text = "Name:"
                lblNos.Text = "Capacity of one connector:"
                Komunikat = "Enter a name and a capacity greater than zero!"
            Case 2
                Text = "Другой сoeдинитель"
                Label1.Text = "Введи название соединителя и его несущую способность"
                lblNazwa.Text = "Название:"
                lblNos.Text = "Несущая способность соединителя:"
                Komunikat = "Введи название и несущую способность больше нуля!"
            Case 3
                Text = "Felhasználó kötőeleme"
                Label1.Text = "Adj meg a kötőelem nevét és teherbírását"
                lblNazwa.Text = "Név:"
                lblNos.Text = "Egy kötőelem teherbírása:"
                Komunikat = "Adj meg nevet és nullánál nagyobb teherbírást!"
            Case 4
                Text = "Uživatelský spoj"
                Label1.Text = "Zadej název spojovacího prvku a jeho únosnost"
                lblNazwa.Text = "Název:"
                lblNos.Text = "Únosnost jednoho spojovacího prvku:"
                Komunikat = "Zadej název a únosnost větší než nula!"
        End Select
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        ' The capacity is asked for the thinnest connected sheet, the one that governs.
        lblt.Text = "t = " & Format(t_do_lacz, "#0.00") & " mm"
        ' Closing by any other way than Next counts as Back.
        Kontynuacja = False
    End Sub

    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        Dim Nos As Single = CzytajSng(txbNos.Text)
        If Trim(txbNazwa.Text) = "" Or Not WyjscieSng Or Nos <= 0 Then
            MsgBox(Komunikat, MsgBoxStyle.Critical, UwagaS)
            Exit Sub
        End If
        NazwaWkr = Trim(txbNazwa.Text)
        Nos_lacz = Nos
        Kontynuacja = True
        Close()
    End Sub

    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Kontynuacja = False
        Close()
    End Sub
End Class
