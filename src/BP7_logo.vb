Imports System.IO
''' <summary>
''' Lets the user pick the report's logo, JezykL, among the values the start screen's logo click
''' cycles (0, 2, 3, 4). Glowka turns the value into the picture App1\Logos\BPlogon, BPlogoU,
''' BPlogow or SATJAMPR4.bmp, shown here beside the choice. Back leaves JezykL as it was; Dalej
''' stores the choice. The caller rebuilds the report, and Zapisz_B7cfg saves JezykL.
''' </summary>
Public Class BP7_logo
    Private Sub BP7_logo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Jezyk
            Case 0
                Me.Text = "Wybierz LOGO"
            Case 1
                Me.Text = "Choose LOGO"
            Case 2
                Me.Text = "Выбери ЛОГО"
            Case 3
                Me.Text = "LOGO választás"
            Case 4
                Me.Text = "Vyber LOGO"
        End Select
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        ' 1 shows the same logo as 0, as in Glowka.
        Select Case JezykL
            Case 2 : rbtLogo2.Checked = True
            Case 3 : rbtLogo3.Checked = True
            Case 4 : rbtLogo4.Checked = True
            Case Else : rbtLogo0.Checked = True
        End Select
        Pokaz()
    End Sub
    ''' <summary>The chosen value, in the order of the radio buttons.</summary>
    Private Function Wybor() As Integer
        If rbtLogo2.Checked Then Return 2
        If rbtLogo3.Checked Then Return 3
        If rbtLogo4.Checked Then Return 4
        Return 0
    End Function
    ''' <summary>Shows the logo file of the checked button, when it is there.</summary>
    Private Sub Pokaz()
        Dim wt As String
        Select Case Wybor()
            Case 2 : wt = "BPlogoU.bmp"
            Case 3 : wt = "BPlogow.bmp"
            Case 4 : wt = "SATJAMPR4.bmp"
            Case Else : wt = "BPlogon.bmp"
        End Select
        pctLogo.Image = Nothing
        If File.Exists(App1 & "\Logos\" & wt) Then pctLogo.Image = New Bitmap(New MemoryStream(File.ReadAllBytes(App1 & "\Logos\" & wt)))
    End Sub
    Private Sub rbtLogo_CheckedChanged(sender As Object, e As EventArgs) Handles rbtLogo0.CheckedChanged, rbtLogo2.CheckedChanged, rbtLogo3.CheckedChanged, rbtLogo4.CheckedChanged
        If CType(sender, RadioButton).Checked Then Pokaz()
    End Sub
    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Me.Close()
    End Sub
    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        JezykL = Wybor()
        Me.Close()
    End Sub
End Class
