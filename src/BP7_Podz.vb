''' <summary>
''' Asks for the rib pitch (m), the sheet height (mm) and the number of folds of a sheet whose key
''' is not in Baza\blSty.txt. Wyroznik shows it modally with j_hbl = 1 (ask the height too) and
''' takes podzia_kop as the pitch and w_hbl as the height; n_fald is set here, so that the next
''' Wyroznik call for the same sheet does not ask again. A negative pitch, or Back, leaves
''' podzia_kop below zero, which the callers read as cancel; then w_hbl and n_fald are not touched.
''' </summary>
Public Class BP7_Podz

    ''' <summary>Message text and title for a value that cannot be taken, set by Jezyk in Load.</summary>
    Private txt1, txt2 As String

    Private Sub BP7_Podz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case Jezyk
            Case 0
                Me.Text = "BP7 - Podziałka"
                Label4.Text = "Brak danych profilu - podaj:"
                Label1.Text = "Podziałka żeber [m]"
                Label2.Text = "Wysokość blachy [mm]"
                Label3.Text = "Liczba fałd"
                txt1 = "Nieprawidłowa wartość!"
                txt2 = "Uwaga:"
            Case 1
                Me.Text = "BP7 - Rib pitch"
                Label4.Text = "No profile data - enter:"
                Label1.Text = "Rib pitch [m]"
                Label2.Text = "Sheet height [mm]"
                Label3.Text = "Number of folds"
                txt1 = "Incorrect value!"
                txt2 = "Attention:"
            Case 2
                Me.Text = "BP7 - Шаг гофров"
                Label4.Text = "Нет данных профиля - введите:"
                Label1.Text = "Шаг гофров [м]"
                Label2.Text = "Высота листа [мм]"
                Label3.Text = "Число гофров"
                txt1 = "Неправильное значение!"
                txt2 = "Внимание:"
            Case 3
                Me.Text = "BP7 - Bordaosztás"
                Label4.Text = "Nincs profiladat - add meg:"
                Label1.Text = "Bordaosztás [m]"
                Label2.Text = "Lemez magassága [mm]"
                Label3.Text = "Bordák száma"
                txt1 = "Hibás érték!"
                txt2 = "Vigyáz:"
            Case 4
                Me.Text = "BP7 - Rozteč vln"
                Label4.Text = "Chybí údaje profilu - zadej:"
                Label1.Text = "Rozteč vln [m]"
                Label2.Text = "Výška profilu [mm]"
                Label3.Text = "Počet vln"
                txt1 = "Neplatná hodnota!"
                txt2 = "Pozor:"
        End Select
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        ' The height is asked only when the caller wants it (j_hbl = 1).
        Label2.Visible = (j_hbl = 1) : txbHbl.Visible = (j_hbl = 1)
    End Sub

    ''' <summary>
    ''' A negative pitch cancels. Otherwise the pitch and the height must be above zero and the
    ''' number of folds a whole number from 1 to 7 (Pc_nf holds 7 folds); a wrong entry is reported
    ''' and the dialog stays open.
    ''' </summary>
    Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click
        Dim po As Single = CzytajSng(txbPodz.Text)
        Dim ok As Boolean = WyjscieSng
        If ok And po < 0 Then
            podzia_kop = po
            Me.Close()
            Exit Sub
        End If
        Dim hbl As Single = w_hbl
        If j_hbl = 1 Then
            hbl = CzytajSng(txbHbl.Text)
            ok = ok And WyjscieSng
        End If
        Dim nf As Single = CzytajSng(txbNfald.Text)
        ok = ok And WyjscieSng
        If Not ok Or po <= 0 Or hbl <= 0 Or nf <> Int(nf) Or nf < 1 Or nf > 7 Then
            MsgBox(txt1, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, txt2)
            Exit Sub
        End If
        podzia_kop = po
        w_hbl = hbl
        n_fald = CInt(nf)
        Me.Close()
    End Sub

    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        podzia_kop = -1
        Me.Close()
    End Sub
End Class
