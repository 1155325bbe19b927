''' <summary>
''' Takes one point load from the user, checks each field as it is typed, and on confirmation stores
''' the load in the shared obc_P table, whose used column count is Ile_Pc. The Load handler sets
''' captions for Jezyk, shows the picture for n_fald and restores the last confirmed entry from
''' Mext_F, Mext_1, Mext_2 and Mext_3. Every TextChanged and LostFocus handler recomputes the design
''' load in Text1_1 as force times factor. Each enables cmdOK only when the fold, force, distance
''' and factor are all filled and n_F is nonzero. cmdOK_Click checks the factor range, then merges
''' the load into an existing column or inserts it in distance order, and finally updates BP7_Obciaz
''' and closes the dialog.
''' </summary>
Public Class DBM_LoadPc

#Region " Zmienne "
    ''' <summary>
    ''' Fold number last accepted by Text_F_TextChanged; it stays 0 until one is typed, and the
    ''' other handlers test n_F &lt;&gt; 0 to see whether a fold was chosen.
    ''' </summary>
    Private n_F As Integer
    ''' <summary>
    ''' Pk and Pg are the force and factor last read, and their product fills Text1_1; Pa is the
    ''' distance, checked against TotalL1.
    ''' </summary>
    Private Pk As Single, Pd As Single, Pa As Single, Pg As Single
    Dim nic As Boolean
#End Region

    Private Sub DBM_LoadPc_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As Single, y As Single
        Picture2.Text = Msgtxt(66)
        Picture2.Left = 16
        Picture3.Text = Msgtxt(67)
        Picture4.Text = Msgtxt(61)
        Picture6.Text = Msgtxt(62)
        CheckBox1.Text = Msgtxt(68)
        ' Jezyk picks label positions that fit each language's caption widths; any other value
        ' keeps the designer positions.
        Select Case Jezyk
            Case 0
                Text_F.Left = 317
                CheckBox1.Left = 360
                Picture3.Left = 17
                Picture4.Left = 23
                Picture6.Left = 354
            Case 1
                Text_F.Left = 317
                Picture2.Left = 50
                CheckBox1.Left = 360
                Picture3.Left = 10
                Picture4.Left = 23
                Picture6.Left = 470
            Case 2
                Text_F.Left = 411
                CheckBox1.Left = 454
                Picture3.Left = 10
                Picture4.Left = 3
                Picture6.Left = 354
            Case 3
                Text_F.Left = 317
                CheckBox1.Left = 360
                Picture3.Left = 17
                Picture4.Left = 23
                Picture6.Left = 395
            Case 4
                Text_F.Left = 317
                CheckBox1.Left = 360
                Picture3.Left = 22
                Picture4.Left = 10
                Picture6.Left = 420
        End Select
        Szesc_F.Visible = False
        Piec_F.Visible = False
        Cztery_F.Visible = False
        Trzy_F.Visible = False
        Wyroznik(Ident, podzia, x, y)
        podzia_kop = podzia
        ' A negative podzia from Wyroznik ends loading at once, so none of the fields below are
        ' set.
        If podzia < 0 Then
            Me.Dispose()
            Me.Close()
            Exit Sub
        End If
        ' At most one fold picture is shown; an n_fald outside 3 to 6 shows none.
        Select Case n_fald
            Case 6
                Szesc_F.Visible = True
            Case 5
                Piec_F.Visible = True
            Case 4
                Cztery_F.Visible = True
            Case 3
                Trzy_F.Visible = True
        End Select
        Text1.Text = ""
        Text2.Text = ""
        Text1_1.Text = ""
        Text3.Text = NaszFor(1.35, "0.00")
        CheckBox1.Enabled = False
        skrajna = False
        skraja = 0
        ' The saved texts replace the blanks and the 1.35 default set above, so Text3 ends up
        ' showing Mext_3.
        Text_F.Text = Mext_F
        Text1.Text = Mext_1
        Text2.Text = Mext_2
        Text3.Text = Mext_3
        ' Restoring the fields fires their TextChanged handlers, which may enable cmdOK; disabling
        ' it after them means the user must edit a field before confirming.
        cmdOK.Enabled = False
        cmdOK.Image = imlPrzyciski.Images(Jezyk)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles ToolStripButton1.Click, Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A decimal separator clears the box, so only whole fold numbers stay, from 1 to n_fald; with
    ''' n_fald = 4, typing "5" clears it. The edge folds 1 and n_fald enable CheckBox1 and show
    ''' their stored falda_skr flag, while an inner fold disables it and clears its flag.
    ''' </summary>
    Private Sub Text_F_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text_F.TextChanged
        Dim i As Integer
        i = InStrRev(Text_F.Text, ".")
        ' Clearing the text fires this handler again with an empty string, which passes through
        ' without changes.
        If i > 0 Then Text_F.Text = "" : Exit Sub
        i = InStrRev(Text_F.Text, ",")
        If i > 0 Then Text_F.Text = "" : Exit Sub
        If Text_F.Text <> "" Then
            n_F = CzytajSng(Text_F.Text)
            If n_F < 1 Or n_F > n_fald Then n_F = 0 : cmdOK.Enabled = False : Text_F.Text = "" : Exit Sub
            If n_F = 1 Or n_F = n_fald Then
                CheckBox1.Enabled = True
                If falda_skr(n_F) = True Then
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If
            Else
                CheckBox1.Enabled = False
                CheckBox1.Checked = False
                skrajna = False
                falda_skr(n_F) = False
            End If
            If Text1.Text <> "" And Text3.Text <> "" And Text2.Text <> "" Then
                cmdOK.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refresh: when a force and a factor no greater than wsp_obc are present, Text1_1 becomes
    ''' their product, e.g. 10 × 1.35 = 13.500, and cmdOK is enabled if a distance and fold are set
    ''' too.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, _
      ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If Text1.Text <> "" Then
            If Text3.Text <> "" And CzytajSng(Text3.Text) <= wsp_obc Then
                Pk = CzytajSng(Text1.Text)
                Pg = CzytajSng(Text3.Text)
                Text1_1.Text = NaszFor(Pk * Pg, "0.000")
                If Text2.Text <> "" And n_F <> 0 Then cmdOK.Enabled = True
            End If
        End If
        If Text3.Text <> "" And CzytajSng(Text3.Text) <= wsp_obc Then
            If Text1.Text <> "" Then
                Pk = CzytajSng(Text1.Text)
                Pg = CzytajSng(Text3.Text)
                Text1_1.Text = NaszFor(Pk * Pg, "0.000")
                If Text2.Text <> "" And n_F <> 0 Then cmdOK.Enabled = True
            End If
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim ttl As String, txt As String
        Dim p_zr As Single, a_zr As Single, obc_zr As Single, F_zr As Single
        Dim i As Integer, j As Integer, n_f_zr As Integer
        ' The lower bound 0.8 is fixed in the check below, while the upper bound wsp_obc is read
        ' at run time and written into the message.
        Select Case Jezyk
            Case 0
                ttl = "Uwaga!"
                txt = "Współczynnik obciąźenia poza przedziałem <0.8.." & NaszFor(wsp_obc, "0.0") & ">"
            Case 1
                ttl = "Attention!"
                txt = "Load coefficient outside of <0.8.." & NaszFor(wsp_obc, "0.0") & "> limits"
            Case 2
                ttl = "Внимание!"
                txt = "Коэффицент нагрузки вне интервала <0.8.." & NaszFor(wsp_obc, "0.0") & "> limits"
            Case 4
                ttl = "Pozor!"
                txt = "Koefficient zatížení mimo rozmezi <0.8.." & NaszFor(wsp_obc, "0.0") & "> "
            Case 3
                ttl = "Vttentioz!"
                txt = "Terhelési tényezȍ kiesik a tartományoból <0.8.." & NaszFor(wsp_obc, "0.0") & ">"
        End Select
        ' A factor outside 0.8 to wsp_obc shows the error and leaves both the table and the dialog
        ' open and unchanged; with wsp_obc = 1.5, a factor of 1.6 is refused.
        If CzytajSng(Text3.Text) < 0.8 Or CzytajSng(Text3.Text) > wsp_obc Then
            System.Windows.Forms.MessageBox.Show(txt, ttl, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Raw field texts are kept so the next opening of this dialog starts from this entry.
        Mext_F = Text_F.Text
        Mext_1 = Text1.Text
        Mext_2 = Text2.Text
        Mext_3 = Text3.Text
        ' The first load fills column 1 directly. Rows 1 to 6 hold force, design load, distance,
        ' factor, fold and the edge flag as 1 or 0.
        If Ile_Pc = 0 Then
            Ile_Pc += 1
            obc_P(1, Ile_Pc) = CzytajSng(Text1.Text)
            obc_P(2, Ile_Pc) = CzytajSng(Text1_1.Text)
            obc_P(3, Ile_Pc) = CzytajSng(Text2.Text)
            obc_P(4, Ile_Pc) = CzytajSng(Text3.Text)
            obc_P(5, Ile_Pc) = n_F
            If CheckBox1.Checked = True Then
                obc_P(6, Ile_Pc) = 1
            Else
                obc_P(6, Ile_Pc) = 0
            End If
            GoTo k1
        Else
            p_zr = CzytajSng(Text1.Text)
            obc_zr = CzytajSng(Text1_1.Text)
            a_zr = CzytajSng(Text2.Text)
            F_zr = CzytajSng(Text3.Text)
        End If
        If CheckBox1.Checked = True Then skraja = 1 Else skraja = 0
        n_f_zr = n_F
        ' A load on the same fold at exactly the same distance is merged. Its force is added and
        ' the design load recomputed with the stored factor. For example, 10 kN at factor 1.35
        ' plus a new 5 kN gives 15 and 20.25, and the new factor and edge flag are not stored.
        For i = 1 To Ile_Pc
            If n_f_zr <> obc_P(5, i) Then GoTo k3
            If a_zr <> obc_P(3, i) Then GoTo k3
            obc_P(1, i) += p_zr
            obc_P(2, i) = obc_P(1, i) * obc_P(4, i)
            GoTo k1
k3:     Next

        ' Otherwise the load goes before the first column with a larger distance. Columns i to
        ' Ile_Pc shift right by one, starting from the last so none is overwritten. With distances
        ' 100 and 300 and a new 200, column 2 moves to 3 and 200 fills column 2, so obc_P needs
        ' room for Ile_Pc + 1 columns.
        For i = 1 To Ile_Pc
            If a_zr < obc_P(3, i) Then
                For j = Ile_Pc To i Step -1
                    obc_P(1, j + 1) = obc_P(1, j)
                    obc_P(2, j + 1) = obc_P(2, j)
                    obc_P(3, j + 1) = obc_P(3, j)
                    obc_P(4, j + 1) = obc_P(4, j)
                    obc_P(5, j + 1) = obc_P(5, j)
                    obc_P(6, j + 1) = obc_P(6, j)
                Next
                obc_P(1, i) = p_zr
                obc_P(2, i) = obc_zr
                obc_P(3, i) = a_zr
                obc_P(4, i) = F_zr
                obc_P(5, i) = n_f_zr
                obc_P(6, i) = skraja
                Ile_Pc += 1
                GoTo k1
            End If
        Next
        ' No larger distance exists, so the load is appended as the last column.
        Ile_Pc += 1
        obc_P(1, Ile_Pc) = p_zr
        obc_P(2, Ile_Pc) = obc_zr
        obc_P(3, Ile_Pc) = a_zr
        obc_P(4, Ile_Pc) = F_zr
        obc_P(5, Ile_Pc) = n_f_zr
        obc_P(6, Ile_Pc) = skraja
k1:
        BP7_Obciaz.Button1.Visible = True
        BP7_Obciaz.btnDodaj_obc.Left = 220
        BP7_Obciaz.btnModyf_obc.Left = 420
        BP7_Obciaz.btnUsun_obc.Left = 620
        If Ile_Pc = 0 Then
            BP7_Obciaz.RadioButton1.Visible = False
            BP7_Obciaz.RadioButton2.Visible = False
        Else
            BP7_Obciaz.RadioButton1.Visible = True
            BP7_Obciaz.RadioButton2.Visible = True
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' The edge flag is kept per fold in falda_skr, indexed by n_F, and copied to skrajna; setting
    ''' Checked in Text_F_TextChanged also runs this handler.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, _
         ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            skrajna = True
            falda_skr(n_F) = True
        Else
            skrajna = False
            falda_skr(n_F) = False
        End If
    End Sub

    ''' <summary>
    ''' wyw_spa strips spaces, so "   1.0" becomes "1.0"; a lone sign is skipped, letting a minus be
    ''' typed before any digits without a calculation.
    ''' </summary>
    Private Sub Text1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text1.TextChanged
        Dim text1a As String, text3a As String
        wyw_spa(Text1.Text, text1a)
        If text1a <> "" And text1a <> "-" And text1a <> "+" Then
            wyw_spa(Text3.Text, text3a)
            If text3a <> "" Then
                Pk = CzytajSng(text1a)
                Pg = CzytajSng(text3a)
                Text1_1.Text = NaszFor(Pk * Pg, "0.000")
                If Text2.Text <> "" And n_F <> 0 Then cmdOK.Enabled = True
            End If
        Else
            cmdOK.Enabled = False
        End If
    End Sub

    Private Sub Text1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text1.LostFocus
        Dim text1a As String, text3a As String
        wyw_spa(Text1.Text, text1a)
        If text1a <> "" And text1a <> "-" And text1a <> "+" Then
            wyw_spa(Text3.Text, text3a)
            If text3a <> "" Then
                Pk = CzytajSng(text1a)
                Pg = CzytajSng(text3a)
                Text1_1.Text = NaszFor(Pk * Pg, "0.000")
                If Text2.Text <> "" And n_F <> 0 Then cmdOK.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the upper bound wsp_obc is checked here; the 0.8 lower bound is enforced only on
    ''' confirmation.
    ''' </summary>
    Private Sub Text3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text3.TextChanged
        If Text3.Text <> "" And CzytajSng(Text3.Text) <= wsp_obc Then
            If Text1.Text <> "" Then
                Pk = CzytajSng(Text1.Text)
                Pg = CzytajSng(Text3.Text)
                Text1_1.Text = NaszFor(Pk * Pg, "0.000")
                If Text2.Text <> "" And n_F <> 0 Then cmdOK.Enabled = True
            End If
        End If
    End Sub

    Private Sub Text3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text3.LostFocus
        If Text3.Text <> "" And CzytajSng(Text3.Text) <= wsp_obc Then
            If Text1.Text <> "" Then
                Pk = CzytajSng(Text1.Text)
                Pg = CzytajSng(Text3.Text)
                Text1_1.Text = NaszFor(Pk * Pg, "0.000")
                If Text2.Text <> "" And n_F <> 0 Then cmdOK.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any minus sign clears the distance, and values above TotalL1 clear it too, so accepted
    ''' distances lie from 0 to TotalL1.
    ''' </summary>
    Private Sub Text2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.TextChanged
        Dim i As Integer
        i = InStr(Text2.Text, "-")
        If i > 0 Then Text2.Text = "" : Exit Sub
        If Text2.Text <> "" Then
            Pa = CzytajSng(Text2.Text)
            If Pa < 0 Or Pa > TotalL1 Then Text2.Text = "" : Exit Sub
            If Text1.Text <> "" And Text3.Text <> "" And n_F <> 0 Then cmdOK.Enabled = True
        End If
    End Sub

    Private Sub Text2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.LostFocus
        If Text2.Text <> "" Then
            Pa = CzytajSng(Text2.Text)
            If Pa < 0 Or Pa > TotalL1 Then Text2.Text = "" : Exit Sub
            If Text1.Text <> "" And Text3.Text <> "" And n_F <> 0 Then cmdOK.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds texb from texa one character at a time, dropping only plain spaces; tabs stay, and an
    ''' empty texa gives an empty texb.
    ''' </summary>
    Private Sub wyw_spa(ByRef texa As String, ByRef texb As String)
        Dim txti As String
        Dim i As Integer
        Dim len_txt As Integer
        len_txt = Len(texa)
        texb = ""
        For i = 1 To len_txt
            txti = Mid(texa, i, 1)
            If txti <> " " Then texb = texb + txti
        Next
    End Sub
End Class
