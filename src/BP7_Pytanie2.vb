''' <summary>
''' Asks for a span number and, depending on the shared mode value Ister, either sets that span's
''' TypSzcze for reinforcement (Ister = 1) or offers to remove its reinforcement (Ister = 2). It
''' works entirely on shared arrays indexed by span or support number: TypPrzes, TypPodp, TypSzcze,
''' Nr_plus and Nr_doda. Load localises the texts by Jezyk and resets Tryb_powrotu, Activated
''' empties the number box, and btnDalej_Click checks the number against Ile_L and the supports at
''' both ends of the span before writing anything. The results are left in Tryb_powrotu (0 accepted,
''' 2 already reinforced or removal declined, 3 removed) and Kontynuacja for the calling window.
''' </summary>
Public Class BP7_Pytanie2
    Private Sub BP7_Pytanie2_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Emptying the box on every activation means a number typed during an earlier showing is
        ' never reused; pressing Dalej with the box still empty shows Komunikat1.
        txbNumer.Text = String.Empty
        txbNumer.Focus()
    End Sub
    Private Sub BP7_Pytanie2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Jezyk
            Case 0
                Me.Text = "Przęsło wzmocnione"
                Label1.Text = "Nr edytowanego przęsła"
            Case 1
                Me.Text = "Reinforced span"
                Label1.Text = "Edited span number"
            Case 2
                Me.Text = "Усиливаемый пролет"
                Label1.Text = "Номер изменяемого пролёта"
            Case 3
                Me.Text = "Erősített támasz"
                Label1.Text = "Módosított támász száma"
            Case 4
                Me.Text = "Zesílené rozpětí"
                Label1.Text = "Číslo měněného rozpětí"
        End Select
        ' Images 0 to 4 of imlPrzyciski are the Dalej button pictures in the same language order
        ' as Jezyk, so the language index is used directly as the image index.
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        ' Reset on every load so a return code from an earlier showing does not carry over; it
        ' stays 0 unless a later branch sets 2 or 3.
        Tryb_powrotu = 0
    End Sub
    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
        Dim Informacja As String = ""
        Dim Odpowiedz As MsgBoxStyle = MsgBoxStyle.YesNo Or MsgBoxStyle.Question
        Dim Komunikat1 As String
        Dim Komunikat2 As String
        Dim Komunikat3 As String
        Dim Komunikat4 As String
        Dim Komunikat5 As String
        Dim Komunikat6 As String
        Dim Komunikat7 As String
        ' Every message box below takes its text from these variables, so a new language needs all
        ' seven set here plus a matching Dalej image.
        Select Case Jezyk
            Case 0
                Komunikat1 = "Podaj numer przęsła!"
                Komunikat2 = "Uwaga:"
                Komunikat3 = "Wzmocnienie usunięte"
                Komunikat4 = "Zły numer przęsła"
                Komunikat5 = "To przęsło jest już wzmocnione"
                Komunikat6 = "Usunąć wzmocnienie?"
                Komunikat7 = "To przęsło nie jest wzmocnione!"
            Case 1
                Komunikat1 = "Enter span number!"
                Komunikat2 = "Attention:"
                Komunikat3 = "Reinforcement removed"
                Komunikat4 = "Incorrect span number"
                Komunikat5 = "This span is already reinforced"
                Komunikat6 = "Remove reinforcement?"
                Komunikat7 = "This span is not reinforced!"
            Case 2
                Komunikat1 = "Введи номер пролёта!"
                Komunikat2 = "Внимание:"
                Komunikat3 = "Отменено усиление"
                Komunikat4 = "Неправильный номер пролёта"
                Komunikat5 = "Этот пролёт уже усиленный"
                Komunikat6 = "Удалить усиление?"
                Komunikat7 = "Этот пролёт не усиленный!"
            Case 3
                Komunikat1 = "Add meg a támasz számátr!"
                Komunikat2 = "Vigyáz:"
                Komunikat3 = "Erősítés törölve"
                Komunikat4 = "Rossz a támasz száma"
                Komunikat5 = "Ez a támasz már meg van erősítve"
                Komunikat6 = "Töröljem az erősítést?"
                Komunikat7 = "Ez a szakasz nincs megerősítve!"
            Case 4
                Komunikat1 = "Zadej číslo rozpětí!"
                Komunikat2 = "Pozor:"
                Komunikat3 = "Reinforcement removed"
                Komunikat4 = "Neplatné rozpětí"
                Komunikat5 = "Tato podpora je už zesílená"
                Komunikat6 = "Odstranit zesílení?"
                Komunikat7 = "Rozpětí není vyztužené!"
        End Select
        ' Empty input only warns and clears Kontynuacja; the dialog stays open for another try, and an
        ' accepted number sets Kontynuacja again.
        If txbNumer.Text = "" Then
            MessageBox.Show(Komunikat1, Komunikat2, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Kontynuacja = False
        Else
            If Not Integer.TryParse(txbNumer.Text, Nr_prze_edy) Then Nr_prze_edy = 0
            ' Accepted span numbers run from 1 to Ile_L, and the span's two ends are read as
            ' supports Nr_prze_edy and Nr_prze_edy + 1. A number below 1 or above Ile_L warns and
            ' keeps the dialog open.
            If Nr_prze_edy < 1 Or Nr_prze_edy > Ile_L Then
                MessageBox.Show(Komunikat4, Komunikat2, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' A span whose left or right support has type 3 is rejected with the same
                ' incorrect-number message, so both ends are checked before any array is written.
                If TypPodp(Nr_prze_edy) = 3 Then
                    MessageBox.Show(Komunikat4, Komunikat2, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    If TypPodp(Nr_prze_edy + 1) = 3 Then
                        MessageBox.Show(Komunikat4, Komunikat2, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        ' Ister = 1 is the reinforce request: spans of type 1 to 3 get TypSzcze
                        ' from the type-5 supports at their ends, for example left 5 and right 1
                        ' gives 10. With no type-5 support at either end, TypSzcze is left
                        ' unchanged. Any other span type is reported as already reinforced and
                        ' returns Tryb_powrotu = 2.
                        If Ister = 1 Then
                            If TypPrzes(Nr_prze_edy) = 1 Or TypPrzes(Nr_prze_edy) = 2 Or TypPrzes(Nr_prze_edy) = 3 Then
                                If TypPodp(Nr_prze_edy) = 5 And TypPodp(Nr_prze_edy + 1) <> 5 Then TypSzcze(Nr_prze_edy) = 10 'szczelina od lewej upada
                                If TypPodp(Nr_prze_edy) <> 5 And TypPodp(Nr_prze_edy + 1) = 5 Then TypSzcze(Nr_prze_edy) = 20  'szczelina od prawej upada
                                If TypPodp(Nr_prze_edy) = 5 And TypPodp(Nr_prze_edy + 1) = 5 Then TypSzcze(Nr_prze_edy) = 30 'szczelina od lewej i prawej upada
                                Tryb_powrotu = 0 : Kontynuacja = True
                                Me.Close()
                            Else
                                MsgBox(Komunikat5, MsgBoxStyle.Exclamation, Komunikat2)
                                Tryb_powrotu = 2
                                Me.Close()
                            End If
                        Else
                            ' Ister = 2 is the removal request. A span of type 1 has nothing to
                            ' remove, so it only sets Kontynuacja and reaches the Me.Close after
                            ' this block; any other type must be confirmed before anything is
                            ' reset.
                            If Ister = 2 Then
                                If TypPrzes(Nr_prze_edy) = 1 Then
                                    MsgBox(Komunikat7, MsgBoxStyle.Exclamation, Komunikat2)
                                    Kontynuacja = True
                                Else
                                    Informacja = Komunikat5 + vbNewLine + Komunikat6
                                    If MsgBox(Informacja, Odpowiedz, Komunikat2) = MsgBoxResult.Yes Then
                                        ' Type 2 is reset to 1 and finished here, skipping the
                                        ' TypSzcze and type-6 support resets of the common path
                                        ' below. Type 3 first clears TypSzcze and then falls
                                        ' through to that path, as does any other type.
                                        Select Case TypPrzes(Nr_prze_edy)
                                            Case 2
                                                TypPrzes(Nr_prze_edy) = 1
                                                Tryb_powrotu = 3
                                                ' Removing span 2 also resets end span 1 when
                                                ' support 1 has type 3, clearing its Nr_plus and
                                                ' Nr_doda; the Ile_L - 1 check does the same for the
                                                ' last span. For example, with Ile_L = 5, removing
                                                ' span 4 resets span 5 if TypPodp(6) = 3.
                                                If Nr_prze_edy = 2 Then
                                                    If TypPodp(1) = 3 Then
                                                        TypPrzes(1) = 1
                                                        Nr_plus(1) = 0
                                                        Nr_doda(1) = 0
                                                    End If
                                                End If
                                                If Nr_prze_edy = Ile_L - 1 Then
                                                    If TypPodp(Ile_L + 1) = 3 Then
                                                        TypPrzes(Ile_L) = 1
                                                        Nr_plus(Ile_L) = 0
                                                        Nr_doda(Ile_L) = 0
                                                    End If
                                                End If
                                                MessageBox.Show(Komunikat3, "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                Me.Close()
                                                Exit Sub
                                            Case 3
                                                TypSzcze(Nr_prze_edy) = 0
                                        End Select
                                        TypPrzes(Nr_prze_edy) = 1
                                        If Nr_prze_edy = 2 Then
                                            If TypPodp(1) = 3 Then
                                                TypPrzes(1) = 1
                                                Nr_plus(1) = 0
                                                Nr_doda(1) = 0
                                            End If
                                        End If
                                        If Nr_prze_edy = Ile_L - 1 Then
                                            If TypPodp(Ile_L + 1) = 3 Then
                                                TypPrzes(Ile_L) = 1
                                                Nr_plus(Ile_L) = 0
                                                Nr_doda(Ile_L) = 0
                                            End If
                                        End If
                                        ' Type-6 supports at either end of the span return to type
                                        ' 1 when its reinforcement is removed; the type-2 branch
                                        ' above exits before reaching this.
                                        If TypPodp(Nr_prze_edy) = 6 Then TypPodp(Nr_prze_edy) = 1
                                        If TypPodp(Nr_prze_edy + 1) = 6 Then TypPodp(Nr_prze_edy + 1) = 1
                                        Tryb_powrotu = 3
                                        MessageBox.Show(Komunikat3, "OK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Me.Close()
                                        Exit Sub
                                    Else
                                        ' Declining keeps the reinforcement and returns
                                        ' Tryb_powrotu = 2, the same code as the
                                        ' already-reinforced case.
                                        Tryb_powrotu = 2
                                        Me.Close()
                                    End If
                                End If
                            End If
                            ' Reached by every Ister = 2 outcome that did not exit earlier, and by
                            ' any Ister other than 1 or 2, which closes the dialog without
                            ' changing any array.
                            Me.Close()
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Back leaves the arrays and Tryb_powrotu as they are and clears Kontynuacja, the same value
    ''' the empty-input warning sets.
    ''' </summary>
    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
        Kontynuacja = False
        Me.Close()
    End Sub
End Class
