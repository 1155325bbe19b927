Imports System.Math
''' <summary>
''' Dialog that adds an overlap at one support of the beam, with all texts chosen by the global
''' language index Jezyk. Load fills in the captions and messages. Typing a support number runs
''' TextChanged, which checks the support, proposes default left and right lengths and shows the
''' allowed range. The next button checks the support again, checks both lengths against the same
''' range, and only on success records them in Zakl_LP, retypes the two adjacent spans, sets
''' Nr_podp_edy and closes. The shared flag Kontynuacja tells the caller whether the dialog ended by
''' accepting.
''' </summary>
Public Class BP7_DodajZ

    Private TextS As String
    Private TextSS As String
    Private TextS1 As String
    ''' <summary>
    ''' Middle part of the range caption in Label5, placed between the minimum and maximum lengths.
    ''' </summary>
    Private Zak_mi_ma As String
    ''' <summary>
    ''' Default lengths from the last valid TextChanged, kept so the click can tell whether the user
    ''' edited them.
    ''' </summary>
    Private Zz_L As Integer
    Private Zz_P As Integer

    ''' <summary>
    ''' Clearing the text fires TextChanged with an empty string, which returns at once, so no
    ''' warning shows on each activation.
    ''' </summary>
    Private Sub BP7_DodajZ_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txbNr_podp_edy.Text = String.Empty
        txbNr_podp_edy.Focus()
    End Sub

    Private Sub BP7_DodajZ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Label1.Left = 100
        Select Case Jezyk
            Case 0
                Me.Text = "Dodaj zakład"
                Label1.Text = "Nr podpory"
                Zak_mi_ma = " ≤ Zaklad_L,P ≤ "
                Label2.Text = "Zakład_L"
                Label4.Text = "Zakład_P"
            Case 1
                Me.Text = "Add overlap"
                Label1.Text = "Support number"
                Zak_mi_ma = " ≤ Overlap ≤ "
                Label2.Text = "Overlap_L"
                Label4.Text = "Overlap_R"
            Case 2
                Me.Text = "Добави нахлёстку"
                Label1.Text = "Номер опоры"
                Zak_mi_ma = " ≤ Нахлёсткa ≤ "
                Label2.Text = "Нахлёс. л"
                Label4.Text = "Нахлёс. п"
            Case 3
                Me.Text = "Add hozzá a toldást"
                Label1.Text = "Alátámasztás száma"
                ' The Hungarian caption is longer, so the label starts further left than the 100
                ' set above.
                Label1.Left = 60
                Zak_mi_ma = " ≤ toldást ≤ "
                Label2.Text = "toldást_b"
                Label4.Text = "toldást_h"
            Case 4
                Me.Text = "Přidej přesah"
                Label1.Text = "Číslo podpory"
                Zak_mi_ma = " ≤ přesah ≤ "
                Label2.Text = "přesah_L"
                Label4.Text = "přesah_P"
        End Select
        ' The image for the next button is picked by the language index, so the image list order
        ' must follow the Jezyk values.
        btnDalej.Image = imlPrzyciski.Images(Jezyk)

        TextS = ""
        TextS1 = ""
        Select Case Jezyk
            Case 0
                TextS = "Nieprawidłowy numer podpory!"
                TextSS = "Nieprawidłowy zakład!"
                TextS1 = "Uwaga:"
            Case 1
                TextS = "Invalid support number!"
                TextSS = "Invalid overlap!"
                TextS1 = "Attention:"
            Case 2
                TextS = "Неправильный номер опоры!"
                TextSS = "Неправильное наложение!"
                TextS1 = "Внимание:"
            Case 3
                TextS = "nem jó alátamasztás száma"
                TextSS = "Nem jó a toldás!"
                TextS1 = "Vigyáz:"
            Case 4
                TextS = "Neplatné číslo podpory!"
                TextSS = "Nesprávný přesah!"
                TextS1 = "Pozor:"
        End Select

        ' The overlap fields stay hidden until TextChanged accepts a support number.
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        TextZL.BackColor = Color.White
        TextZP.BackColor = Color.White
        TextZL.Visible = False
        TextZP.Visible = False
    End Sub

    Private Sub btnDalej_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDalej.Click
        Dim NrP As UInt32
        ' Set on entry and reset to False on any error, so it is True only when the dialog closes
        ' after a successful add.
        Kontynuacja = True

        Dim ZL As Integer
        Dim ZP As Integer
        Dim MaxZ As Integer
        Dim MinZ As Integer
        Dim Bladz As Boolean = False

        Dim TextW1 As String
        ' Starts as the support message and switches to the overlap message only once the support
        ' passes every check.
        TextW1 = TextS

        Select Case txbNr_podp_edy.Text
            Case ""
                Bladz = True
            Case Else
                If Not IsNumeric(txbNr_podp_edy.Text) OrElse CDbl(txbNr_podp_edy.Text) < 0 OrElse CDbl(txbNr_podp_edy.Text) > Ile_L Then Bladz = True : Exit Select
                ' When TypPodp(1) is 3 the typed number is shifted by one, so typing 2 gives NrP
                ' 3.
                If TypPodp(1) = 3 Then
                    NrP = CInt(txbNr_podp_edy.Text) + 1
                Else
                    NrP = CInt(txbNr_podp_edy.Text)
                End If
                ' Rejects the first support, the second when support 1 has type 3, the last when
                ' the support after it has type 3, numbers past Ile_L, and supports of type 5.
                If NrP = 1 Then
                    Bladz = True
                ElseIf NrP = 2 And TypPodp(1) = 3 Then
                    Bladz = True
                ElseIf NrP = Ile_L And TypPodp(Ile_L + 1) = 3 Then
                    Bladz = True
                ElseIf NrP > Ile_L Then
                    Bladz = True
                ElseIf NrP < 1 Then
                    Bladz = True
                ElseIf Max(L(NrP - 1), L(NrP)) / Min(L(NrP - 1), L(NrP)) > 4 Then
                    Bladz = True
                ElseIf TypPodp(NrP) = 5 Then
                    Bladz = True
                Else
                    TextW1 = TextSS

                    ' Both limits scale with the longer adjacent span, for example 5000 with
                    ' Zak_Mi 0.1 gives MinZ 500, rounded to an Integer on assignment.
                    MaxZ = (Max(L(NrP - 1), L(NrP)) * Zak_Ma)
                    MinZ = (Max(L(NrP - 1), L(NrP)) * Zak_Mi)

                    ZL = CzytajSng(TextZL.Text)
                    If ZL < MinZ Then
                        Bladz = True
                        TextZL.BackColor = Color.Thistle
                    End If
                    If ZL > MaxZ + 0.001 Then
                        Bladz = True
                        TextZL.BackColor = Color.Thistle
                    End If
                    ZP = CzytajSng(TextZP.Text)
                    If ZP < MinZ Then
                        Bladz = True
                        TextZP.BackColor = Color.Thistle
                    End If
                    If ZP > MaxZ + 0.001 Then
                        Bladz = True
                        TextZP.BackColor = Color.Thistle
                    End If
                    ' Any out-of-range length stops here, before the overlap count or any shared
                    ' array changes.
                    If Bladz Then Exit Select

                    Ile_Z += 1
                    ' If both lengths still equal the proposed defaults, Zakl_LP keeps the zeros
                    ' written by TextChanged.
                    If ZL <> Zz_L Or ZP <> Zz_P Then
                        Zakl_LP(1, NrP) = ZL
                        Zakl_LP(2, NrP) = ZP
                    End If

                    ' The left span becomes 20, or 30 if it was 10; the right span becomes 10, or
                    ' 30 if it was 20; 30 means flagged from both sides.
                    If TypSzcze(NrP - 1) = 10 Then TypSzcze(NrP - 1) = 30 Else TypSzcze(NrP - 1) = 20
                    If TypSzcze(NrP) = 20 Then TypSzcze(NrP) = 30 Else TypSzcze(NrP) = 10
                End If

        End Select
        If Bladz Then
            MsgBox(TextW1, MsgBoxStyle.Critical, TextS1)
            Kontynuacja = False
        Else
            ' Nr_podp_edy gets the shifted number, not the typed one.
            Nr_podp_edy = NrP
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Checks the support on each edit and, when valid, fills in default lengths and the allowed
    ''' range.
    ''' </summary>
    Private Sub txbNr_podp_edy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbNr_podp_edy.TextChanged
        Dim NrP As UInt32
        Dim Bladz As Boolean = False

        Select Case txbNr_podp_edy.Text
            Case "" : Exit Sub
            Case Else
                If Not IsNumeric(txbNr_podp_edy.Text) OrElse CDbl(txbNr_podp_edy.Text) < 0 OrElse CDbl(txbNr_podp_edy.Text) > Ile_L Then Bladz = True : Exit Select
                If TypPodp(1) = 3 Then
                    NrP = CInt(txbNr_podp_edy.Text) + 1
                Else
                    NrP = CInt(txbNr_podp_edy.Text)
                End If
                If NrP = 1 Then
                    Bladz = True
                ElseIf NrP = 2 And TypPodp(1) = 3 Then
                    Bladz = True
                ElseIf NrP = Ile_L And TypPodp(Ile_L + 1) = 3 Then
                    Bladz = True
                ElseIf NrP > Ile_L Then
                    Bladz = True
                ElseIf NrP < 1 Then
                    Bladz = True
                ElseIf (Max(L(NrP - 1), L(NrP)) / Min(L(NrP - 1), L(NrP))) > 4 Then
                    Bladz = True
                ElseIf TypPodp(NrP) = 5 Then
                    Bladz = True
                Else
                    ' With Ile_Z at 7 the fields are neither filled nor shown.
                    If Ile_Z = 7 Then Exit Select
                    TextZL.BackColor = Color.White
                    TextZP.BackColor = Color.White
                    ' The default length for both sides is the longer adjacent span times Z_Zak.
                    Zz_L = (Max(L(NrP - 1), L(NrP)) * Z_Zak)
                    Zz_P = (Max(L(NrP - 1), L(NrP)) * Z_Zak)
                    Zakl_LP(1, NrP) = 0
                    Zakl_LP(2, NrP) = 0
                    TextZL.Text = NaszFor(Zz_L, "0")
                    TextZP.Text = NaszFor(Zz_P, "0")
                    ' The overlap fields appear only when BP761 is True.
                    Label2.Visible = BP761
                    Label3.Visible = BP761
                    Label4.Visible = BP761
                    TextZL.Visible = BP761
                    TextZP.Visible = BP761
                    Label5.Visible = BP761
                    Label5.Text = Format((Max(L(NrP - 1), L(NrP)) * Zak_Mi), "0") & Zak_mi_ma & Format((Max(L(NrP - 1), L(NrP)) * Zak_Ma), "0") & " mm"
                End If
        End Select
        ' Only the support message is shown here, since lengths are not checked until the click.
        If Bladz Then MsgBox(TextS, MsgBoxStyle.Critical, TextS1)

    End Sub

    ''' <summary>
    ''' Closes without adding, and Kontynuacja tells the caller nothing was accepted.
    ''' </summary>
    Private Sub btnWroc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWroc.Click
        Kontynuacja = False
        Me.Close()
    End Sub
End Class
