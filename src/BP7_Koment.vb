''' <summary>
''' Edits the report's title lines: Nagl4 (the title, printed by Glowka on one or two lines, at most
''' 84 characters) and Nagl6 (the line under it, 47 characters printed). Back leaves both as they
''' were; Dalej stores the boxes. The caller rebuilds the report afterwards, and Zapisz_B7cfg (on
''' the report's Back and Exit) saves them in BP7.cfg. Kontynuacja is not touched.
''' </summary>
Public Class BP7_Koment
    Private Sub BP7_Koment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Jezyk
            Case 0
                Me.Text = "Komentarz"
                Label1.Text = "Tytuł"
                Label2.Text = "Opis"
            Case 1
                Me.Text = "Comment"
                Label1.Text = "Title"
                Label2.Text = "Description"
            Case 2
                Me.Text = "Комментарий"
                Label1.Text = "Заголовок"
                Label2.Text = "Описание"
            Case 3
                Me.Text = "Megjegyzés"
                Label1.Text = "Cím"
                Label2.Text = "Leírás"
            Case 4
                Me.Text = "Komentář"
                Label1.Text = "Název"
                Label2.Text = "Popis"
        End Select
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        txbNagl4.Text = Nagl4
        txbNagl6.Text = Nagl6
    End Sub
    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Me.Close()
    End Sub
    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        Nagl4 = txbNagl4.Text
        Nagl6 = txbNagl6.Text
        Me.Close()
    End Sub
End Class
