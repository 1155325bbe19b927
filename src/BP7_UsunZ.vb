''' <summary>
''' Reads a support number, checks it and removes the lap joint at that support by editing the
''' shared state (Zakl_LP, TypSzcze, Ile_Z, Nr_podp_edy). Kontynuacja tells the caller the outcome:
''' it is True only after a successful removal, and False after Back or a rejected number.
''' </summary>
Public Class BP7_UsunZ

    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Kontynuacja = False
        Me.Close()
    End Sub

    Private Sub B7_UzunZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Select Case Jezyk
            Case 0
                Me.Label1.Text = "Nr podpory"
            Case 1
                Me.Label1.Text = "Support number"
            Case 2
                Me.Label1.Text = "Номер опоры"
            Case 3
                Me.Label1.Text = "Támaszték száma"
            Case 4
                Me.Label1.Text = "Číslo podpory"
        End Select

        ' Jezyk doubles as the image index, so images 0–4 of imlPrzyciski must stay in the same
        ' language order as the Select Case.
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
    End Sub
    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click

        Kontynuacja = True
        Dim nr As UInt32
        Dim bl As Boolean = False

        Dim txt1 As String
        Dim txt2 As String

        Select Case Jezyk
            Case 0
                Me.Text = "Usuń zakład"
                txt1 = "Nieprawidłowy numer podpory!"
                txt2 = "Uwaga:"
            Case 1
                Me.Text = "Discard lap joint"
                txt1 = "Incorrect support number!"
                txt2 = "Attention:"
            Case 2
                Me.Text = "Отмени нахлёстку"
                txt1 = "Неправильный номер опоры!"
                txt2 = "Внимание:"
            Case 3
                Me.Text = "Töröld a toldást"
                txt1 = "Rossz a támaszték száma!"
                txt2 = "Vigyáz:"
            Case 4
                Me.Text = "Odstraň přesah"
                txt1 = "Neplatné číslo přesahu"
                txt2 = "Pozor:"
        End Select

        If txbNr_podp_edy.Text = "" Then
            MsgBox(txt1, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, txt2)
            Kontynuacja = False
        ElseIf Not IsNumeric(txbNr_podp_edy.Text) OrElse CDbl(txbNr_podp_edy.Text) < 0 OrElse Math.Round(CDbl(txbNr_podp_edy.Text)) + If(TypPodp(1) = 3, 1, 0) > TypPodp.GetUpperBound(0) Then
            MsgBox(txt1, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, txt2)
            Kontynuacja = False
        Else
            ' When support 1 has type 3, numbering shifts by one, so an entry of 2 addresses
            ' support 3.
            If TypPodp(1) = 3 Then nr = CInt(txbNr_podp_edy.Text) + 1 Else nr = CInt(txbNr_podp_edy.Text)

            ' Only a support whose TypPodp is 5 is accepted; any other value is reported as an
            ' invalid number.
            If TypPodp(nr) <> 5 Then
                MsgBox(txt1, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, txt2)
                Kontynuacja = False
            Else
                Nr_podp_edy = nr
                Zakl_LP(1, nr) = 0
                Zakl_LP(2, nr) = 0
                ' Ile_Z drops by one per removal, matching the two Zakl_LP entries just zeroed.
                Ile_Z = Ile_Z - 1
                ' Spans nr-1 and nr flank the support. A value of 30 falls to 10 on the left span
                ' and 20 on the right; any other value becomes 0.
                If TypSzcze(nr - 1) = 30 Then TypSzcze(nr - 1) = 10 Else TypSzcze(nr - 1) = 0
                If TypSzcze(nr) = 30 Then TypSzcze(nr) = 20 Else TypSzcze(nr) = 0
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub BP7_UsunZ_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Activated also fires when a MsgBox closes, so a rejected entry is wiped before the next
        ' try.
        txbNr_podp_edy.Text = String.Empty
        txbNr_podp_edy.Focus()
    End Sub

End Class
