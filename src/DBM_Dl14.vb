''' <summary>
''' The message DBM_EdytPc shows for a point-load row it cannot take, chosen by DL14Styl: 14 when
''' the position lies outside the beam, 0..TotalL1, and 18 when the load factor lies outside
''' 0.8..2.0, the range DBM_EdytPc checks. It is shown modally, once per bad row, and OK closes it;
''' nothing is read back.
''' </summary>
Public Class DBM_Dl14

    Private Sub DBM_Dl14_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim L As String = NaszFor(TotalL1, "0")
        Select Case Jezyk
            Case 0
                Me.Text = "Uwaga!"
                Select Case DL14Styl
                    Case 14 : Label1.Text = "Położenie siły skupionej poza belką <0.." & L & "> mm."
                    Case 18 : Label1.Text = "Współczynnik obciążenia poza przedziałem <0.8..2.0>."
                End Select
            Case 1
                Me.Text = "Warning!"
                Select Case DL14Styl
                    Case 14 : Label1.Text = "Point load position outside the beam <0.." & L & "> mm."
                    Case 18 : Label1.Text = "Load factor outside the range <0.8..2.0>."
                End Select
            Case 2
                Me.Text = "Внимание!"
                Select Case DL14Styl
                    Case 14 : Label1.Text = "Положение силы вне балки <0.." & L & "> мм."
                    Case 18 : Label1.Text = "Коэффицент нагрузки вне интервала <0.8..2.0>."
                End Select
            Case 3
                Me.Text = "Figyelem!"
                Select Case DL14Styl
                    Case 14 : Label1.Text = "Az erő helye nincs a tartón <0.." & L & "> mm."
                    Case 18 : Label1.Text = "Terhelési tényező kiesik a tartományból <0.8..2.0>."
                End Select
            Case 4
                Me.Text = "Pozor!"
                Select Case DL14Styl
                    Case 14 : Label1.Text = "Poloha síly mimo nosník <0.." & L & "> mm."
                    Case 18 : Label1.Text = "Koeficient zatížení mimo rozsah <0.8..2.0>."
                End Select
        End Select
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Close()
    End Sub
End Class
