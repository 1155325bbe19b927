''' <summary>
''' Tells the user that span nrL was longer than 14 500 mm and has been limited to it. It reads
''' only nrL and Jezyk and changes nothing; Pierwsza_Geo, which opens it, does the limiting.
''' </summary>
Public Class BP71_ZaduzeL
    Private Sub BP71_ZaduzeL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Jezyk
            Case 0
                Me.Text = "Uwaga:"
                Label1.Text = "Rozpiętość L" & nrL & " przekracza 14 500 mm." & vbNewLine & "Przyjęto L" & nrL & " = 14 500 mm."
            Case 1
                Me.Text = "Attention:"
                Label1.Text = "Span L" & nrL & " exceeds 14 500 mm." & vbNewLine & "L" & nrL & " = 14 500 mm assumed."
            Case 2
                Me.Text = "Внимание:"
                Label1.Text = "Пролёт L" & nrL & " превышает 14 500 мм." & vbNewLine & "Принято L" & nrL & " = 14 500 мм."
            Case 3
                Me.Text = "Vigyáz:"
                Label1.Text = "Az L" & nrL & " támaszköz nagyobb 14 500 mm-nél." & vbNewLine & "L" & nrL & " = 14 500 mm lett felvéve."
            Case 4
                Me.Text = "Pozor:"
                Label1.Text = "Rozpětí L" & nrL & " přesahuje 14 500 mm." & vbNewLine & "Přijato L" & nrL & " = 14 500 mm."
        End Select
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
