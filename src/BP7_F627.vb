''' <summary>
''' Combined bending and shear check of formula (6.27), |M_Ed| / M_Rd + (2 |V_Ed| / V_Rd - 1)², along
''' the span Nr_prze_edy1 that BP7_Pytanie3 asked for. The report's tb627 opens it. Load takes the
''' span's resistances from the open report (BP7_Wyniki2.Nosnosci627, the same values the report
''' uses for its own (6.27) check at the span's lap ends). It then scans the statics' stations of the
''' span's elements (MG_MPP: shear, moment, position) and shows the governing point with its values
''' and the ratio. The shear term counts only where |V_Ed| > 0.5 V_Rd, the report's own condition
''' (VVR in Warunki) for writing (6.27). Elsewhere the expression is |M_Ed| / M_Rd. M_Rd is the
''' report's M1 for a negative moment and M2 for a positive one. Lap pieces (from a lap end to its
''' support) are left out: the report checks them at the support with both sheets.
''' </summary>
Public Class BP7_F627

    ''' <summary>
    ''' The governing point of the last check: x from the span's left support [mm], the design
    ''' moment and shear there, the resistances used, the ratio, and whether the shear term counted.
    ''' </summary>
    Friend x_627, M_Ed, V_Ed, M_Rd, V_Rd, Wsp627 As Single
    Friend Scinanie As Boolean

    Private Sub BP7_F627_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Przeslo As String = "", Punkt As String = ""
        Sprawdz627(Nr_prze_edy1)
        Select Case Jezyk
            Case 0
                Me.Text = "Wzór 6.27 "
                Przeslo = "Przęsło nr "
                Punkt = "Punkt miarodajny:  x = "
            Case 1
                Me.Text = "Clause 6.27"
                Przeslo = "Span "
                Punkt = "Governing point:  x = "
            Case 2
                Me.Text = "Условие 6.27"
                Przeslo = "Пролёт № "
                Punkt = "Расчётная точка:  x = "
            Case 3
                Me.Text = "6.27 minta"
                Przeslo = "Nyílás száma: "
                Punkt = "Mértékadó pont:  x = "
            Case 4
                Me.Text = "Hodnota 6.27"
                Przeslo = "Rozpětí č. "
                Punkt = "Rozhodující bod:  x = "
        End Select
        lblPrzeslo.Text = Przeslo & Format(Nr_prze_edy1)
        lblWzor.Text = "(6.27)    |M_Ed| / M_Rd + (2 |V_Ed| / V_Rd - 1)²  ≤  1"
        ' x is measured from the span's left support.
        lblPunkt.Text = Punkt & Format(x_627, "####0") & " mm"
        lblMEd.Text = "M_Ed = " & Format(M_Ed, "##0.00") & " kNm/m"
        lblVEd.Text = "V_Ed = " & Format(V_Ed, "##0.00") & " kN/m"
        lblMRd.Text = "M_Rd = " & Format(M_Rd, "##0.00") & " kNm/m"
        lblVRd.Text = "V_Rd = " & Format(V_Rd, "##0.00") & " kN/m"
        If Scinanie Then
            lblWynik.Text = " = " & Format(Math.Abs(M_Ed), "##0.00") & " / " & Format(M_Rd, "##0.00") & " + (2 * " & Format(Math.Abs(V_Ed), "##0.00") & " / " & Format(V_Rd, "##0.00") & " - 1)²  = " & Format(100 * Wsp627, "##0.0") & " %"
            lblOcena.Text = "|V_Ed| > 0.5 V_Rd"
        Else
            lblWynik.Text = " = " & Format(Math.Abs(M_Ed), "##0.00") & " / " & Format(M_Rd, "##0.00") & " = " & Format(100 * Wsp627, "##0.0") & " %"
            lblOcena.Text = "|V_Ed| ≤ 0.5 V_Rd:  (2 |V_Ed| / V_Rd - 1)² → 0"
        End If
        If Wsp627 > 1 Then lblWynik.ForeColor = Color.Red Else lblWynik.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Finds the governing point of span Nr. The span runs from the sum of the spans before it to
    ''' that plus L(Nr) (mm, Wspol_W in m). Its elements are those whose middle lies inside it.
    ''' </summary>
    Friend Sub Sprawdz627(ByVal Nr As Integer)
        Dim MRd_ujem, MRd_dod, VRd_prz As Single
        Dim x_pocz, x_kon, xs, Ms, Vs, MRd_s, w As Single
        Dim km As Integer
        BP7_Wyniki2.Nosnosci627(Nr, MRd_ujem, MRd_dod, VRd_prz)
        x_pocz = 0
        For k As Integer = 1 To Nr - 1
            x_pocz = x_pocz + L(k) / 1000
        Next
        x_kon = x_pocz + L(Nr) / 1000
        Wsp627 = -1
        For IE As Integer = 1 To NL
            xs = (Wspol_W(IE - 1) + Wspol_W(IE)) / 2
            If xs <= x_pocz Or xs >= x_kon Then Continue For
            If TypW(IE) = -1 Or TypW(IE + 1) = -2 Then Continue For
            ' Each element's station list ends with -1 in the position column.
            km = 1
            Do While MG_MPP(IE, km, 3) >= 0
                Vs = MG_MPP(IE, km, 1)
                Ms = MG_MPP(IE, km, 2)
                If Ms < 0 Then MRd_s = MRd_ujem Else MRd_s = MRd_dod
                w = Math.Abs(Ms) / MRd_s
                If Math.Abs(Vs / VRd_prz) > 0.5 Then w = CSng(w + Math.Pow(2 * Math.Abs(Vs) / VRd_prz - 1, 2))
                If w > Wsp627 Then
                    Wsp627 = w
                    x_627 = (Wspol_W(IE - 1) + MG_MPP(IE, km, 3) - x_pocz) * 1000
                    M_Ed = Ms
                    V_Ed = Vs
                    M_Rd = MRd_s
                    V_Rd = VRd_prz
                    Scinanie = Math.Abs(Vs / VRd_prz) > 0.5
                End If
                km = km + 1
            Loop
        Next
    End Sub

    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Me.Close()
    End Sub
End Class
