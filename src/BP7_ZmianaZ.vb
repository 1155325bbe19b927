Public Class BP7_ZmianaZ
    ''' <summary>
    ''' Holds the entry after CInt, which rounds it to a whole number, so "12.6" becomes 13 before
    ''' the range check.
    ''' </summary>
    Dim Zrob As Integer

    ''' <summary>
    ''' Closes the dialog without touching Zlok, so the current length stays as it was.
    ''' </summary>
    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Me.Close()
    End Sub

    Private Sub Koz_ZmianaZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Jezyk
            Case 0
                Text = "Długość styku"
                Label1.Text = "Podaj nową długość styku"

            Case 1
                Text = "Contact length"
                Label1.Text = "Enter new contact length"

            Case 2
                Text = "Длина сопряжения"
                Label1.Text = "Введи новую длину сопряжения"

            Case 3
                Text = "Csatlakozás hossza"
                Label1.Text = "adj meg új csatlakozási hosszt"

            Case 4
                Text = "Délka styku"
                Label1.Text = "Zadej novou délku styku"

        End Select
        ' Images 0 to 4 are the per-language continue pictures, in the same order as the Jezyk
        ' cases above.
        btnDalej.Image = imlPrzyciski.Images(Jezyk)

        Dim dl, par2, par1 As Single
        Wyroznik(Ident, par1, par2, dl)
        ' Of the values filled by Wyroznik, only dl is used here, as the input for the lower
        ' bound.
        Zmin = Mini_Z(dl)
        Zmax = Maxi_Z()
        ' btnDalej_Click checks against these same Zmin and Zmax values.
        lblZakres.Text = Format(Zmin, "") + " ≤ Z ≤ " + Format(Zmax, "") + " mm"

        txbZ.Text = Format(Zlok, "")


    End Sub

    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        Dim Komunikat As String = ""

        Select Case Jezyk
            Case 0
                Komunikat = "Podana wartość jest poza dopuszczalnym zakresem!"
            Case 1
                Komunikat = "The entered value is outside the allowable range!"
            Case 2
                Komunikat = "Данное значение вне допускаемого интервала!"
            Case 3
                Komunikat = "Megadott érték kivül esik megengedett tartományon!"
            Case 4
                Komunikat = "Uvedená hodnota je mimo povolený rozsah!"
        End Select

        If Not IsNumeric(txbZ.Text) Then
            MsgBox(Komunikat, MsgBoxStyle.Critical, UwagaS)
            Exit Sub
        End If
        ' With Zmin 10 and Zmax 20, an entry of "13" is stored in Zlok and closes the dialog,
        ' while "25" shows the message and the dialog stays open.
        Zrob = CInt(txbZ.Text)
        If Zrob > Zmax Or Zrob < Zmin Then
            MsgBox(Komunikat, MsgBoxStyle.Critical, UwagaS)
            Exit Sub
        Else
            Zlok = Zrob
            Close()
        End If

    End Sub

End Class
