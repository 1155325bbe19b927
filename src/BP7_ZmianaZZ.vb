Option Strict Off
Public Class BP7_ZmianaZZ
    ''' <summary>
    ''' Zrob holds each parsed entry in turn while it is range-checked.
    ''' </summary>
    Private Zrob, Zmin1 As Integer
    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        Me.Close()
    End Sub
    Private Sub BP7_ZmianaZZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Jezyk selects the language, 0 to 4, and also picks the matching Next button image from
        ' imlPrzyciski.
        Select Case Jezyk
            Case 0 : Me.Text = "Długość zakładu"
                Label1.Text = "Podaj nową długość zakładu"
            Case 1 : Me.Text = "Lap length"
                Label1.Text = "Enter new lap length"
            Case 2 : Me.Text = "Длина нахлёстки"
                Label1.Text = "Введи новую длину нахлёстки"
            Case 3 : Me.Text = "Toldás hossza"
                Label1.Text = "Adj meg új toldás hosszt"
            Case 4 : Me.Text = "Délka překrytí"
                Label1.Text = "Zadej novou délku překrytí"
        End Select
        btnDalej.Image = imlPrzyciski.Images.Item(Jezyk)
        ' The range shown here uses the same Zmin and Zmax that the Next button checks against.
        lblZakres.Text = Format(Zmin, "") & " ≤ Z ≤ " & Format(Zmax, "") & " mm"
        txbZ.Text = Format(ZlokL, "")
        txbZp.Text = Format(ZlokP, "")
    End Sub
    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        Dim kom As String = ""
        Select Case Jezyk
            Case 0 : kom = "Podana wartość jest poza dopuszczalnym zakresem!"
            Case 1 : kom = "Given value is outside of the admissible scope!"
            Case 2 : kom = "Данное значение вне допускаемого интервала!"
            Case 3 : kom = "Megadott érték kivül esik megengedett tartományon!"
            Case 4 : kom = "Uvedená hodnota je mimo povolený rozsah!"
        End Select
        If Not IsNumeric(txbZ.Text) Then MsgBox(kom, MsgBoxStyle.Critical, UwagaS) : Exit Sub
        ' Option Strict Off converts the text implicitly, so a fractional entry is rounded to a
        ' whole number before the range check.
        Zrob = txbZ.Text
        If Zrob > Zmax Or Zrob < Zmin Then MsgBox(kom, MsgBoxStyle.Critical, UwagaS) : Exit Sub
        ' The left value is stored before the right one is checked, so a rejected right entry
        ' still leaves the new left length in ZlokL.
        ZlokL = Zrob
        If Not IsNumeric(txbZp.Text) Then MsgBox(kom, MsgBoxStyle.Critical, UwagaS) : Exit Sub
        Zrob = txbZp.Text
        If Zrob > Zmax Or Zrob < Zmin Then MsgBox(kom, MsgBoxStyle.Critical, UwagaS) : Exit Sub
        ' For example, left 300 and right 250 give Zlok 250 with "(P)", while 300 and 300 give
        ' Zlok 300 with no side marker.
        ZlokP = Zrob : Zlok = ZlokL : LPLP = "(L)"
        If ZlokP < Zlok Then Zlok = ZlokP : LPLP = "(P)"
        If ZlokL = ZlokP Then LPLP = ""
        Me.Close()
    End Sub
End Class
