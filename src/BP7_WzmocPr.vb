''' <summary>
''' Lets the user reinforce the edited span Nr_prze_edy either by raising its sheet thickness (mode
''' 2) or by adding a second sheet (mode 3), and writes the result into the shared span and support
''' arrays. Load localizes the texts and enables only the options the span's current TypPrzes still
''' allows. Checking a radio button sets Tryb_wzmoc and fills cmbGrubosci from tt. btnDalej then
''' applies the chosen mode, and btnWroc leaves everything unchanged. Both close the form and report
''' through Kontynuacja.
''' </summary>
Public Class BP7_WzmocPr
    ''' <summary>
    ''' Reinforcement mode: 0 while no radio button has been checked, 2 for a thicker sheet, 3 for a
    ''' second sheet; btnDalej branches on it.
    ''' </summary>
    Dim Tryb_wzmoc As UShort = 0
    ''' <summary>
    ''' Nr_t_dol and Nr_t_gor bound the tt indices listed in cmbGrubosci, so a list position p maps
    ''' to thickness number Nr_t_dol + p.
    ''' </summary>
    Dim Nr_t_dol, Nr_t_gor, Wybop As Integer
    Private Sub BP7_WzmocPr_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblIdent.Text = Ident & "   t = " & IdentGr
        ' Starts as True, so the caller sees continuation unless btnWroc later sets it to False.
        Kontynuacja = True

        Tryb_wzmoc = 0
        Label3.Visible = False
        lblDetale.Visible = False

        Select Case Jezyk
            Case 0

                Text = "Przęsło wzmocnione II"
                lblNrprzes.Text = "Numer edytowanego przęsła"
                lblGrubo.Text = "Wybierz grubość blachy"
                rbtDruga.Text = "Dodaj drugą blachę"
                rbtGrubsza.Text = "Zmień grubość"
            Case 1
                Text = "Reinforced span II"
                lblNrprzes.Text = "Edited span number"
                lblGrubo.Text = "Choose sheet thickness"
                rbtDruga.Text = "Add second sheet"
                rbtGrubsza.Text = "Change the thickness"

            Case 2
                Text = "Усиливаемый пролет II"
                lblNrprzes.Text = "Число усиливаемого пролета"
                lblGrubo.Text = "Выбери толщину листа"
                rbtDruga.Text = "Добави второй лист"
                rbtGrubsza.Text = "Изменить толщину листа"

            Case 3
                Text = "Erősített támaszköz II"
                lblNrprzes.Text = "Módosított támaszköz"
                lblGrubo.Text = "Válaszd ki a lemezvastagságot"
                rbtDruga.Text = "Add hozzá a második lemezt"
                rbtGrubsza.Text = "Emeld a lemez vastagságát"

            Case 4
                Text = "Zesílená rozpětí II"
                lblNrprzes.Text = "Počet zesílených rozpětí"
                lblGrubo.Text = "Vyber tloušťku plechu"
                rbtDruga.Text = "Přidej druhý plech"
                rbtGrubsza.Text = "Změnit tloušťku plechu"

        End Select

        ' Jezyk indexes the first five images, one continue-button picture per language.
        btnDalej.Image = imlPrzyciski.Images(Jezyk)
        lblNrprzes.Text = lblNrprzes.Text & " " & Nr_prze_edy

        ' Both options start unchecked, so Tryb_wzmoc stays 0 until the user picks one.
        rbtDruga.Checked = False
        rbtGrubsza.Checked = False

        grbDodanw.Enabled = False

        ' Span types 1, 2 and 3 allow reinforcement. Type 2 already has the thicker sheet and type
        ' 3 already has the second sheet, so each blocks repeating its own option. Every other
        ' type disables both options.
        If TypPrzes(Nr_prze_edy) = 1 Or TypPrzes(Nr_prze_edy) = 2 Or TypPrzes(Nr_prze_edy) = 3 Then
            rbtGrubsza.Enabled = True : rbtDruga.Enabled = True
            If TypPrzes(Nr_prze_edy) = 2 Then rbtGrubsza.Enabled = False 'tzn. jest już zwiększona grubość, więc nie pozwól tego zrobić
            If TypPrzes(Nr_prze_edy) = 3 Then rbtDruga.Enabled = False 'tzn. jest już dodana druga warstwa, więc nie pozwól jej już dodać
        Else
            rbtGrubsza.Enabled = False : rbtDruga.Enabled = False
        End If

        Wybop = -1

    End Sub

    Private Sub rbtDruga_CheckedChanged(sender As Object, e As EventArgs) Handles rbtDruga.CheckedChanged

        If rbtDruga.Checked = True Then

            Tryb_wzmoc = 3

            grbDodanw.Enabled = True

            Nr_t_dol = 1
            Nr_t_gor = Ile_t

            cmbGrubosci.Items.Clear()
            For i = Nr_t_dol To Nr_t_gor Step 1
                ' Lists tt(1) to tt(Ile_t) with two decimals, e.g. 1.5 shows as "1.50", so list
                ' position 0 is thickness number 1.
                cmbGrubosci.Items.Add(Format(tt(i), "#0.00"))
            Next i

            ' In a DropDownList combo, setting Text to an existing item selects it, so
            ' SelectedIndex becomes 0 and btnDalej has a valid index even if the user changes
            ' nothing.
            cmbGrubosci.Text = cmbGrubosci.Items(0).ToString

            lblGrubo.Visible = True : cmbGrubosci.Visible = True

        Else
            Return
        End If

    End Sub
    Private Sub rbtGrubsza_CheckedChanged(sender As Object, e As EventArgs) Handles rbtGrubsza.CheckedChanged

        If rbtGrubsza.Checked = True Then

            Tryb_wzmoc = 2

            ' Unlike the second-sheet mode, the grbDodanw group stays disabled here.
            grbDodanw.Enabled = False

            Nr_t_dol = 1
            Nr_t_gor = Ile_t
            cmbGrubosci.Items.Clear()
            For i = Nr_t_dol To Nr_t_gor Step 1
                cmbGrubosci.Items.Add(Format(tt(i), "#0.00"))
            Next i

            cmbGrubosci.Text = cmbGrubosci.Items(0).ToString
            lblGrubo.Visible = True : cmbGrubosci.Visible = True
        Else
            Return
        End If

    End Sub

    Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click

        Dim Opowiedz As UInteger = 0

        Dim Tytul_komunik As String = "", tresc_komunik_wzm1 As String = "", Tresc_komunik_wzm2 As String = ""

        Select Case Jezyk
            Case 0
                Tytul_komunik = "Uwaga"
                tresc_komunik_wzm1 = "Grubość blachy zmieniona."
                Tresc_komunik_wzm2 = "Dodana druga warstwa."
            Case 1
                Tytul_komunik = "Attention"
                tresc_komunik_wzm1 = "Sheet thickness changed."
                Tresc_komunik_wzm2 = "Second layer added."
            Case 2
                Tytul_komunik = "Внимание"
                tresc_komunik_wzm1 = "Толщина листа изменена."
                Tresc_komunik_wzm2 = "Добавлено второй слой."
            Case 3
                Tytul_komunik = "Vidgyaz"
                tresc_komunik_wzm1 = "Erősített lemez."
                Tresc_komunik_wzm2 = "Add hozzá a második réteget."
            Case 4
                Tytul_komunik = "Pozor"
                tresc_komunik_wzm1 = "Upravená tloušťka plechu."
                Tresc_komunik_wzm2 = "Přidána druhá vrstva."
        End Select

        Select Case Tryb_wzmoc
            Case 2
                ' Reset first, so Nr_plus holds Nr_t_dol when the chosen entry is the one at
                ' Wybr_t_nr - 1 and the block below is skipped.
                Nr_plus(Nr_prze_edy) = Nr_t_dol
                If cmbGrubosci.SelectedIndex >= 0 And cmbGrubosci.SelectedIndex <> Wybr_t_nr - 1 Then
                    ' E.g. with the third entry selected (index 2), Nr_plus becomes 1 + 2 = 3.
                    Nr_plus(Nr_prze_edy) = Nr_t_dol + cmbGrubosci.SelectedIndex

                    ' A span that already has a second sheet (type 3) and now also gets a thicker
                    ' sheet becomes type 5.
                    If TypPrzes(Nr_prze_edy) = 1 Or TypPrzes(Nr_prze_edy) = 2 Then
                        TypPrzes(Nr_prze_edy) = 2
                    Else : TypPrzes(Nr_prze_edy) = 5
                    End If

                    ' When the edited span is 2 and support 1 has type 3, span 1 is coupled to it.
                    ' Span 1 gets the same thickness, type 2 and no added sheet. The block below
                    ' does the same at the far end, with span Ile_L and support Ile_L + 1.
                    If Nr_prze_edy = 2 Then
                        If TypPodp(1) = 3 Then 'tzn. jest przegub wewn za blachą- sprzegniecie

                            TypPrzes(1) = 2
                            Nr_plus(1) = Nr_plus(Nr_prze_edy)
                            Nr_doda(1) = 0
                        End If
                    End If
                    If Nr_prze_edy = Ile_L - 1 Then
                        If TypPodp(Ile_L + 1) = 3 Then 'tzn. jest przegub wewn za blachą- sprzegniecie
                            TypPrzes(Ile_L) = 2
                            Nr_plus(Ile_L) = Nr_plus(Nr_prze_edy)
                            Nr_doda(Ile_L) = 0
                        End If
                    End If

                    MessageBox.Show(tresc_komunik_wzm1, Tytul_komunik, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Case 3

                If cmbGrubosci.SelectedIndex >= 0 Then
                    ' Same mapping as for the thicker sheet, but stored in Nr_doda. Here even the
                    ' current thickness is accepted.
                    Nr_doda(Nr_prze_edy) = Nr_t_dol + cmbGrubosci.SelectedIndex

                    If TypPrzes(Nr_prze_edy) = 1 Or TypPrzes(Nr_prze_edy) = 3 Then
                        TypPrzes(Nr_prze_edy) = 3
                    Else : TypPrzes(Nr_prze_edy) = 5
                    End If

                    ' Span n lies between supports n and n + 1. TypDodaW picks the start support
                    ' (1), the end support (2) or both (3), and only a support of type 1 there is
                    ' turned into type 6.
                    Select Case TypDodaW(Nr_prze_edy)
                        Case 1
                            If TypPodp(Nr_prze_edy) = 1 Then TypPodp(Nr_prze_edy) = 6
                        Case 2
                            If TypPodp(Nr_prze_edy + 1) = 1 Then TypPodp(Nr_prze_edy + 1) = 6
                        Case 3
                            If TypPodp(Nr_prze_edy) = 1 Then TypPodp(Nr_prze_edy) = 6
                            If TypPodp(Nr_prze_edy + 1) = 1 Then TypPodp(Nr_prze_edy + 1) = 6
                    End Select

                    MessageBox.Show(Tresc_komunik_wzm2, Tytul_komunik, MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

        End Select

        ' Also reached in mode 0 or when nothing was applied, so the caller continues even if the
        ' arrays were not changed.
        Kontynuacja = True
        Close()

    End Sub

    Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click

        ' Closes without touching the span or support arrays and tells the caller not to continue.
        Kontynuacja = False
        Close()

    End Sub

End Class
