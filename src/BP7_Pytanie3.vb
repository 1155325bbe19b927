''' <summary>
''' Asks for the span to check against formula 6.27 and stores it in the shared Nr_prze_edy1,
''' without touching any span or support array. Load localises the title, label and Dalej image by
''' Jezyk and resets Tryb_powrotu to 0. Activated pre-fills span 1, and btnDalej_Click closes the
''' dialog only for a number from 1 to Ile_L.
''' </summary>
Public Class BP7_Pytanie3
    Private Sub BP7_Pytanie3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Jezyk
            Case 0
                Me.Text = "Wzór 6.27 "
                Label1.Text = "Nr przęsła"
            Case 1
                Me.Text = "Clause 6.27"
                Label1.Text = "Span number"
            Case 2
                Me.Text = "Условие 6.27"
                Label1.Text = "Номер пролёта"
            Case 3
                Me.Text = "6.27 minta"
                Label1.Text = "Támasz száma"
            Case 4
                Me.Text = "Hodnota 6.27"
                Label1.Text = "Číslo rozpětí"
        End Select
        ' Images 0 to 4 are the Dalej button in Jezyk order, the same layout as the image list in
        ' BP7_Pytanie2.
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        Tryb_powrotu = 0
    End Sub
    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        ' Back clears Kontynuacja and closes; Nr_prze_edy1 keeps whatever value it last held.
        Kontynuacja = False
        Me.Close()
    End Sub
    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        Dim Informacja As String = ""
        Dim Odpowiedz As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question
        Dim Komunikat1 As String
        Dim Komunikat2 As String
        Dim Komunikat3 As String
        Select Case Jezyk
            Case 0
                Komunikat1 = "Podaj numer przęsła!"
                Komunikat2 = "Uwaga:"
                Komunikat3 = "Zły numer przęsła"
            Case 1
                Komunikat1 = "Enter span number!"
                Komunikat2 = "Attention:"
                Komunikat3 = "Incorrect span number"
            Case 2
                Komunikat1 = "Введи номер пролёта!"
                Komunikat2 = "Внимание:"
                Komunikat3 = "Неправильны номер пролёта"
            Case 3
                Komunikat1 = "Add meg a támasz számát"
                Komunikat2 = "Vigyáz:"
                Komunikat3 = "Rossz a támasz száma"
            Case 4
                Komunikat1 = "Zadej číslo rozpětí!"
                Komunikat2 = "Pozor:"
                Komunikat3 = "Neplatné číslo rozpětí"
        End Select
        ' Empty or out-of-range input warns, clears Kontynuacja and keeps the dialog open. A valid
        ' number sets Kontynuacja and closes the dialog, so the caller goes on to the check.
        If txbNumer.Text = "" Then
            MessageBox.Show(Komunikat1, Komunikat2, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Kontynuacja = False
        Else
            If Not Integer.TryParse(txbNumer.Text, Nr_prze_edy1) Then Nr_prze_edy1 = 0
            ' No support types are checked here: any span from 1 to Ile_L is accepted, for example
            ' 3 when Ile_L = 4.
            If Nr_prze_edy1 < 1 Or Nr_prze_edy1 > Ile_L Then
                MessageBox.Show(Komunikat3, Komunikat2, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Kontynuacja = False
            Else
                Kontynuacja = True
                Me.Close()
            End If
        End If
    End Sub
    Private Sub txbNumer_TextChanged(sender As Object, e As EventArgs) Handles txbNumer.TextChanged
    End Sub
    ''' <summary>
    ''' The box is refilled with 1 on every activation, so pressing Dalej without editing selects
    ''' span 1.
    ''' </summary>
    Private Sub BP7_Pytanie3_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        txbNumer.Focus()
        txbNumer.Text = "1"
    End Sub
End Class
