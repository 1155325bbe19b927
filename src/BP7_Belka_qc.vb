''' <summary>
''' Dialog that works directly on shared arrays indexed by load number. Ister_ob picks the mode: 1
''' adds a new load at Nr_obc, 3 edits load Nr_obc_edy. Kontynuacja tells the caller whether the
''' user accepted.
''' </summary>
Public Class BP7_Belka_qc
  ''' <summary>
  ''' Index of the load being added. It is set only in add mode (Ister_ob = 1) and used only by the
  ''' add branches.
  ''' </summary>
  Dim Nr_obc As UInt32
  ''' <summary>
  ''' Localises the captions through Msgtxt and sets per-language Left positions, since the label
  ''' widths differ by language. It then fills the fields either with defaults or from the stored
  ''' arrays.
  ''' </summary>
  Private Sub BP7_Belka_qc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Dim nobc As String = ""

    Select Case Jezyk
      Case 0
        Me.Text = "Obciążenie"
        Label1.Text = Msgtxt(14)
        Label1.Left = 210
        Label4.Text = Msgtxt(61)
        Label4.Left = 362
        Label7.Text = Msgtxt(62)
        Label7.Left = 274
        Label8.Text = Msgtxt(13)
        Label8.Left = 25
        ' Prefix for the load number shown in lblObc_nr.
        nobc = ("Obciążenie nr ")
      Case 1
        Me.Text = "Load"
        Label1.Text = Msgtxt(14)
        Label1.Left = 260
        Label4.Text = Msgtxt(61)
        Label4.Left = 373
        Label7.Text = Msgtxt(62)
        Label7.Left = 358
        Label8.Text = Msgtxt(13)
        Label8.Left = 125
        nobc = ("Load nr ")
      Case 2
        Me.Text = "Нарузка"
        Label1.Text = Msgtxt(14)
        Label1.Left = 210
        Label4.Text = Msgtxt(61)
        Label4.Left = 347
        Label7.Text = Msgtxt(62)
        Label7.Left = 256
        Label8.Text = Msgtxt(13)
        Label8.Left = 75
        nobc = ("Нагрузка номер ")
      Case 3
        Me.Text = "Terhelést"
        Label1.Text = Msgtxt(14)
        Label1.Left = 300
        Label4.Text = Msgtxt(61)
        Label4.Left = 373
        Label7.Text = Msgtxt(62)
        Label7.Left = 290
        Label8.Text = Msgtxt(13)
        Label8.Left = 100
        nobc = ("Vádszám ")
      Case 4
        Me.Text = "Zatížení"
        Label1.Text = Msgtxt(14)
        Label1.Left = 230
        Label4.Text = Msgtxt(61)
        Label4.Left = 358
        Label7.Text = Msgtxt(62)
        Label7.Left = 310
        Label8.Text = Msgtxt(13)
        Label8.Left = 100
        nobc = ("Zátěž číslo ")
    End Select
    ' Appends the gamma symbol to the localised caption, so it must run after the language Select
    ' has set Label7.Text.
    Label7.Text &= " ɣ" & " = "
    ' Jezyk is used directly as the ImageList index, so images 0..4 must stay in the same order as
    ' the language numbers.
    btnDalej.Image = imlPrzyciski.Images(Jezyk)

    Select Case Ister_ob
      Case 1
        ' A new load takes the number after the current count, e.g. Ile_qc = 3 gives load 4. The
        ' count itself is raised only when btnDalej accepts.
        Nr_obc = Ile_qc + 1
        lblObc_nr.Text = nobc & Format(Nr_obc, "")
        TextBox1.Text = "1.00"
        TextBox2.Text = "1.00"
        TextBox3.Text = "0"
        ' The default span is from 0 to TotalL1, the whole length.
        TextBox4.Text = Format(TotalL1, "")
        ' Setting this text already fires TextBox5_TextChanged, which writes both labels from
        ' whatever q1c/q2c hold at that slot. The next two lines overwrite those labels.
        TextBox5.text = "1.00"
        Label9.text  = "1.00"
        Label10.text = "1.00"
        ' Seeds the arrays so the text and focus handlers multiply known values (factor 1, loads
        ' 1) before the user edits anything.
        Wspqc(Nr_obc) = CzytajSng(TextBox5.text)
        q1c(Nr_obc) = 1
        q2c(Nr_obc) = 1
      Case 3
        ' Edit mode shows the stored values of load Nr_obc_edy. Setting TextBox5 fires
        ' TextChanged, which recomputes q1o/q2o from the stored q1c/q2c before the labels are
        ' filled.
        lblObc_nr.Text = nobc & Format(Nr_obc_edy, "")
        TextBox1.Text = Format(q1c(Nr_obc_edy), "###0.00")
        TextBox2.Text = Format(q2c(Nr_obc_edy), "###0.00")
        TextBox3.Text = Format(x1q(Nr_obc_edy), "")
        TextBox4.Text = Format(x2q(Nr_obc_edy), "")
        TextBox5.Text = Format(Wspqc(Nr_obc_edy), "##.00")
        Label9.Text = Format(q1o(Nr_obc_edy), "###0.00")
        Label10.Text = Format(q2o(Nr_obc_edy), "###0.00")
    End Select
  End Sub

  Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

  End Sub
  ''' <summary>
  ''' Validates the inputs in a fixed order and writes each value straight into the shared arrays as
  ''' it is read. A value stored before a failing check therefore stays stored. Kontynuacja is set
  ''' and the form is closed only when every check passes.
  ''' </summary>
  Private Sub btnDalej_Click(sender As Object, e As EventArgs) Handles btnDalej.Click
    Dim Mess1, Mess3, Mess4, Mess5, Mess6, Mess7 As String
    Select Case Jezyk
      Case 0
        Mess1 = "Uwaga!"
        Mess3 = "Początek obciążenia jest poza konstrukcją."
        Mess4 = "Koniec obciążenia jest poza konstrukcją."
        Mess5 = "Złe umieszczenie ociążenia, musi być a<b."
        Mess6 = "Obciążenia qa i qb muszą mieć jednakowe zwroty."
        ' wsp_obc is the upper bound of the allowed load factor; the message shows the range 0.8
        ' to wsp_obc.
        Mess7 = "Współczynnik obciąźenia poza przedziałem <0.8.." _
                & NaszFor(wsp_obc, "0.0") & ">"
      Case 1
        Mess1 = "Warning!"
        Mess3 = "The start of the load is outside the structure."
        Mess4 = "The end of the load is outside the struct"
        Mess5 = "Incorrect load placement, must be a < b."
        Mess6 = "Loads qa and qb must have the same direction."
        Mess7 = "Load factor outside the range <0.8.." _
                & NaszFor(wsp_obc, "0.0")
      Case 2
        Mess1 = "Внимание!"
        Mess3 = "Начало нaгрузки вне балки."
        Mess4 = "Конец нaгрузкaгрузки вне балки."
        Mess5 = "Положение нaгрузки ошибочное: a должно быть меньшеb."
        Mess6 = "Haгрузки qa и qb должны дейстоватъ в том же самом направлени."
        Mess7 = "Коэффицент нагрузки вне интервала <0.8.." _
                & NaszFor(wsp_obc, "0.0") & "> limits"
      Case 3
        Mess1 = "Figyelem!"
        Mess3 = "Megadott terhelés kezdete nincs a tartón."
        Mess4 = "Megadott terhelés vége nincs a tartón."
        Mess5 = "Rossul megadott terhelés : a kisseb legyen b-nel."
        Mess6 = "qa és qb terhelésenek egy irányúak kell lenie."
        Mess7 = "Terhelési tényezȍ kiesik a tartományoból <0.8.." _
                & NaszFor(wsp_obc, "0.0") & ">"
      Case 4
        Mess1 = "Pozor!"
        Mess3 = "Zadaný začátek zatížení se nachází mimo konstrukci"
        Mess4 = "Zadaný konec zatížení se nachází mimo konstrukci."
        Mess5 = "Špatně zadána poloha zatížení, musi býť a < b."
        Mess6 = "Zatížení qa a qb musí mít stejný směr."
        Mess7 = "Koefficient zatížení mimo rozsah <0.8.." & NaszFor(wsp_obc, "0.0") _
                & "> "
    End Select

    Select Case Ister_ob
      Case 1
        ' The start position must lie within 0..TotalL1, inclusive at both ends.
        x1q(Nr_obc) = CzytajSng(TextBox3.Text)
        If x1q(Nr_obc) < 0 Or x1q(Nr_obc) > TotalL1 Then
          MessageBox.Show(Mess3, Mess1, MessageBoxButtons.OK,
                      MessageBoxIcon.Error)
          Exit Sub
        End If
        x2q(Nr_obc) = CzytajSng(TextBox4.Text)
        If x2q(Nr_obc) < 0 Or x2q(Nr_obc) > TotalL1 Then
          MessageBox.Show(Mess4, Mess1, MessageBoxButtons.OK,
                      MessageBoxIcon.Error)
          Exit Sub
        End If
        ' The start must be strictly before the end, so a = b is rejected.
        If x1q(Nr_obc) >= x2q(Nr_obc) Then
          MessageBox.Show(Mess5, Mess1, MessageBoxButtons.OK,
                  MessageBoxIcon.Error)
          Exit Sub
        End If
        Wspqc(Nr_obc) = CzytajSng(TextBox5.Text)
        ' The factor range is inclusive. With wsp_obc = 1.5, a factor of 1.35 passes and 0.75 is
        ' rejected.
        If Wspqc(Nr_obc) < 0.8 Or Wspqc(Nr_obc) > wsp_obc Then
          MessageBox.Show(Mess7, Mess1, MessageBoxButtons.OK,
                  MessageBoxIcon.Error)
          Exit Sub
        End If
        q1c(Nr_obc) = CzytajSng(TextBox1.Text)
        q2c(Nr_obc) = CzytajSng(TextBox2.Text)
        ' Signs are compared only when both ends are nonzero, so a zero end is allowed. For
        ' example, qa = -2 with qb = 3 is rejected, while qa = 0 with qb = 3 passes.
        If q1c(Nr_obc) <> 0 And q2c(Nr_obc) <> 0 Then
          If Math.Sign(q1c(Nr_obc)) <> Math.Sign(q2c(Nr_obc)) Then
            MessageBox.Show(Mess6, Mess1, MessageBoxButtons.OK,
                    MessageBoxIcon.Error)
            Exit Sub
          End If
        End If
        ' The count is raised only after every check has passed, so an add that fails or is
        ' abandoned never increases Ile_qc.
        Ile_qc = Nr_obc
        ' Each design value is the factor times the characteristic value, e.g. 1.35 * 2.00 = 2.70.
        q1o(Nr_obc) = Wspqc(Nr_obc) * q1c(Nr_obc)
        q2o(Nr_obc) = Wspqc(Nr_obc) * q2c(Nr_obc)

        ' Classifies the shape by magnitudes, and the first matching Case wins. qa 0, qb 5 gives
        ' 3; qa 2, qb 5 gives 2; qa 4, qb 4 gives 1; qa 5, qb 0 gives 5; qa 5, qb 2 gives 4.
        ' Because the < 0.01 test comes first, qa = qb = 0 gives 3, not 1.
        Select Case Math.Abs(q1c(Nr_obc))
          Case < 0.01
            Typobc(Nr_obc) = 3
          Case< Math.Abs(q2c(Nr_obc))
            Typobc(Nr_obc) = 2
          Case= Math.Abs(q2c(Nr_obc))
            Typobc(Nr_obc) = 1
          Case Else
            If Math.Abs(q2c(Nr_obc)) < 0.01 Then
              Typobc(Nr_obc) = 5
            Else
              Typobc(Nr_obc) = 4
            End If
        End Select
        ' Tells the caller that the dialog ended with valid, stored data.
        Kontynuacja = True
      Case 3
        ' Edit branch with the same checks as the add branch, except that the load signs are
        ' checked before the factor. Ile_qc is left unchanged.
        x1q(Nr_obc_edy) = CzytajSng(TextBox3.Text)
        If x1q(Nr_obc_edy) < 0 Or x1q(Nr_obc_edy) > TotalL1 Then
          MessageBox.Show(Mess3, Mess1, MessageBoxButtons.OK,
                      MessageBoxIcon.Error)
          Exit Sub
        End If
        x2q(Nr_obc_edy) = CzytajSng(TextBox4.Text)
        If x2q(Nr_obc_edy) < 0 Or x2q(Nr_obc_edy) > TotalL1 Then
          MessageBox.Show(Mess4, Mess1, MessageBoxButtons.OK,
                      MessageBoxIcon.Error)
          Exit Sub
        End If

        If x1q(Nr_obc_edy) >= x2q(Nr_obc_edy) Then
          MessageBox.Show(Mess5, Mess1, MessageBoxButtons.OK,
                  MessageBoxIcon.Error)
          Exit Sub
        End If
        q1c(Nr_obc_edy) = CzytajSng(TextBox1.Text)
        q2c(Nr_obc_edy) = CzytajSng(TextBox2.Text)
        If q1c(Nr_obc_edy) <> 0 And q2c(Nr_obc_edy) <> 0 Then
          If Math.Sign(q1c(Nr_obc_edy)) <> Math.Sign(q2c(Nr_obc_edy)) Then
            MessageBox.Show(Mess6, Mess1, MessageBoxButtons.OK,
                    MessageBoxIcon.Error)
            Exit Sub
          End If
        End If

        ' The factor is checked after the loads here, so with several errors the sign message
        ' appears first.
        Wspqc(Nr_obc_edy) = CzytajSng(TextBox5.Text)
        If Wspqc(Nr_obc_edy) < 0.8 Or Wspqc(Nr_obc_edy) > wsp_obc Then
          MessageBox.Show(Mess7, Mess1, MessageBoxButtons.OK,
                  MessageBoxIcon.Error)
          Exit Sub
        End If
        q1o(Nr_obc_edy) = Wspqc(Nr_obc_edy) * q1c(Nr_obc_edy)
        q2o(Nr_obc_edy) = Wspqc(Nr_obc_edy) * q2c(Nr_obc_edy)

        Select Case Math.Abs(q1c(Nr_obc_edy))
          Case < 0.01
            Typobc(Nr_obc_edy) = 3
          Case< Math.Abs(q2c(Nr_obc_edy))
            Typobc(Nr_obc_edy) = 2
          Case= Math.Abs(q2c(Nr_obc_edy))
            Typobc(Nr_obc_edy) = 1
          Case Else
            If Math.Abs(q2c(Nr_obc_edy)) < 0.01 Then
              Typobc(Nr_obc_edy) = 5
            Else
              Typobc(Nr_obc_edy) = 4
            End If
        End Select
        Kontynuacja = True
    End Select
    Close()
  End Sub
  Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

  End Sub
  ''' <summary>
  ''' Refreshes only the start design value. It rereads the factor too, so the label matches the
  ''' factor text currently shown.
  ''' </summary>
  Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
    Select Case Ister_ob
      Case 1
        Wspqc(Nr_obc) = CzytajSng(TextBox5.Text)

        q1c(Nr_obc) = CzytajSng(TextBox1.Text)
        q1o(Nr_obc) = Wspqc(Nr_obc) * q1c(Nr_obc)
        Label9.Text = Format(q1o(Nr_obc), "##0.00")
      Case 3
        Wspqc(Nr_obc_edy) = CzytajSng(TextBox5.Text)

        q1c(Nr_obc_edy) = CzytajSng(TextBox1.Text)
        q1o(Nr_obc_edy) = Wspqc(Nr_obc_edy) * q1c(Nr_obc_edy)
        Label9.Text = Format(q1o(Nr_obc_edy), "##0.00")
    End Select
  End Sub
  ''' <summary>
  ''' Same as the TextBox1 handler, but for the end value and Label10.
  ''' </summary>
  Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus
    Select Case Ister_ob
      Case 1
        Wspqc(Nr_obc) = CzytajSng(TextBox5.Text)

        q2c(Nr_obc) = CzytajSng(TextBox2.Text)
        q2o(Nr_obc) = Wspqc(Nr_obc) * q2c(Nr_obc)
        Label10.Text = Format(q2o(Nr_obc), "##0.00")
      Case 3
        Wspqc(Nr_obc_edy) = CzytajSng(TextBox5.Text)

        q2c(Nr_obc_edy) = CzytajSng(TextBox2.Text)
        q2o(Nr_obc_edy) = Wspqc(Nr_obc_edy) * q2c(Nr_obc_edy)
        Label10.Text = Format(q2o(Nr_obc_edy), "##0.00")
    End Select
  End Sub
  ''' <summary>
  ''' Runs on every text change, including the programmatic sets in Load. It uses the stored
  ''' q1c/q2c, which change only when TextBox1/TextBox2 lose focus or on refresh. A load value that
  ''' has been typed but not yet left is therefore not yet reflected.
  ''' </summary>
  Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
    Select Case Ister_ob
      Case 1
        Wspqc(Nr_obc) = CzytajSng(TextBox5.Text)
        q1o(Nr_obc) = Wspqc(Nr_obc) * q1c(Nr_obc)
        Label9.Text = Format(q1o(Nr_obc), "##0.00")
        q2o(Nr_obc) = Wspqc(Nr_obc) * q2c(Nr_obc)
        Label10.Text = Format(q2o(Nr_obc), "##0.00")
      Case 3
        Wspqc(Nr_obc_edy) = CzytajSng(TextBox5.Text)
        q1o(Nr_obc_edy) = Wspqc(Nr_obc_edy) * q1c(Nr_obc_edy)
        Label9.Text = Format(q1o(Nr_obc_edy), "##0.00")
        q2o(Nr_obc_edy) = Wspqc(Nr_obc_edy) * q2c(Nr_obc_edy)
        Label10.Text = Format(q2o(Nr_obc_edy), "##0.00")
    End Select
  End Sub
  ''' <summary>
  ''' Recomputes both design values once focus leaves the factor field, from the final text.
  ''' </summary>
  Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
    Select Case Ister_ob
      Case 1
        Wspqc(Nr_obc) = CzytajSng(TextBox5.Text)
        q1o(Nr_obc) = Wspqc(Nr_obc) * q1c(Nr_obc)
        Label9.Text = Format(q1o(Nr_obc), "##0.00")
        q2o(Nr_obc) = Wspqc(Nr_obc) * q2c(Nr_obc)
        Label10.Text = Format(q2o(Nr_obc), "##0.00")
      Case 3
        Wspqc(Nr_obc_edy) = CzytajSng(TextBox5.Text)
        q1o(Nr_obc_edy) = Wspqc(Nr_obc_edy) * q1c(Nr_obc_edy)
        Label9.Text = Format(q1o(Nr_obc_edy), "##0.00")
        q2o(Nr_obc_edy) = Wspqc(Nr_obc_edy) * q2c(Nr_obc_edy)
        Label10.Text = Format(q2o(Nr_obc_edy), "##0.00")
    End Select
  End Sub
  ''' <summary>
  ''' Signals that the dialog was abandoned. Values already written to the arrays by the text and
  ''' focus handlers stay as they are.
  ''' </summary>
  Private Sub btnWroc_Click(sender As Object, e As EventArgs) Handles btnWroc.Click
    Kontynuacja = False
    Close()
  End Sub
  ''' <summary>
  ''' Rereads all three inputs and recomputes both design labels. It does no validation and does not
  ''' classify the load; only btnDalej does that.
  ''' </summary>
  Private Sub btnOdzwiez_Click(sender As Object, e As EventArgs) _
          Handles btnOdzwiez.Click
    Select Case Ister_ob
      Case 1
        Wspqc(Nr_obc) = CzytajSng(TextBox5.Text)

        q1c(Nr_obc) = CzytajSng(TextBox1.Text)
        q2c(Nr_obc) = CzytajSng(TextBox2.Text)
        q1o(Nr_obc) = Wspqc(Nr_obc) * q1c(Nr_obc)
        q2o(Nr_obc) = Wspqc(Nr_obc) * q2c(Nr_obc)
        Label9.Text = Format(q1o(Nr_obc), "##0.00")
        Label10.Text = Format(q2o(Nr_obc), "##0.00")
      Case 3

        q1c(Nr_obc_edy) = CzytajSng(TextBox1.Text)
        q2c(Nr_obc_edy) = CzytajSng(TextBox2.Text)
        Wspqc(Nr_obc_edy) = CzytajSng(TextBox5.Text)
        q1o(Nr_obc_edy) = Wspqc(Nr_obc_edy) * q1c(Nr_obc_edy)
        q2o(Nr_obc_edy) = Wspqc(Nr_obc_edy) * q2c(Nr_obc_edy)
        Label9.Text = Format(q1o(Nr_obc_edy), "##0.00")
        Label10.Text = Format(q2o(Nr_obc_edy), "##0.00")
    End Select
  End Sub
End Class
