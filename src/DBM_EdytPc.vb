''' <summary>
''' Lets the user edit the concentrated loads held in the shared table obc_P, one row per load, for
''' rows 1..Ile_Pc. Load collects the designer controls into arrays indexed 0..13 and fills the
''' visible rows from obc_P. The edit handlers then recompute value times factor into LB6 and check
''' the position against Llok and the factor against 0.8..2.0, raising DBM_Dl14 with a DL14Styl code
''' on failure. cmdOK reads every row through Edi_Obc_P, drops rows whose value is zero, packs the
''' rest into obc_P from index 1 and resets Ile_Pc. Handlers find their row from the sender's
''' TabIndex, so each control's TabIndex must equal its row index.
''' </summary>
Public Class DBM_EdytPc

    ''' <summary>
    ''' Indexed by 1-based row number (1..Ile_Pc), so index 0 is never used.
    ''' </summary>
    Private x1rob(14) As Single
    Private x2rob(14) As Single
    Private Wsprob(14) As Single
    ''' <summary>
    ''' q1test holds only the row read most recently, so callers must use it straight after
    ''' Edi_Obc_P.
    ''' </summary>
    Private q1test As Single, q2test As Single
    Private Llok As Single
    ''' <summary>
    ''' Control arrays indexed 0..13 for rows 1..14; index 14 is never assigned.
    ''' </summary>
    Private TB1(14) As TextBox
    Private TB2(14) As TextBox
    Private TB3(14) As TextBox
    Private TB5(14) As TextBox
    Private LB2(14) As Label
    Private LB6(14) As Label

    Private TC1(14) As CheckBox

    ''' <summary>
    ''' True while Load writes into the boxes, so the guarded handlers neither recolor nor validate
    ''' during filling.
    ''' </summary>
    Private nie As Boolean
    Private Sub Belka_edytPc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        nie = True
        ToolStripButton3.Visible = False
        Llok = TotalL1
        TB1(0) = Text1_0
        TB2(0) = Text2_0
        TB3(0) = Text3_0
        TB5(0) = Text5_0
        TB1(1) = Text1_1
        TB2(1) = Text2_1
        TB3(1) = Text3_1
        TB5(1) = Text5_1
        TB1(2) = Text1_2
        TB2(2) = Text2_2
        TB3(2) = Text3_2
        TB5(2) = Text5_2
        TB1(3) = Text1_3
        TB2(3) = Text2_3
        TB3(3) = Text3_3
        TB5(3) = Text5_3
        TB1(4) = Text1_4
        TB2(4) = Text2_4
        TB3(4) = Text3_4
        TB5(4) = Text5_4
        TB1(5) = Text1_5
        TB2(5) = Text2_5
        TB3(5) = Text3_5
        TB5(5) = Text5_5
        TB1(6) = Text1_6
        TB2(6) = Text2_6
        TB3(6) = Text3_6
        TB5(6) = Text5_6
        TB1(7) = Text1_7
        TB2(7) = Text2_7
        TB3(7) = Text3_7
        TB5(7) = Text5_7
        TB1(8) = Text1_8
        TB2(8) = Text2_8
        TB3(8) = Text3_8
        TB5(8) = Text5_8
        TB1(9) = Text1_9
        TB2(9) = Text2_9
        TB3(9) = Text3_9
        TB5(9) = Text5_9
        TB1(10) = Text1_10
        TB2(10) = Text2_10
        TB3(10) = Text3_10
        TB5(10) = Text5_10
        TB1(11) = Text1_11
        TB2(11) = Text2_11
        TB3(11) = Text3_11
        TB5(11) = Text5_11
        TB1(12) = Text1_12
        TB2(12) = Text2_12
        TB3(12) = Text3_12
        TB5(12) = Text5_12
        TB1(13) = Text1_13
        TB2(13) = Text2_13
        TB3(13) = Text3_13
        TB5(13) = Text5_13

        LB6(0) = Label6_0
        LB2(0) = Label2_0
        TC1(0) = CheckBox1
        LB6(1) = Label6_1
        LB2(1) = Label2_1
        TC1(1) = CheckBox2
        LB6(2) = Label6_2
        LB2(2) = Label2_2
        TC1(2) = CheckBox3
        LB6(3) = Label6_3
        LB2(3) = Label2_3
        TC1(3) = CheckBox4
        LB6(4) = Label6_4
        LB2(4) = Label2_4
        TC1(4) = CheckBox5
        LB6(5) = Label6_5
        LB2(5) = Label2_5
        TC1(5) = CheckBox6
        LB6(6) = Label6_6
        LB2(6) = Label2_6
        TC1(6) = CheckBox7
        LB6(7) = Label6_7
        LB2(7) = Label2_7
        TC1(7) = CheckBox8
        LB6(8) = Label6_8
        LB2(8) = Label2_8
        TC1(8) = CheckBox9
        LB6(9) = Label6_9
        LB2(9) = Label2_9
        TC1(9) = CheckBox10
        LB6(10) = Label6_10
        LB2(10) = Label2_10
        TC1(10) = CheckBox11
        LB6(11) = Label6_11
        LB2(11) = Label2_11
        TC1(11) = CheckBox12
        LB6(12) = Label6_12
        LB2(12) = Label2_12
        TC1(12) = CheckBox13
        LB6(13) = Label6_13
        LB2(13) = Label2_13
        TC1(13) = CheckBox14
        Me.Text = Msgtxt(63) ' "Edycja obci¹¿eñ pionowych"
        Label5_5.Text = Msgtxt(69)
        Picture1.Text = Msgtxt(64) ' "Nr"

        ' The form grows 26 px per row after the first; Ile_Pc = 3 gives a height of 216 + 2*26 =
        ' 268.
        Me.Height = 216 + (Ile_Pc - 1) * 26
        cmdOK.Top = 138 + (Ile_Pc - 1) * 26
        Button1.Top = cmdOK.Top
        Dim n As Integer
        Dim pp As Integer, sk As Integer
        Dim Ppc As String
        ' LSet to pp-1 characters drops the last space and the word after it; "A B C" gives pp = 4
        ' and "A B".
        pp = InStrRev(Msgtxt(65), " ")                  ' "Nr   q1 [kN/m]     qt [kN/m]     Wspó³czynnik"
        Ppc = LSet(Msgtxt(65), pp - 1)
        For n = 0 To 13
            TB1(n).BackColor = Color.WhiteSmoke
            TB2(n).BackColor = Color.WhiteSmoke
            TB3(n).BackColor = Color.WhiteSmoke
            TB5(n).BackColor = Color.WhiteSmoke
            LB6(n).BackColor = System.Windows.Forms.Control.DefaultBackColor
            TC1(n).Visible = False
            sk = n + 1
            If sk <= Ile_Pc Then
                TB1(n).Visible = True
                ' obc_P columns: 1 value, 2 value times factor, 3 position, 4 factor, 5 fold
                ' number, 6 edge flag.
                TB1(n).Text = Format(obc_P(1, sk), "####0.000#")
                TB2(n).Visible = True
                TB2(n).Text = Format(obc_P(3, sk), "")
                TB3(n).Visible = True
                TB3(n).Text = Format(obc_P(5, sk), "####0")
                TB5(n).Visible = True
                TB5(n).Text = Format(obc_P(4, sk), "####0.0000#")
                LB2(n).Visible = True
                LB6(n).Visible = True
                LB6(n).Text = Format(obc_P(2, sk), "####0.000#")
                TC1(n).Text = Ppc

                ' control_TB3 has no nie guard, so it already ran when TB3's text was assigned and
                ' may have shown this box for fold n_fald; this branch loads the edge flag for both
                ' edge folds.
                If obc_P(5, sk) = 1 Or obc_P(5, sk) = n_fald Then
                    TC1(n).Visible = True
                    ' Checking fires CheckBox1_CheckedChanged even while nie is True, which writes
                    ' falda_skr and copies the state to rows with the same fold.
                    If obc_P(6, sk) = 1 Then
                        TC1(n).Checked = True
                    Else
                        TC1(n).CheckState = CheckState.Unchecked
                    End If
                End If
            Else
                TB1(n).Visible = False
                TB2(n).Visible = False
                TB3(n).Visible = False
                TB5(n).Visible = False
                LB2(n).Visible = False
                LB6(n).Visible = False
            End If
        Next
        nie = False
        ToolStripButton3.Visible = False
        ' Jezyk picks the button image from imlPrzyciski by index.
        cmdOK.Image = imlPrzyciski.Images(Jezyk)

    End Sub

    ''' <summary>
    ''' i is the 1-based row and i-1 its control index; the row is parsed into q1test, the rob
    ''' arrays and the shared skraja. A failed check only shows the dialog, and the parsed values
    ''' are still left for the caller to store.
    ''' </summary>
    Private Sub Edi_Obc_P(ByVal i As Integer)
        Dim ii As Integer
        ii = i - 1
        q1test = CzytajSng(TB1(ii).Text)    'miejsce na ewentualne sprawdzenia i editok
        x1rob(i) = CzytajSng(TB2(ii).Text)
        Wsprob(i) = CzytajSng(TB5(ii).Text)
        x2rob(i) = CzytajSng(TB3(ii).Text)
        If TC1(ii).Checked And (x2rob(i) = 1 Or x2rob(i) = n_fald) Then
            skraja = 1
        Else
            skraja = 0
        End If
        ' The factor is tested only when the position passes, so a row raises at most one dialog;
        ' a factor of 2.5 with a valid position gives style 18.
        If x1rob(i) < 0 Or x1rob(i) > Llok Then
            DL14Styl = 14
            DBM_Dl14.ShowDialog()
        Else
            If Wsprob(i) < 0.8 Or Wsprob(i) > 2.0 Then
                DL14Styl = 18
                DBM_Dl14.ShowDialog()
            Else

            End If
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim i As Integer, tmp_Int As Integer
        Dim Mniejsze_Ile As Boolean
        tmp_Int = 0
        ' Rows with value 0 are skipped and later rows move up: with Ile_Pc = 3 and row 2 zero,
        ' rows 1 and 3 land at indices 1 and 2 and Ile_Pc becomes 2.
        For i = 1 To Ile_Pc
            Edi_Obc_P(i)
            If q1test = 0 Then
                Mniejsze_Ile = True
            Else
                Mniejsze_Ile = False
            End If
            If Not Mniejsze_Ile Then
                tmp_Int = tmp_Int + 1
                obc_P(1, tmp_Int) = q1test
                obc_P(3, tmp_Int) = x1rob(i)
                obc_P(4, tmp_Int) = Wsprob(i)
                ' Column 2 is recalculated rather than read from LB6; 10 with factor 1.35 stores
                ' 13.5.
                obc_P(2, tmp_Int) = obc_P(1, tmp_Int) * obc_P(4, tmp_Int)
                obc_P(5, tmp_Int) = x2rob(i)
                ' skraja comes from the row just read, because Edi_Obc_P resets it on every call.
                obc_P(6, tmp_Int) = skraja
            End If
        Next
        Ile_Pc = tmp_Int
        ' When no loads remain, the radio buttons on BP7_Obciaz are hidden; with Perfo = 1,
        ' rbtNorma2022 is enabled again, and podzia_kop and n_fald are zeroed if rbtNorma2010 is
        ' checked.
        If Ile_Pc = 0 Then
            BP7_Obciaz.RadioButton1.Visible = False
            BP7_Obciaz.RadioButton2.Visible = False
            If Perfo = 1 Then
                BP7_Obciaz.rbtNorma2022.Enabled = True
                If BP7_Obciaz.rbtNorma2010.Checked Then
                    podzia_kop = 0
                    n_fald = 0
                End If
            End If
        End If

        ' obc_P and Ile_Pc are already updated before the form is closed.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing here skips Edi_Obc_P, so nothing typed reaches obc_P.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click, Button1.Click
        Me.Hide()
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim i As Integer, ii As Integer
        ' Only refreshes LB6 and leaves obc_P alone; each invalid row still raises its dialog. 10
        ' times 1.35 shows "13.50".
        Llok = TotalL1
        For i = 1 To Ile_Pc
            ii = i - 1
            Edi_Obc_P(i)
            LB6(ii).Text = Format(q1test * Wsprob(i), "####0.00#")
        Next
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim belka_dat As String
        Dim n As Integer, tmp_Int As Integer
        Dim Mniejsze_Ile As Boolean
        ' Load hides this button. The qc rows are written first, then the compacted Pc rows, each
        ' section opened by its count.
        If Ile_qc > 0 Then
            FileOpen(99, belka_dat, OpenMode.Output)
            Print(99, Ile_qc, "0" & vbCrLf)
            For n = 1 To Ile_qc
                Print(99, NaszFor(q1c(n), "0.000") & " " &
                      NaszFor(q2c(n), "0.000") & " " &
                      NaszFor(x1q(n), "0.000") & " " &
                      NaszFor(x2q(n), "0.000") & " " &
                      NaszFor(Wspqc(n), "0.0000") & " " &
                      NaszFor(Wspqcb(n), "0.0000") & vbCrLf)
            Next
        End If
        If Ile_Pc > 0 Then
            tmp_Int = 0
            For n = 1 To Ile_Pc
                Edi_Obc_P(n)
                If q1test = 0 Then
                    Mniejsze_Ile = True
                Else
                    Mniejsze_Ile = False
                End If
                If Not Mniejsze_Ile Then
                    tmp_Int = tmp_Int + 1
                    obc_P(1, tmp_Int) = q1test
                    obc_P(3, tmp_Int) = x1rob(n)
                    obc_P(4, tmp_Int) = Wsprob(n)
                    obc_P(2, tmp_Int) = obc_P(1, tmp_Int) * obc_P(4, tmp_Int)
                    obc_P(5, tmp_Int) = x2rob(n)
                    obc_P(6, tmp_Int) = skraja
                End If
            Next
            Ile_Pc = tmp_Int
            ' If no qc section was written, the file is opened here and a zero count is written
            ' first, so the Pc section always comes second.
            If Ile_Pc > 0 Then
                If Ile_qc = 0 Then
                    FileOpen(99, belka_dat, OpenMode.Output)
                    Print(99, Ile_qc, "0" & vbCrLf)
                End If
                Print(99, Ile_Pc, "0" & vbCrLf)
                For n = 1 To Ile_Pc
                    ' Position is scaled by 0.001 on output; the fold number and edge flag are
                    ' written with format "0".
                    Print(99, NaszFor(obc_P(1, n), "0.000") & " " &
                          NaszFor(obc_P(2, n), "0.000") & " " &
                          NaszFor(obc_P(3, n) * 0.001, "0.000") & " " &
                          NaszFor(obc_P(4, n), "0.0000") & " " &
                          NaszFor(obc_P(5, n), "0") & " " &
                          NaszFor(obc_P(6, n), "0") & vbCrLf)
                Next
            End If
        End If
        ' With Pc rows the file is closed and Button1 on BP7_Obciaz is enabled; with none, an
        ' existing file is deleted and Button1 is disabled.
        If Ile_Pc > 0 Then
            FileClose(99)
            BP7_Obciaz.Button1.Enabled = True
        Else
            If IO.File.Exists(belka_dat) Then
                IO.File.Delete(belka_dat)
                BP7_Obciaz.Button1.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The sender's TabIndex gives the row, so Text1_n must have TabIndex n. Yellow marks the box
    ''' and its preview as edited; no range check is made here.
    ''' </summary>
    Private Sub Control_TB1(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Text1_0.TextChanged, Text1_1.TextChanged,
         Text1_2.TextChanged, Text1_3.TextChanged, Text1_4.TextChanged,
         Text1_5.TextChanged, Text1_6.TextChanged, Text1_7.TextChanged,
         Text1_8.TextChanged, Text1_9.TextChanged, Text1_10.TextChanged, Text1_11.TextChanged, Text1_12.TextChanged, Text1_13.TextChanged
        Dim i As Integer, n As Integer
        Dim Szt As Control
        Szt = Sender
        If nie Then Exit Sub
        Szt.BackColor = Color.Yellow
        n = Szt.TabIndex
        Wsprob(n + 1) = CzytajSng(TB5(n).Text)
        q1test = CzytajSng(TB1(n).Text)
        LB6(n).Text = Format(q1test * Wsprob(n + 1), "####0.00#")
        LB6(n).BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Records the flag in falda_skr for this row's fold and copies it to every row, hidden ones
    ''' included, with the same fold number. The copies fire this handler again, but CheckedChanged
    ''' fires only on a real change, so the recursion stops. CInt rounds half to even, so fold text
    ''' "2.5" gives 2.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged, CheckBox5.CheckedChanged, CheckBox6.CheckedChanged, CheckBox7.CheckedChanged, CheckBox8.CheckedChanged, CheckBox9.CheckedChanged, CheckBox10.CheckedChanged, CheckBox11.CheckedChanged, CheckBox12.CheckedChanged, CheckBox13.CheckedChanged, CheckBox14.CheckedChanged
        Dim n As Integer, m As Boolean
        Dim Fa As Integer
        Dim SZT As Control
        SZT = sender
        n = SZT.TabIndex
        m = TC1(n).Checked
        Fa = CInt(CzytajSng(TB3(n).Text))
        ' Fa indexes falda_skr directly, so its bounds limit the fold numbers typed here.
        falda_skr(Fa) = m
        For I As Integer = 0 To 13
            If CzytajSng(TB3(I).Text) = Fa Then TC1(I).Checked = m
        Next
    End Sub

    ''' <summary>
    ''' On leaving a position box, a value outside 0..Llok is replaced with the row's stored
    ''' position before the style 14 dialog is shown.
    ''' </summary>
    Private Sub Control_TB2(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Text2_0.LostFocus, Text2_1.LostFocus,
        Text2_2.LostFocus, Text2_3.LostFocus, Text2_4.LostFocus, Text2_5.LostFocus, Text2_6.LostFocus, Text2_7.LostFocus,
        Text2_8.LostFocus, Text2_9.LostFocus, Text2_10.LostFocus, Text2_11.LostFocus, Text2_12.LostFocus, Text2_13.LostFocus
        Dim i As Integer, Sprobx1 As Single
        Dim SZT As Control
        SZT = Sender
        If nie Then Exit Sub
        i = SZT.TabIndex        'n
        Sprobx1 = CzytajSng(TB2(i).Text)
        If Sprobx1 < 0 Or Sprobx1 > Llok Then
            TB2(i).Text = Format(obc_P(3, i + 1), "")
            DL14Styl = 14
            DBM_Dl14.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Thistle marks factor boxes already left; an out-of-range factor is replaced with the row's
    ''' stored factor and raises style 18, otherwise the preview is recomputed.
    ''' </summary>
    Private Sub Control_TB5(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Text5_0.LostFocus, Text5_1.LostFocus,
        Text5_2.LostFocus, Text5_3.LostFocus, Text5_4.LostFocus, Text5_5.LostFocus, Text5_6.LostFocus, Text5_7.LostFocus,
        Text5_8.LostFocus, Text5_9.LostFocus, Text5_10.LostFocus, Text5_11.LostFocus, Text5_12.LostFocus, Text5_13.LostFocus
        Dim i As Integer, n As Integer, Sprobw As Single
        Dim SZT As Control
        SZT = Sender
        If nie Then Exit Sub
        SZT.BackColor = Color.Thistle
        i = SZT.TabIndex        'n
        Wsprob(i + 1) = CzytajSng(TB5(i).Text)
        If Wsprob(i + 1) < 0.8 Or Wsprob(i + 1) > 2.0 Then
            TB5(i).Text = Format(obc_P(4, i + 1), "####0.0000")
            DL14Styl = 18
            DBM_Dl14.ShowDialog()
        Else
            q1test = CzytajSng(TB1(i).Text)
            LB6(i).Text = Format(q1test * Wsprob(i + 1), "####0.00#")
            LB6(i).BackColor = Color.Thistle
        End If
    End Sub

    ''' <summary>
    ''' The edge box is shown only for fold 1 or fold n_fald. Hiding it leaves its Checked state in
    ''' place, and Edi_Obc_P reads that state as skraja only for fold 1 or fold n_fald.
    ''' </summary>
    Private Sub control_TB3(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text3_0.TextChanged, Text3_1.TextChanged,
         Text3_2.TextChanged, Text3_3.TextChanged, Text3_4.TextChanged,
         Text3_5.TextChanged, Text3_6.TextChanged, Text3_7.TextChanged,
         Text3_8.TextChanged, Text3_9.TextChanged, Text3_10.TextChanged, Text3_11.TextChanged, Text3_12.TextChanged, Text3_13.TextChanged
        Dim SZT As Control, n As Integer, f_skr As Integer
        SZT = sender
        n = SZT.TabIndex
        f_skr = CInt(CzytajSng(TB3(n).Text))
        If f_skr = 1 Or f_skr = n_fald Then TC1(n).Visible = True Else TC1(n).Visible = False
    End Sub
End Class
