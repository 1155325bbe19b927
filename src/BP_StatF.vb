Imports System.Math
Imports System.Windows.Forms
Imports BP763.BP7_Moddule

Module BP_StatF
#Region "Deklaracje"
    ''' <summary>
    ''' NE counts elements and NK is the highest node number read by Belka_Intrf_F; NF is how many
    ''' global degrees of freedom are listed in NS as fixed, and Nug is how many entries Lug holds.
    ''' </summary>
    Dim NE, NK, NF, Nug As Integer

    ''' <summary>
    ''' Ile_q is the number of distributed-load patterns, which is the second index of QV, QW, TV
    ''' and TW; NA is the number of support nodes stored in AK.
    ''' </summary>
    Dim Ile_q, NA, N_prz As Integer
    Dim T_prz(20) As Integer
    ''' <summary>
    ''' Span lengths are held in metres after division by 1000, and L_poc and L_kon hold the running
    ''' start and end of each span; lengths of 4000 and 5000 give starts 0 and 4 and ends 4 and 9.
    ''' </summary>
    Dim L_prz(20), L_poc(20), L_kon(20), J_prz(20) As Single
    Dim X_Lewe As Single
    Dim druk, Blad As Boolean
    Dim P1S As String
    Const Ctrl As String = vbCrLf
    ''' <summary>
    ''' Node coordinates, with Y always set to 0 when read; Kody_w holds each node's support code
    ''' and is negated for the one code 1 or 4 node that also gets its horizontal freedom fixed.
    ''' </summary>
    Dim X(40), Y(40) As Single
    Dim PX(50), PY(50) As Double
    Dim Kody_w(40) As Integer
    Dim IB(50), AR(50) As Single
    ''' <summary>
    ''' Shear, moment and axial force at the division points of the element being processed, where
    ''' index 1 is the left end.
    ''' </summary>
    Dim QX(201), Mx(201), NX(201) As Double
    Dim NI(50), NJ(50) As Integer
    ''' <summary>
    ''' For element e and load pattern k, QV and QW are the intensities at the start and end of the
    ''' loaded stretch, and TV and TW are its start and end measured from the element's left node.
    ''' </summary>
    Dim QV(50, 30), QW(50, 30), TV(50, 30), TW(50, 30) As Double
    ''' <summary>
    ''' NS lists fixed global DOF numbers; GT is each element's end-release type; P is each
    ''' element's even division count; AK lists support node numbers.
    ''' </summary>
    Dim NS(120), GT(50), P(50), Lug(50), AK(50) As Integer
    ''' <summary>
    ''' MD(IM) keeps the governing span moment per element in processing order; BMOM holds M/EI at
    ''' the division points, and SLOPE and DEFL are built from it by Simpson integration.
    ''' </summary>
    Dim X0(50), MD(50), BMOM(201), SLOPE(121) As Double
    Dim i20, IE, IG, IZ, ISI, G, ii, jj, JZ, kk, ll, NNj, Nz, MMX, A3, NB, N3, jv, km As Integer
    Dim i3, i2, i1, i0, j3, j2, j1, j0, ik, jk, mm, mn, IM, k_old, i_mx, t, i8, i9, ii_f, jm, kk1, kk2, k_t As Integer
    Dim XB, RA, RB, FA, NU, XMA As Double
    Dim DEFL(121, 30) As Double
    ''' <summary>
    ''' Banded stiffness matrix: row r is a global DOF, column 1 is its diagonal and column c
    ''' couples it to DOF r+c-1, so only the upper half band is stored; Q is the load vector and
    ''' holds displacements after S5860.
    ''' </summary>
    Dim A(120, 60) As Double
    Dim Q(120) As Double
    ''' <summary>
    ''' Per element, index 1 is the left end and 2 the right end of n (axial), m (moment) and QU
    ''' (shear); RL and RP are simple-beam reactions of the element's own loads; RH, RV and RM
    ''' accumulate support reactions.
    ''' </summary>
    Dim n(50, 2), m(50, 2), MAXM(50), QU(50, 2), RL(50), RP(50), RM(50), RV(50), RH(50) As Double
    Dim DEFL_MA(2, 50) As Double
    Dim S, MU1, MU2, QUM, QQ, QN As Double
    Dim MI, MJ, QI, QJ, L_mg, LX, LY, EA, EI, CO, SI, CN, DX, DX_p, DX_K, XPP, XMO, dl, H, HA As Double
    Dim NID, DX_S, XML, XMP, RLL, RPP, t1, t2, V, w, x1, x2, Z1, Z2, P_DX_S As Double
    Dim E, B1, B2, B3, F1, F2, F3, F4, F5, F6 As Double
    Dim XMLL, XMPP, Z3, Z4, Z5, Z6 As Double
    ''' <summary>
    ''' Envelope per Lug index: the largest governing moment and, in mm, the minimum and maximum
    ''' deflection.
    ''' </summary>
    Dim Mp_MG(120) As Single
    Dim DEFL_Mg(2, 120) As Single
    ''' <summary>
    ''' Element stiffness and rotation matrices in the local DOF order axial, transverse, rotation
    ''' at node i and then the same at node j.
    ''' </summary>
    Dim ST(6, 6), TR(6, 6), LV(6), UG(6), UL(6) As Double

    ''' <summary>
    ''' For case and element, pretS counts recorded point-load sections, and the other arrays hold
    ''' each section's element, absolute position, load and moment.
    ''' </summary>
    Public pretS(7, 50) As Integer
    Public pretS_nr(7, 30, 50) As Integer
    Public pretS_X(7, 30, 50) As Single
    Public pretS_S(7, 30, 50) As Single
    Public pretS_M(7, 30, 50) As Single
#End Region

    ''' <summary>
    ''' Runs one complete stiffness analysis for case jj_f and analysis type i_ana (0
    ''' characteristic, 1 design): loads, assembly, supports, solution, end forces, internal forces
    ''' along each element, deflections (type 0 only) and reactions, all returned through the MG_
    ''' arrays; jj_f comes back 0 when the case has no point loads or an element has zero length.
    ''' </summary>
    Public Sub BelkaR_F(ByRef jj_f As Integer, ByVal i_ana As Integer, ByRef NP As Integer,
                        ByRef NL As Integer, ByRef NRE As Integer, ByRef MG_RR() As Integer,
                        ByRef MG_SW(,) As Single, ByRef MG_DS(,) As Single, ByRef MG_MP() As Single,
                        ByRef MG_RE(,) As Single, ByRef MG_UG(,) As Single, ByRef MG_UGP(,,) As Single,
                        ByRef MG_MPP(,,) As Single)
#Region "dekl"
        P1S = Application.StartupPath
        P2S = P1S
        druk = True
        ii_f = jj_f
        ' Geometry is read only on the first case of the characteristic run; setting dwa to 2
        ' makes the solver input file be written on this call and the next, since dwa drops by one
        ' on every call.
        If ii_f = 1 And i_ana = 0 Then
            Belka_Intrf_F()
            dwa = 2
        End If
        Belka_load(i_ana)
        ' Belka_load sets faldo to 1 only for cases that received a point load, so a zero here
        ' means there is nothing to analyse; case 0 is the run without point loads.
        If ii_f > 0 AndAlso faldo(ii_f) = 0 Then
            jj_f = 0
            Exit Sub
        End If
        If druk Then
            If i_ana = 0 Then
                ' A separate log is opened for each analysis type, and each call overwrites it.
                FileOpen(192, P2S + "\Fort.992_0", OpenMode.Output)
            Else
                FileOpen(192, P2S + "\Fort.992_1", OpenMode.Output)
            End If
        End If
        If dwa > 0 Then Belka_Strn(i_ana)
        dwa = dwa - 1
        NR = 0
        NL = 0 : NP = 0
        i20 = 20

        ' NP and NL hand the node and element counts back to the caller.
        Blad = False : NP = NK : NL = NE

        For i = 1 To 20
            RH(i) = 0 : RV(i) = 0 : RM(i) = 0
        Next

        ' Deflection output is cleared only for the characteristic run, because deflections are
        ' computed only when i_ana is 0.
        If i_ana = 0 Then
            For i = 1 To 50
                For j = 1 To 76
                    MG_UGP(i, j, 1) = 0
                Next j
            Next i
        End If

        ' Half-bandwidth comes from the largest node-number gap inside one element; consecutive
        ' nodes give MMX = 1 and NB = 6, so each row stores its diagonal plus five couplings to
        ' the right.
        MMX = 0
        For i = 1 To NE
            A3 = Abs(NI(i) - NJ(i))
            If A3 > MMX Then MMX = A3
            n(i, 1) = 0 : n(i, 2) = 0 : m(i, 1) = 0 : m(i, 2) = 0
            QU(i, 1) = 0 : QU(i, 2) = 0 : RL(i) = 0 : RP(i) = 0
        Next
        NB = (MMX + 1) * 3
        N3 = NK * 3
#End Region
#Region "cnstMAX"
        ' Q is cleared past N3 too: elimination writes there, and what a run stopped by Blad
        ' leaves would reach the next run's back substitution.
        Array.Clear(Q, 0, Q.Length)
        For i = 1 To N3
            For j = 1 To NB
                A(i, j) = 0
            Next j
            Q(i) = 0
        Next
        ' Assembly pass: S5790 loads the element's nodes, stiffness, length and direction cosines
        ' into shared variables before the terms are built.
        For IE = 1 To NE
            S5790()
            B1 = 12 : B2 = 6 : B3 = 4
            ' Frame stiffness terms rotated to global axes; for a horizontal element (CO = 1, SI =
            ' 0) F1 = EA/L, F2 = F4 = 0, F3 = 12EI/L³, F5 = 6EI/L² and F6 = 4EI/L.
            F1 = B1 * SI * SI * EI / (L_mg * L_mg * L_mg) + CO * CO * EA / L_mg
            F2 = B1 * CO * SI * EI / (L_mg * L_mg * L_mg) - CO * SI * EA / L_mg
            F3 = B1 * CO * CO * EI / (L_mg * L_mg * L_mg) + SI * SI * EA / L_mg
            F4 = B2 * SI * EI / (L_mg * L_mg) : F5 = B2 * CO * EI / (L_mg * L_mg) : F6 = B3 * EI / L_mg
            ST(1, 1) = F1 : ST(2, 1) = -F2 : ST(3, 1) = F4 : ST(4, 1) = -F1 : ST(5, 1) = F2 : ST(6, 1) = F4
            ST(2, 2) = F3 : ST(3, 2) = -F5 : ST(4, 2) = F2 : ST(5, 2) = -F3 : ST(6, 2) = -F5
            ST(3, 3) = F6 : ST(4, 3) = -F4 : ST(5, 3) = F5 : ST(6, 3) = 0.5 * F6
            ST(4, 4) = F1 : ST(5, 4) = -F2 : ST(6, 4) = -F4 : ST(5, 5) = F3 : ST(6, 5) = F5 : ST(6, 6) = F6
            ' Only the lower triangle was filled, so it is mirrored to make ST symmetric.
            For IZ = 1 To 5
                For ISI = IZ + 1 To 6
                    ST(IZ, ISI) = ST(ISI, IZ)
                Next ISI
            Next IZ
            Select Case G
                Case 0
                    LV(1) = 0.5 : LV(2) = 0.5 : LV(3) = -0.08333333333333333 : LV(4) = 0.5 : LV(5) = 0.5 : LV(6) = 0.08333333333333333
                Case 1
                    LV(1) = 0.375 : LV(2) = 0.375 : LV(3) = 0 : LV(4) = 0.625 : LV(5) = 0.625 : LV(6) = 0.125
                Case 2
                    LV(1) = 0.625 : LV(2) = 0.625 : LV(3) = -0.125 : LV(4) = 0.375 : LV(5) = 0.375 : LV(6) = 0
                Case 3
                    LV(1) = 0.5 : LV(2) = 0.5 : LV(3) = 0 : LV(4) = 0.5 : LV(5) = 0.5 : LV(6) = 0
            End Select

            LV(1) = 0 : LV(2) = 0 : LV(3) = 0 : LV(4) = 0 : LV(5) = 0 : LV(6) = 0
            ' S7200 adds fixed-end forces from trapezoidal and point loads into LV and accumulates
            ' the element's simple-beam reactions in RL and RP.
            S7200()
            ' End moments and axial forces start from the fixed-end values; the part caused by
            ' nodal displacements is added after the solution.
            m(IE, 1) = LV(3) : m(IE, 2) = LV(6)
            n(IE, 1) = LV(1) * CO + LV(2) * SI
            n(IE, 2) = -LV(4) * CO - LV(5) * SI
            ' Node k owns global DOFs 3k-2, 3k-1 and 3k (horizontal, vertical, rotation), so node
            ' 2 gives 4, 5 and 6, and i0 and j0 are the offsets just before each node.
            i3 = 3 * i : i2 = i3 - 1 : i1 = i3 - 2 : i0 = i3 - 3
            j3 = 3 * j : j2 = j3 - 1 : j1 = j3 - 2 : j0 = j3 - 3
            Q(i1) = Q(i1) + LV(1) : Q(i2) = Q(i2) + LV(2) : Q(i3) = Q(i3) + LV(3)
            Q(j1) = Q(j1) + LV(4) : Q(j2) = Q(j2) + LV(5) : Q(j3) = Q(j3) + LV(6)

            ' Each stiffness term goes to row NR at band column NNj = global column - NR + 1, and
            ' terms left of the diagonal are dropped because the matrix is symmetric; with NR = 4,
            ' DOF 2 gives NNj = -1 and is skipped, while DOF 6 gives NNj = 3.
            For jj = 1 To 2
                If jj = 1 Then NR = i0
                If jj = 2 Then NR = j0
                For JZ = 1 To 3
                    NR = NR + 1
                    ii = (jj - 1) * 3 + JZ

                    For kk = 1 To 2
                        If kk = 1 Then Nz = i0
                        If kk = 2 Then Nz = j0
                        For k = 1 To 3
                            ll = (kk - 1) * 3 + k
                            NNj = Nz + k + 1 - NR
                            If NNj <= 0 Then Continue For
                            A(NR, NNj) = A(NR, NNj) + ST(ii, ll)
                        Next k
                    Next kk
                Next JZ
            Next jj
        Next IE
        ' Blad is set by S5790 when an element has zero length.
        If Blad = True Then
            jj_f = 0
            If druk Then FileClose(192)
            Exit Sub
        End If

        If druk Then
            For i1 = 1 To NK
                Print(192, "sily wezlowe i1=" & Format(i1, "####0   "))
                Print(192, Format(Q(3 * i1 - 2), "####0.00000   "))
                Print(192, Format(Q(3 * i1 - 1), "####0.00000   "))
                Print(192, Format(Q(3 * i1), "####0.00000   ") & Ctrl)
            Next
            Print(192, "   " & Ctrl)
        End If

#End Region
#Region "bool"

        ' Each fixed DOF gets a unit diagonal, a zero load and no couplings, which forces its
        ' displacement to zero; the second loop clears the couplings to jv stored in earlier rows,
        ' where row jv+1-k keeps them in column k.
        For i = 1 To NF
            jv = NS(i) : A(jv, 1) = 1 : Q(jv) = 0
            For k = 2 To NB
                A(jv, k) = 0
            Next k
            For k = 2 To NB
                kk = jv + 1 - k
                If kk <= 0 Then Continue For
                A(kk, k) = 0
            Next k
        Next
        ' Both A and Q are overwritten: A with the factored band and Q with the nodal
        ' displacements.
        S5860() ' SOLUTION

        For i1 = 1 To NK
            If druk Then
                Print(192, "Przemieszczenia i1=" & Format(i1, "####0   "))
                Print(192, Format(Q(3 * i1 - 2), "####0.00000   "))
                Print(192, Format(Q(3 * i1 - 1), "####0.00000   "))
                Print(192, Format(Q(3 * i1), "####0.00000   ") & Ctrl)
            End If

            ' MG_DS receives each node's horizontal and vertical displacement and rotation.
            MG_DS(i1, 1) = Q(3 * i1 - 2) : MG_DS(i1, 2) = Q(3 * i1 - 1) : MG_DS(i1, 3) = Q(3 * i1)
        Next
        If druk Then Print(192, "   " & Ctrl)

        ' Second element pass turns the solved displacements into end forces.
        For IE = 1 To NE
            S5790()
            i1 = 3 * i - 3 : j1 = 3 * j - 3
            For ii = 1 To 3
                mm = i1 + ii : mn = j1 + ii
                UG(ii) = Q(mm) : UG(ii + 3) = Q(mn)
            Next ii
            For ii = 1 To 6
                For jj = 1 To 6
                    TR(ii, jj) = 0
                Next jj
            Next ii
            ' TR rotates global end displacements into the element's local axes.
            TR(1, 1) = CO : TR(2, 2) = CO : TR(4, 4) = CO : TR(5, 5) = CO : TR(1, 2) = SI
            TR(4, 5) = SI : TR(2, 1) = -SI : TR(5, 4) = -SI : TR(3, 3) = 1 : TR(6, 6) = 1
            For ii = 1 To 6
                UL(ii) = 0
                For jj = 1 To 6
                    UL(ii) = UL(ii) + TR(ii, jj) * UG(jj)
                Next jj
            Next ii
            ' Axial force from the element's elongation, added to the fixed-end axial values.
            NU = EA * (UL(4) - UL(1)) / L_mg
            n(IE, 1) = NU + n(IE, 1) : n(IE, 2) = NU + n(IE, 2)
            ' Slope-deflection moments from local displacements, with G = 1 or 2 giving a pinned
            ' end and G = 3 both ends pinned; Belka_Intrf_F gives every element G = 0.
            Select Case G
                Case 0
                    F1 = 6 / (L_mg * L_mg) : F2 = 4 / L_mg : F3 = 2 / L_mg : MU1 = UL(2) * F1 - UL(3) * F2 - UL(5) * F1 - UL(6) * F3
                    MU2 = -UL(2) * F1 + UL(3) * F3 + UL(5) * F1 + UL(6) * F2
                Case 1
                    F1 = 3 / (L_mg * L_mg) : F2 = 3 / L_mg : MU2 = -UL(2) * F1 + UL(5) * F1 + UL(6) * F2 : MU1 = 0
                Case 2
                    F1 = 3 / (L_mg * L_mg) : F2 = 3 / L_mg : MU1 = UL(2) * F1 - UL(3) * F2 - UL(5) * F1 : MU2 = 0
                Case 3
                    MU1 = 0 : MU2 = 0
            End Select

            ' Final end moments combine the displacement part, scaled by EI, with the fixed-end
            ' moments stored earlier.
            m(IE, 1) = -MU1 * EI - m(IE, 1) : m(IE, 2) = -MU2 * EI + m(IE, 2)
            ' QUM is the shear caused by the end moments, and QQ is the uniform load resolved
            ' normal to the element.
            QUM = (-m(IE, 1) + m(IE, 2)) / L_mg : QQ = PX(IE) * SI * SI + PY(IE) * CO * CO
            ' End shear adds the moment shear and half the uniform load and removes the
            ' simple-beam reaction; QUM = 2, QQ = 0 and RL = 10 give QU(IE, 1) = -8.
            QU(IE, 1) = QUM + QQ * L_mg / 2.0 - RL(IE)
            QU(IE, 2) = QUM - QQ * L_mg / 2.0 + RP(IE)

            If druk Then
                Print(192, Format(IE, "####0   "))
                Print(192, Format(i, "####0   "))
                Print(192, Format(n(IE, 1), "####0.00000   "))
                Print(192, Format(QU(IE, 1), "####0.00000   "))
                Print(192, Format(m(IE, 1), "####0.00000   "))
                Print(192, Format(QUM, "####0.00000   ") & Ctrl)
                Print(192, "    " & Format(j, "####0   "))
                Print(192, Format(n(IE, 2), "####0.00000   "))
                Print(192, Format(QU(IE, 2), "####0.00000   "))
                Print(192, Format(m(IE, 2), "####0.00000   ") & Ctrl)
                Print(192, "  " & Ctrl)
            End If

            ' MG_SW columns hold axial force at i and j, then shear at i and j, then moment at i
            ' and j.
            MG_SW(IE, 1) = n(IE, 1) : MG_SW(IE, 2) = n(IE, 2) : MG_SW(IE, 3) = QU(IE, 1)
            MG_SW(IE, 4) = QU(IE, 2) : MG_SW(IE, 5) = m(IE, 1) : MG_SW(IE, 6) = m(IE, 2)
        Next
        If druk Then Print(192, "  " & Ctrl)
#End Region

#Region "int"
        ' IM numbers the elements that are divided; k_old remembers the previous Lug index so that
        ' neighbouring elements with the same index share one envelope.
        IM = 0 : k_old = 0
        For IE = 1 To NE
            ' The design run clears the point-load sections recorded for this case, and the
            ' characteristic run seeds the deflection envelope with extreme sentinels.
            If i_ana = 1 Then
                pretS(ii_f, IE) = 0
                For jm = 1 To 15
                    pretS_nr(ii_f, jm, IE) = 0
                    pretS_S(ii_f, jm, IE) = 0
                    pretS_X(ii_f, jm, IE) = 0
                    pretS_M(ii_f, jm, IE) = 0
                Next
            Else
                MG_UG(IE, 1) = 1.0E+10
                MG_UG(IE, 2) = -1.0E+10
            End If
            If P(IE) = 0 Then Continue For
            S5790()
            i_mx = 0
            QQ = PX(IE) * SI * SI + PY(IE) * CO * CO
            QN = (-PX(IE) + PY(IE)) * SI * CO
            MI = m(IE, 1) : MJ = m(IE, 2)
            ' MG_MPP(IE, km, 1..3) builds a list of shear, moment and position of characteristic
            ' points, starting at the left end and ending with -1 in column 3.
            QI = QU(IE, 1) : QJ = QU(IE, 2) : NID = n(IE, 1) : QX(1) = QI
            Mx(1) = MI : km = 1 : MG_MPP(IE, km, 1) = QX(1) : MG_MPP(IE, km, 2) = Mx(1)
            MG_MPP(IE, km, 3) = 0 : DX = 0
            t = P(IE)
            XMA = MI : If Abs(MJ) > Abs(XMA) Then XMA = MJ

            If druk Then
                Print(192, "IE=" & Format(IE, "####0   "))
                Print(192, "P(IE)=" & Format(P(IE), "####0   ") & Ctrl)
                Print(192, "  " & Ctrl)
            End If
            ' i20 equals P(IE) after S5790, so BMOM(i20+1) is the right end; DX_K is one division
            ' length, which S7300 uses to land on point loads.
            BMOM(1) = MI / EI : BMOM(i20 + 1) = MJ / EI : DX_K = L_mg / t
            If IE = NE Then
                k_t = t + 1
            Else
                k_t = t + 1
            End If

            ' Division points DX = (k-1)L/t; with L = 4 and t = 40 these run 0.1, 0.2 up to 4.0.
            For k = 2 To k_t
                DX_p = DX
                DX = (k - 1) * L_mg / t
                ' S7300 sets DX_S to a point load's position, and moves DX onto it, when the
                ' current step passes that load.
                DX_S = -1
                S7300()
                QX(k) = QI - XPP
                ' Moment is the straight line between the end moments plus the simple-beam moment
                ' XMO; MI = -10, MJ = -20, L = 4, DX = 1 and XMO = 15 give -7.5 - 5 + 15 = 2.5.
                Mx(k) = MI * (L_mg - DX) / L_mg + MJ * DX / L_mg + XMO : NX(k) = NID + QN * DX
                BMOM(k) = Mx(k) / EI

                If druk Then
                    Print(192, "K= DX NX QX Mx " & Format(k, "####00   "))
                    Print(192, Format(DX, "####0.000   "))
                    Print(192, Format(NX(k), "####0.00000   "))
                    Print(192, Format(QX(k), "####0.00000   "))
                    Print(192, Format(Mx(k), "####0.00000   ") & Ctrl)
                End If

                If Abs(Mx(k)) > Abs(XMA) Then XMA = Mx(k)
                If k = 1 Then Continue For

                ' A shear with the same sign as the previous point means no zero crossing, so the
                ' point is stored as it is, and in the design run any point load reached here is
                ' recorded.
                If QX(k - 1) * QX(k) > 0 Then
                    km = km + 1
                    MG_MPP(IE, km, 1) = QX(k) : MG_MPP(IE, km, 2) = Mx(k) : MG_MPP(IE, km, 3) = DX
                    If DX_S >= 0 And i_ana = 1 Then
                        pretS(ii_f, IE) = pretS(ii_f, IE) + 1 : jm = pretS(ii_f, IE)
                        If druk Then Print(192, "1  k=" & k & "  pretS(ii_f, IE)" & Format(pretS(ii_f, IE), "0") & "  X_Lewe" &
                                         Format(X_Lewe, "0.000") & "  DX_S " & Format(DX_S, "0.000") & Ctrl)
                        pretS_nr(ii_f, jm, IE) = IE
                        pretS_X(ii_f, jm, IE) = X_Lewe + DX_S
                        pretS_M(ii_f, jm, IE) = Mx(k)
                        pretS_S(ii_f, jm, IE) = P_DX_S
                        DX_S = -1
                    End If
                Else
                    ' Shear changed sign or reached zero; only the first crossing per element is
                    ' processed, and i_mx marks it.
                    If i_mx = 1 Then Continue For
                    ' The previous point is stored too unless k-1 is a multiple of 3; k = 4 skips
                    ' it and k = 5 stores it.
                    If (k - 1 - Int((k - 1) / 3) * 3) <> 0 Then
                        km = km + 1
                        MG_MPP(IE, km, 1) = QX(k - 1) : MG_MPP(IE, km, 2) = Mx(k - 1) : MG_MPP(IE, km, 3) = DX_p
                    End If
                    ' The current point goes two slots ahead, leaving slot km+1 for the
                    ' extreme-moment point.
                    MG_MPP(IE, km + 2, 1) = QX(k) : MG_MPP(IE, km + 2, 2) = Mx(k) : MG_MPP(IE, km + 2, 3) = DX
                    If DX_S < 0 Then
                        ' Without a point load, the zero of shear is found by linear
                        ' interpolation; dl = 0.1, k = 5, QX(4) = 3 and QX(5) = -1 give DX = 0.3 +
                        ' 0.75·0.1 = 0.375, and S7300 then recomputes XMO there.
                        dl = L_mg / t : DX = (k - 2) * L_mg / t + Abs(QX(k - 1)) / (Abs(QX(k - 1)) + Abs(QX(k))) * dl
                        S7300()
                    End If
                    MAXM(IE) = MI * (L_mg - DX) / L_mg + MJ * DX / L_mg + XMO
                    X0(IE) = DX 'Odleg≥oúÊ od XiJ
                    If DX_S >= 0 And i_ana = 1 Then
                        pretS(ii_f, IE) = pretS(ii_f, IE) + 1 : jm = pretS(ii_f, IE)
                        pretS_nr(ii_f, jm, IE) = IE
                        pretS_X(ii_f, jm, IE) = X_Lewe + DX_S
                        pretS_M(ii_f, jm, IE) = MAXM(IE)
                        pretS_S(ii_f, jm, IE) = P_DX_S
                        If druk Then Print(192, "2 pretS(ii_f, IE)  " & Format(pretS(ii_f, IE), "0") & "  X_Lewe " &
                                         Format(X_Lewe, "0.000") & "  DX_S " & Format(DX_S, "0.000") & Ctrl)
                        DX_S = DX_S
                    End If

                    ' When the crossing lies between stored points, a zero-shear entry with the
                    ' peak moment is inserted; when it coincides with the next point, that point
                    ' is copied into km+1.
                    If DX <> MG_MPP(IE, km + 2, 3) Then
                        MG_MPP(IE, km + 1, 1) = 0 : MG_MPP(IE, km + 1, 2) = MAXM(IE) : MG_MPP(IE, km + 1, 3) = DX
                        km = km + 2
                    Else
                        MG_MPP(IE, km + 1, 1) = MG_MPP(IE, km + 2, 1)

                        MG_MPP(IE, km + 1, 2) = MG_MPP(IE, km + 2, 2)
                        MG_MPP(IE, km + 1, 3) = DX : km = km + 1
                    End If

                    ' The first crossing opens a new MD entry holding the peak moment of this
                    ' element.
                    If i_mx = 0 Then
                        IM = IM + 1
                        MD(IM) = MAXM(IE)
                    Else
                        If MAXM(IE) > MD(IM) Then MD(IM) = MAXM(IE)
                    End If
                    If druk Then
                        Print(192, "  MAX DX= " & Format(DX, "####0.0000   "))
                        Print(192, Format(MAXM(IE), "####0.00000   ") & Ctrl)
                    End If
                    i_mx = 1
                End If
            Next k
            ' With no shear crossing, the governing moment is the largest-magnitude value found
            ' over the ends and division points.
            If i_mx <> 1 Then
                IM = IM + 1
                MD(IM) = XMA
            End If
            ' The right end is appended, and -1 in column 3 marks the end of the list for readers
            ' of MG_MPP.
            km = km + 1
            MG_MPP(IE, km, 1) = QJ : MG_MPP(IE, km, 2) = MJ : MG_MPP(IE, km, 3) = L_mg : MG_MPP(IE, km + 1, 3) = -1
            ' k is reused to hold the Lug position of this element; Belka_Intrf_F sets Lug(e) = e,
            ' which makes it equal to IE.
            For ll = 1 To Nug
                If Lug(ll) = IE Then k = ll
            Next ll
            ' Deflections start from the solved slope and vertical displacement of node i and then
            ' integrate M/EI with Simpson's rule over pairs of divisions, which is why P is kept
            ' even.
            If i_ana <= 0 Then
                dl = L_mg / t
                ' Rotation is negated to give SLOPE, and the vertical DOF 3i-1 gives the starting
                ' deflection, written to MG_UGP in mm with the sign reversed.
                H = dl : HA = H / 3 : i1 = 3 * i : SLOPE(1) = -Q(i1) : DEFL(1, IM) = Q(i1 - 1)
                j1 = 3 * j : MG_UGP(IE, 1, 1) = -DEFL(1, IM) * 1000 : MG_UGP(IE, 1, 2) = 0
                If druk Then
                    Print(192, "IE=" & Format(IE, "####0   "))
                    Print(192, "i=" & Format(i, "####0   "))
                    Print(192, "k=" & Format(k, "####0   "))
                    Print(192, "i1=" & Format(i1, "####0   "))
                    Print(192, "DEFL(1,IM)=" & Format(DEFL(1, IM), "####0.00000   "))
                    Print(192, "SLOPE(1)=" & Format(SLOPE(1), "####0.00000   ") & Ctrl)
                End If
                DEFL_MA(1, IM) = 1.0E+10
                DEFL_MA(2, IM) = -1.0E+10
                If DEFL(1, IM) < DEFL_MA(1, IM) Then DEFL_MA(1, IM) = DEFL(1, IM)
                If DEFL(1, IM) > DEFL_MA(2, IM) Then DEFL_MA(2, IM) = DEFL(1, IM)

                ' ii walks the odd division indices and j = (ii+1)/2; with t = 20, ii runs 3 to 21
                ' and j runs 2 to 11, and the last step takes node j's solved values instead of
                ' the integral.
                For ii = 3 To i20 + 1 Step 2
                    j = CInt((ii + 1) / 2)
                    If ii = i20 + 1 Then
                        SLOPE(j) = -Q(j1) : DEFL(j, IM) = Q(j1 - 1) : MG_UGP(IE, j, 2) = L_mg
                    Else
                        ' Slope grows by H/3·(M0 + 4M1 + M2) over each 2H pair, and deflection
                        ' grows by the previous slope times 2H plus the moment-area term.
                        SLOPE(j) = SLOPE(j - 1) + HA * (BMOM(ii - 2) + 4 * BMOM(ii - 1) + BMOM(ii))
                        DEFL(j, IM) = DEFL(j - 1, IM) + SLOPE(j - 1) * 2 * H + HA * (BMOM(ii - 2) * 2 * H + 4 * BMOM(ii - 1) * H)
                        MG_UGP(IE, j, 2) = MG_UGP(IE, j - 1, 2) + 2 * dl
                    End If
                    If DEFL(j, IM) < DEFL_MA(1, IM) Then DEFL_MA(1, IM) = DEFL(j, IM)
                    If DEFL(j, IM) > DEFL_MA(2, IM) Then DEFL_MA(2, IM) = DEFL(j, IM)

                    ' -1 in column 2 of the next slot marks the end of the deflection list.
                    MG_UGP(IE, j, 1) = -DEFL(j, IM) * 1000 : MG_UGP(IE, j + 1, 2) = -1
                    If druk Then
                        Print(192, " j defl  ")
                        Print(192, Format(j, "####0   "))
                        Print(192, Format(DEFL(j, IM), "####0.0000   "))
                        Print(192, Format(SLOPE(j), "####0.0000   ") & Ctrl)
                    End If
                Next
            End If

            ' An element that shares its Lug index with the previous one widens that envelope; a
            ' new index starts fresh values.
            If k = k_old Then
                If Mp_MG(k) < MD(IM) Then Mp_MG(k) = MD(IM)
                If i_ana = 0 Then
                    If DEFL_MA(1, IM) * 1000 < DEFL_Mg(1, k) Then DEFL_Mg(1, k) = DEFL_MA(1, IM) * 1000
                    If DEFL_MA(2, IM) * 1000 > DEFL_Mg(2, k) Then DEFL_Mg(2, k) = DEFL_MA(2, IM) * 1000
                End If
            Else
                Mp_MG(k) = MD(IM)
                If i_ana = 0 Then
                    DEFL_Mg(1, k) = DEFL_MA(1, IM) * 1000
                    DEFL_Mg(2, k) = DEFL_MA(2, IM) * 1000
                    ' MG_UG receives the envelope in mm with the sign reversed.
                    MG_UG(IE, 1) = -DEFL_Mg(1, k)
                    MG_UG(IE, 2) = -DEFL_Mg(2, k)
                End If
            End If
            k_old = k
            If druk Then
                Print(192, "IM=" & Format(IM, "####0   "))
                If i_ana = 0 Then
                    Print(192, "MD(IM)=" & Format(MD(IM), "####0.00000   "))
                    Print(192, "DEFL_Mg(1, k)=" & Format(DEFL_Mg(1, k), "####0.00000   "))
                    Print(192, "DEFL_Mg(2, k)=" & Format(DEFL_Mg(2, k), "####0.00000   "))
                Else
                    Print(192, "MD(IM)=" & Format(MD(IM), "####0.00000   ") & Ctrl)
                End If
                Print(192, "  " & Ctrl)
            End If
            MG_MP(IE) = MD(IM)
        Next IE

        ' Reactions sum the end forces of every element meeting each support, with FA = -1
        ' flipping the right-end values and CO and SI turning shear and axial force into global
        ' horizontal and vertical components.
        For IE = 1 To NE
            S5790()
            For l As Integer = 1 To NA
                If i <> AK(l) And j <> AK(l) Then Continue For
                FA = 1 : ii = 1
                If j = AK(l) Then FA = -1 : ii = 2
                RM(l) = RM(l) + m(IE, ii) * FA : RV(l) = RV(l) + (QU(IE, ii) * CO - n(IE, ii) * SI) * FA : RH(l) = RH(l) - (QU(IE, ii) * SI + n(IE, ii) * CO) * FA
            Next l
        Next IE
        ' Reactions are reported in AK order, one row per support, with MG_RR giving its node
        ' number.
        NRE = NA
        For j = 1 To NA
            MG_RR(j) = AK(j)
            MG_RE(j, 1) = RH(j) : MG_RE(j, 2) = RV(j) : MG_RE(j, 3) = RM(j)
            If druk Then
                Print(192, "Wezel nr=" & Format(MG_RR(j), "####0   "))
                Print(192, "  RX=" & Format(MG_RE(j, 1), "####0.000   "))
                Print(192, "  RY=" & Format(MG_RE(j, 2), "####0.000   "))
                Print(192, "  RM=" & Format(MG_RE(j, 3), "####0.000   "))
                Print(192, "  " & Ctrl)
            End If
        Next
        If druk Then FileClose(192)

#End Region
    End Sub

    ''' <summary>
    ''' Copies element IE's nodes, release type and division count into shared variables, scales IB
    ''' by 1e-8 and AR by 1e-4 to match the E-8 and E-4 written by Belka_Strn, and works out length
    ''' and direction cosines, flagging zero length in Blad.
    ''' </summary>
    Sub S5790()
        i = NI(IE)
        j = NJ(IE)
        G = GT(IE)
        EI = E * IB(IE) * 0.00000001
        EA = E * AR(IE) * 0.0001
        i20 = P(IE)
        LX = X(j) - X(i) : LY = Y(j) - Y(i)
        L_mg = Math.Sqrt(LX * LX + LY * LY) : X_Lewe = X(i)
        If L_mg <= 0 Then
            Blad = True
        Else
            CO = LX / L_mg : SI = LY / L_mg
        End If

        If druk Then
            Print(192, "IE=" & Format(IE, "####0   "))
            Print(192, "  i=" & Format(i, "####0   "))
            Print(192, "  P(IE)=" & Format(P(IE), "####0   "))
            Print(192, "  IB(IE)=" & Format(IB(IE), "####0.00000   "))
            Print(192, "  L_mg=" & Format(L_mg, "####0.00   "))
            Print(192, "  co=" & Format(CO, "####0.00   "))
            Print(192, "  si=" & Format(SI, "####0.00   ") & Ctrl)
        End If

    End Sub
    ''' <summary>
    ''' Gaussian elimination on the symmetric upper band: each pivot row's multipliers update the
    ''' rows below it and are stored back into A, the load vector is reduced alongside, and back
    ''' substitution then turns Q into displacements.
    ''' </summary>
    Sub S5860()
        Dim i, j, k As Integer
        For i = 1 To N3
            ik = i
            For j = 2 To NB
                ' A zero pivot is replaced by 1 so that a row with no stiffness can still be
                ' divided by it.
                ik = ik + 1 : If A(i, 1) = 0.0# Then A(i, 1) = 1
                CN = A(i, j) / A(i, 1) : jk = 0
                If i = N3 Then GoTo 120
                For k = j To NB
                    jk = jk + 1
                    ' Row ik at column jk is DOF i+j+jk-2, the same DOF that row i keeps at column
                    ' k = j+jk-1, so the reduction lines up along the band.
                    A(ik, jk) = A(ik, jk) - CN * A(i, k)
                Next
120:            A(i, j) = CN
                Q(ik) = Q(ik) - CN * Q(i)
            Next
            Q(i) = Q(i) / A(i, 1)
        Next

        ' Back substitution runs from N3-1 up to row 1, subtracting each stored multiplier times
        ' the displacement it couples to.
        For IZ = 2 To N3
            i = N3 - IZ + 1
            For j = 2 To NB
                k = i + j - 1 : Q(i) = Q(i) - A(i, j) * Q(k)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Adds fixed-end forces of element IE's loads to LV, negating intensities for the solver's
    ''' sign convention, and adds their simple-beam reactions to RL and RP.
    ''' </summary>
    Sub S7200()
        Dim k As Integer
        XML = 0 : XMP = 0 : RLL = 0 : RPP = 0
        For k = 1 To Ile_q
            If QV(IE, k) = 0 And QW(IE, k) = 0 Then Continue For
            t1 = -QV(IE, k) : t2 = -QW(IE, k) : V = TV(IE, k) : w = TW(IE, k) : x1 = w - V : x2 = x1 / L_mg
            ' Trapezoidal fixed-end moments come from a uniform part t1 over the loaded length x1
            ' plus a triangular increment Z3 = t2 - t1 over the same length.
            Z1 = V + x1 * 0.5 : Z2 = L_mg - w + x1 * 0.5 : S = t1 * Z1 * Z2 * x2
            XMLL = -S * (Z2 / L_mg - x1 * x1 * (2 / Z1 - 1 / Z2) / L_mg / 12)
            XMPP = S * (Z1 / L_mg - x1 * x1 * (2 / Z2 - 1 / Z1) / L_mg / 12)
            RLL = t1 * x2 * Z2 : RPP = t1 * x1
            Z3 = t2 - t1 : Z4 = x2 / 3 : Z1 = V / L_mg + Z4 + Z4 : Z2 = (L_mg - w) / L_mg + Z4
            Z5 = Z4 * Z4 * Z4 * 0.2 / Z1 / Z2 : Z6 = Z4 * Z4 * 0.5 / Z1 / Z2
            S = Z3 * x2 * Z1 * Z2 * 0.5 * L_mg * L_mg
            XMLL = XMLL - S * (Z2 - (3 * Z2 - 1) * Z6 - Z5)
            XMPP = XMPP + S * (Z1 - (3 * Z1 - 1) * Z6 + Z5)
            RLL = RLL + Z3 * x1 * Z2 * 0.5 - (XMLL + XMPP) / L_mg : RPP = (t1 + Z3 * 0.5) * x1 - RLL
            LV(2) = LV(2) + RLL : LV(3) = LV(3) + XMLL : LV(5) = LV(5) + RPP : LV(6) = LV(6) + XMPP

            If t1 + t2 <> 0 Then
                ' XB gives the resultant's distance from V as Z1 and from w as Z2; with L = 6, V =
                ' 1, w = 4 and magnitudes 2 and 4, the resultant is 9, RA = 1.5·(2+1.333) = 5 and
                ' RB = 1.5·(1+1.667) = 4.
                XB = (w - V) / (t1 + t2) / 3.0#
            Else
                XB = 0.0#
            End If
            Z1 = (t1 + 2 * t2) * XB : Z2 = (t1 * 2 + t2) * XB : Z3 = (t1 + t2) * (w - V) * 0.5 / L_mg
            RA = Z3 * (L_mg - w + Z2) : RB = Z3 * (V + Z1)
            RL(IE) = RL(IE) + RA : RP(IE) = RP(IE) + RB
        Next

        For k = 1 To nPc_nf(ii_f)
            If Pc_Num(ii_f, k) = IE Then
                t1 = -Pc_nf(ii_f, k)
                V = Pc_xod(ii_f, k)
                x1 = L_mg - V
                ' Point-load fixed-end moments are P·a·b²/L² and P·a²·b/L²; t1 = -10, L = 4 and V
                ' = 1 give XMLL = 5.625 and XMPP = -1.875.
                S = t1 * x1 * V / (L_mg * L_mg)
                XMLL = -S * x1
                XMPP = S * V
                RLL = (t1 * x1 - XMLL - XMPP) / L_mg
                RPP = t1 - RLL
                LV(2) = LV(2) + RLL
                LV(3) = LV(3) + XMLL
                LV(5) = LV(5) + RPP
                LV(6) = LV(6) + XMPP
                RA = t1 * (L_mg - V) / L_mg
                RB = t1 * V / L_mg
                RL(IE) = RL(IE) + RA
                RP(IE) = RP(IE) + RB
                k = k
            End If
        Next

        If druk Then
            Print(192, "Trapezowe - Reakcje IE=" & Format(IE, "####0    "))
            Print(192, Format(RL(IE), "####0.000   "))
            Print(192, Format(RP(IE), "####0.000   "))
            Print(192, Format(XMLL, "####0.000   "))
            Print(192, Format(XMPP, "####0.000   ") & Ctrl)

        End If

    End Sub

    ''' <summary>
    ''' Returns in XPP the load lying left of DX and in XMO the simple-beam moment at DX, counting
    ''' trapezoidal loads, point loads and the uniform PY load.
    ''' </summary>
    Sub S7300()
        Dim k As Integer
LM:
        XPP = 0 : XMO = 0
        For k = 1 To Ile_q
            If QV(IE, k) = 0 And QW(IE, k) = 0 Then Continue For
            t1 = QV(IE, k) : t2 = QW(IE, k) : V = TV(IE, k) : w = TW(IE, k)

            If t1 + t2 <> 0 Then
                XB = (w - V) / (t1 + t2) / 3.0#
            Else
                XB = 0.0#
            End If

            Z1 = (t1 + 2 * t2) * XB
            Z2 = (t1 * 2 + t2) * XB
            Z3 = (t1 + t2) * (w - V) * 0.5 / L_mg
            RA = Z3 * (L_mg - w + Z2)
            RB = Z3 * (V + Z1)
            Z5 = t2 - t1 : Z6 = w - V
            ' A pattern whose intensities add up to zero contributes nothing to the moment or the
            ' shear.
            If t1 + t2 = 0 Then Continue For
            If DX <= V Then
                XMO = XMO + RA * DX
            Else
                If DX >= w Then
                    XMO = XMO + RB * (L_mg - DX)
                    XPP = XPP + RA + RB
                Else
                    ' Inside the loaded stretch, Z4 is the intensity at DX, XPP gains the
                    ' trapezoid area to the left, and that area's moment about DX is subtracted.
                    Z4 = t1 + (DX - V) * Z5 / Z6
                    Z2 = DX - V
                    XPP = XPP + (t1 + Z4) * 0.5 * Z2
                    XMO = XMO + RA * DX - Z2 * Z2 * (2 * t1 + Z4) / 6.0
                End If
            End If
        Next

        For k = 1 To nPc_nf(ii_f)
            If Pc_Num(ii_f, k) = IE Then
                t1 = Pc_nf(ii_f, k)
                V = Pc_xod(ii_f, k)
                x1 = L_mg - V
                RA = t1 * x1 / L_mg
                RB = t1 * V / L_mg
                ' A division point that has just passed a point load is pulled back onto the load,
                ' and the sums are recomputed from LM; with DX_K = 0.1, V = 1.25 and DX = 1.3, DX
                ' becomes 1.25.
                If DX >= V Then

                    If Abs(DX - V) <= 0.000001 Then
                        DX = V
                        DX_S = V
                        P_DX_S = t1
                    Else
                        If DX > V And V >= (DX - DX_K) Then
                            DX = V
                            DX_S = V
                            P_DX_S = t1
                            GoTo LM
                        End If

                    End If

                    ' At or beyond the load, the load counts toward the shear on the left.
                    XMO = XMO + RB * (L_mg - DX)
                    XPP = XPP + t1
                Else
                    XMO = XMO + RA * DX
                End If
            End If
        Next

        RA = PY(IE) * L_mg * 0.5
        XPP = XPP + PY(IE) * DX
        XMO = XMO + RA * DX - DX * DX * PY(IE) * 0.5

    End Sub
    ''' <summary>
    ''' Writes the statics input from the geometry and the loads, before either analysis path:
    ''' Dostat.cfg (node, x in m, support code, J of the element to the next node, 0 on the last
    ''' node), Loads.cfg (header 0 1 0, eight unused span loads, the count, then per load qa qb of
    ''' the characteristic and the design run and a, b in mm; the self-weight first when Uw_cwl is
    ''' set), and for the chart and the report Wspol_W (node x in m from 0), TypW (node types: the
    ''' support's TypPodp, -1 and -2 at the lap ends), Jstat (element J), DoW2Z (lap in m) and
    ''' L_przes (spans in mm). Nodes are the supports and, at a lap support (TypPodp 5), the lap's
    ''' two ends, Zakl_LP left and right or Z_Zak times the longer neighbouring span on both sides;
    ''' over a lap the two sheets' Jy add up. Two spans of 6000 with no laps give nodes 0, 6 and 12.
    ''' </summary>
    Public Sub Zapisz_Stat()
        Dim i, n, kod As Integer, xs, ZL, ZP As Single
        Dim xw(23), Jw(23) As Single
        Dim zakl As Boolean
        n = 0 : xs = 0
        For i = 1 To 8
            DoW2Z(i) = 0
        Next
        For i = 1 To Ile_L + 1
            If i > 1 Then xs = xs + L(i - 1)
            zakl = i > 1 And i <= Ile_L And TypPodp(i) = 5
            If zakl Then
                If Zakl_LP(1, i) > 0 Then
                    ZL = Zakl_LP(1, i) : ZP = Zakl_LP(2, i)
                Else
                    ZL = Z_Zak * Math.Max(L(i - 1), L(i)) : ZP = ZL
                End If
                DoW2Z(i) = ZL / 1000
                If ZL > 0 Then n = n + 1 : xw(n) = xs - ZL : TypW(n) = -1 : Jw(n - 1) = Jy(i - 1)
            End If
            ' The element ending at the support lies on the lap when a lap start came before it.
            n = n + 1 : xw(n) = xs : TypW(n) = TypPodp(i)
            If n > 1 Then
                If TypW(n - 1) = -1 Then Jw(n - 1) = Jy(i - 1) + Jy(i) Else Jw(n - 1) = Jy(i - 1)
            End If
            If zakl And ZP > 0 Then n = n + 1 : xw(n) = xs + ZP : TypW(n) = -2 : Jw(n - 1) = Jy(i - 1) + Jy(i)
        Next
        For i = 1 To Ile_L
            L_przes(i) = L(i)
        Next

        ' One record a line, numbers separated by single spaces with a dot for decimals.
        FileOpen(1, App1 & "\Configs\Dostat.cfg", OpenMode.Output)
        For i = 1 To n
            ' Laps' ends carry no support; supports 5 and 6 are plain vertical supports.
            Select Case TypW(i)
                Case -1, -2 : kod = 0
                Case 5, 6 : kod = 1
                Case Else : kod = TypW(i)
            End Select
            Print(1, CStr(i) & " " & NaszFor(xw(i) / 1000, "0.000") & " " & CStr(kod) & " " & NaszFor(Jw(i), "0.000") & Ctrl)
            Wspol_W(i - 1) = xw(i) / 1000
            If i < n Then Jstat(i) = Jw(i)
        Next
        FileClose(1)

        FileOpen(1, App1 & "\Configs\Loads.cfg", OpenMode.Output)
        Print(1, "0 1 0" & Ctrl)
        Print(1, "0 0 0 0 0 0 0 0" & Ctrl)
        Print(1, CStr(Ile_qc + Math.Sign(Uw_cwl)) & Ctrl)
        ' In the typical task (Dane_Bp7 = 1) the self-weight counts WspolCwla(Kod_przes) times, more
        ' than once where the scheme's sheets lap.
        Dim cwl As Single = gk(Wybr_t_nr)
        If Dane_Bp7 = 1 Then cwl = cwl * WspolCwla(Kod_przes)
        If Uw_cwl > 0 Then
            Print(1, NaszFor(cwl, "0.0000") & " " & NaszFor(cwl, "0.0000") & " " & NaszFor(GammaCwla * cwl, "0.0000") & " " &
                  NaszFor(GammaCwla * cwl, "0.0000") & " 0 " & NaszFor(TotalL1, "0") & Ctrl)
        End If
        For i = 1 To Ile_qc
            Print(1, NaszFor(q1c(i), "0.0000") & " " & NaszFor(q2c(i), "0.0000") & " " & NaszFor(q1o(i), "0.0000") & " " &
                  NaszFor(q2o(i), "0.0000") & " " & NaszFor(x1q(i), "0") & " " & NaszFor(x2q(i), "0") & Ctrl)
        Next
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Reads Dostat.cfg as node number, x, support code and section value; each positive section
    ''' value makes an element from that node to the next, and the first non-positive one ends the
    ''' list and sets NK. Then builds the fixed-DOF list, division counts and span data from
    ''' Geo.cfg.
    ''' </summary>
    Sub Belka_Intrf_F()
        Dim RYNG(25) As Integer, RN As Integer, Rr As Integer, str_g As String, R323(5) As Single
        Dim j2 As Single, j1 As Single, jj As Integer, jii As Integer
        Dim i, j, l As Integer
        P1S = Application.StartupPath : i8 = 8 : i9 = 9 : i20 = 20
        E = 210000000.0
        FileOpen(1, P1S + "\Configs\Dostat.cfg", OpenMode.Input)

        NE = 0 : NA = 0
        Dim jest As Boolean = False
        Dim first As Boolean = True

        Do
            Input(1, jj) : Input(1, j1) : Input(1, Rr) : Input(1, j2)
            X(jj) = j1 : Y(jj) = 0 : Kody_w(jj) = Rr
            ' Codes above 0 other than 3 make the node a support, and jest records whether any
            ' node carries code 2.
            If Rr > 0 And Rr <> 3 Then
                NA = NA + 1
                AK(NA) = jj
                If Rr = 2 Then jest = True
            End If

            If j2 <= 0 Then Exit Do
            NE = NE + 1
            Nug = NE
            Lug(NE) = NE
            NI(NE) = jj
            NJ(NE) = jj + 1
            IB(NE) = j2 * j_nf
            AR(NE) = 15.6 * j_nf
            GT(NE) = 0
        Loop
        NK = jj
        FileClose(1)
        k = 0

        ' Code 2 fixes all three DOFs, while codes 1 and 4 fix only the vertical one; with no code
        ' 2, the first code 1 or 4 node also fixes its horizontal DOF. Nodes 1 and 2 with code 1
        ' give NS = 1, 2, 5 and NF = 3.
        For i = 1 To NK
            If Kody_w(i) = 0 Then Continue For
            If Kody_w(i) = 3 Then Continue For
            If Kody_w(i) = 2 Then
                first = False
                jii = (i - 1) * 3 + 1
                k = k + 1
                NS(k) = jii
                k = k + 1
                NS(k) = jii + 1
                k = k + 1
                NS(k) = jii + 2
            ElseIf Kody_w(i) = 1 Then
                jii = (i - 1) * 3 + 2
                If first And Not jest Then
                    k = k + 1
                    NS(k) = jii - 1
                    Kody_w(i) = 0 - Kody_w(i)
                    first = False
                End If

                k = k + 1
                NS(k) = jii

            ElseIf Kody_w(i) = 4 Then
                jii = (i - 1) * 3 + 2
                If first And Not jest Then
                    k = k + 1
                    NS(k) = jii - 1
                    Kody_w(i) = 0 - Kody_w(i)
                    first = False
                End If
                k = k + 1
                NS(k) = jii
            End If

        Next
        NF = k
        For i = 1 To NE
            j = NI(i) : l = NJ(i)
            LX = X(l) - X(j) : LY = Y(l) - Y(j)
            ' Division count is about one per 0.1 m, forced even and kept within 20 to 100: LX =
            ' 4.35 gives 43, reduced to 42; LX = 1.5 gives 15, then 14, then 20.
            L_mg = Math.Sqrt(LX * LX + LY * LY) : P(i) = Int(LX / 0.1) : If Int(P(i) / 2) * 2 <> P(i) Then P(i) = P(i) - 1
            If P(i) < 20 Then P(i) = 20
            If P(i) > 100 Then P(i) = 100
        Next
        FileOpen(1, P1S + "\Configs\Geo.cfg", OpenMode.Input)
        Input(1, N_prz) : Input(1, str_g)
        L_poc(1) = 0

        ' Exactly i8 span records are read (length in mm, type, J), regardless of N_prz, and each
        ' span's start follows the previous span's end.
        For i = 1 To i8
            Input(1, L_prz(i)) : Input(1, T_prz(i)) : Input(1, J_prz(i)) : Input(1, str_g)
            L_prz(i) = L_prz(i) / 1000
            L_kon(i) = L_poc(i) + L_prz(i)
            L_poc(i + 1) = L_kon(i)
        Next
        For i = 1 To i9
            str_g = LineInput(1)
            Liczby(RN, str_g, R323)
            RYNG(i) = R323(1)
        Next


        FileClose(1)
    End Sub
    ''' <summary>
    ''' Reads distributed loads from Loads.cfg, clips each onto the elements, then spreads every
    ''' point load over strips, building the lists nPc_nf, Pc_Num, Pc_xod and Pc_nf per strip.
    ''' </summary>
    Private Sub Belka_load(ByVal i_ana As Integer)
        Dim Pod_Nab As Integer, lk3 As Integer, GrTyp_W As Integer
        Dim lk_char, lk_sp1, q_in As Single
        Dim Num_fald As Integer, xV, xW As Single
        Dim xwx, PP As Single, zmekc, zkraj As Single
        Dim QW1, V1, V2 As Single
        Dim QP_p(30), QP_n(30), QP_x(30), QV1(30), V1p(30), V2p(30) As Single
        Dim Input_W As Integer
        Dim ap, ss, s1, s2 As Single
        Dim aa, xp, Zmx, Zmx_i As Double
        Dim i, j, k, l, jj, kk, mw, jii, Z, Num, Ls As Integer

        FileOpen(1, P1S + "\Configs\Loads.cfg", OpenMode.Input)
        Input(1, lk_sp1) : Input(1, lk_char) : Input(1, GrTyp_W)
        Ile_q = 0
        For k = 1 To i8
            Input(1, q_in)
            ' With GrTyp_W = 1, each of the first N_prz spans gets a uniform load covering the
            ' whole span, multiplied by lk_char for the second analysis type.
            If GrTyp_W = 1 And k <= N_prz Then
                Ile_q = Ile_q + 1
                QP_p(Ile_q) = (lk_sp1 + q_in) * j_nf
                QP_x(Ile_q) = QP_p(Ile_q) * lk_char
                QP_n(Ile_q) = QP_p(Ile_q) : QV1(Ile_q) = QP_x(Ile_q) : V1p(Ile_q) = L_poc(k) : V2p(Ile_q) = L_kon(k)
            End If

        Next

        Input(1, Input_W)
        For k = 1 To Input_W
            Ile_q = Ile_q + 1
            ' Explicit loads give start and end intensities for both analysis types plus start and
            ' end positions in mm.
            Input(1, QP_p(Ile_q)) : Input(1, QP_n(Ile_q)) : Input(1, QP_x(Ile_q)) : Input(1, QV1(Ile_q))
            Input(1, V1p(Ile_q)) : Input(1, V2p(Ile_q))
            QP_p(Ile_q) = QP_p(Ile_q) * j_nf : QP_n(Ile_q) = QP_n(Ile_q) * j_nf : QP_x(Ile_q) = QP_x(Ile_q) * j_nf : QV1(Ile_q) = QV1(Ile_q) * j_nf
            V1p(Ile_q) = V1p(Ile_q) / 1000 : V2p(Ile_q) = V2p(Ile_q) / 1000
        Next
#Region "QQQ"
        ' Each load is clipped onto the elements, with positions measured from the first node; V1
        ' = 1, V2 = 5 and intensities 2 to 6 over elements 0–3 and 3–6 give 2→4 at 1–3 on the
        ' first and 4→6 at 0–2 on the second.
        For k = 1 To Ile_q
            If i_ana = 0 Then
                PP = QP_p(k) : QW1 = QP_n(k)
            Else
                PP = QP_x(k) : QW1 = QV1(k)
            End If
            V1 = V1p(k) : V2 = V2p(k)
            j = 1
            i = NE
            kk = j : mw = NI(kk) : xV = X(mw)
            For l = j To i
                jj = l
                QV(jj, k) = 0
                QW(jj, k) = 0
                mw = NI(jj)
                kk = NJ(jj)
                xW = X(mw) - xV : xwx = X(kk) - xV
                If V1 < xW Then
                    If V2 <= xW Then Continue For
                    zmekc = PP + (QW1 - PP) * (xW - V1) / (V2 - V1)
                    TV(jj, k) = 0 : QV(jj, k) = zmekc

                Else
                    If V1 = xW Then
                        If V2 <= xW Then Continue For
                        zmekc = PP
                        TV(jj, k) = 0 : QV(jj, k) = zmekc
                    Else
                        If V1 > xW Then
                            If V1 >= xwx Then Continue For
                            zmekc = PP
                            QV(jj, k) = zmekc : TV(jj, k) = V1 - xW
                        End If
                    End If
                End If

                If V2 <= xwx Then
                    zkraj = QW1
                    QW(jj, k) = zkraj : TW(jj, k) = V2 - xW
                End If

                If V2 > xwx Then
                    zkraj = PP + (QW1 - PP) * (xwx - V1) / (V2 - V1)
                    QW(jj, k) = zkraj : TW(jj, k) = xwx - xW
                End If
            Next
        Next
#End Region
        For i = 1 To 7
            nPc_nf(i) = 0 : faldo(i) = 0
        Next
        L_przes(1) = L_przes(1) : L_przes(2) = L_przes(2) : L_przes(3) = L_przes(3) : L_przes(4) = L_przes(4) : L_przes(5) = L_przes(5)
        L_przes(6) = L_przes(6) : L_przes(7) = L_przes(7) : L_przes(8) = L_przes(8)
        BP7_Moddule.L(1) = BP7_Moddule.L(1) : BP7_Moddule.L(2) = BP7_Moddule.L(2) : BP7_Moddule.L(3) = BP7_Moddule.L(3) : BP7_Moddule.L(4) = BP7_Moddule.L(4) : BP7_Moddule.L(5) = BP7_Moddule.L(5) : BP7_Moddule.L(6) = BP7_Moddule.L(6) : BP7_Moddule.L(7) = BP7_Moddule.L(7) : BP7_Moddule.L(7) = BP7_Moddule.L(7) : BP7_Moddule.L(9) = BP7_Moddule.L(9)
        BP7_Moddule.L(10) = BP7_Moddule.L(10) : BP7_Moddule.L(11) = BP7_Moddule.L(11) : BP7_Moddule.L(12) = BP7_Moddule.L(12)

        ' For each point load, find the span containing it, the width aa and the offset xp within
        ' it; ss stays 0 when no span matches, which makes the load zero.
        For Num = 1 To Ile_Pc
            Pod_Nab = obc_P(5, Num)
            skraja = obc_P(6, Num) : skrajna = skraja = 1
            ap = obc_P(3, Num) * 0.001
            aa = 0 : ss = 0

            ' When TypPodp(1) is 3 and the load lies within the first L_przes segment, the width
            ' is twice that segment and the offset is measured back from its end; the last segment
            ' is handled the same way when TypPodp(Ile_L+1) is 3.
            If ap <= L_przes(1) * 0.001 And TypPodp(1) = 3 Then
                aa = L_przes(1) * 0.002
                ss = 1.0
                xp = L_przes(1) * 0.001 - ap
            Else
                lk3 = 0

                For Ls = 1 To Ile_L
                    lk3 = lk3 + BP7_Moddule.L(Ls)
                Next

                If ap >= (lk3 - BP7_Moddule.L(Ile_L)) * 0.001 And TypPodp(Ile_L + 1) = 3 Then
                    aa = L_przes(Ile_L) * 0.002
                    ss = 1.0
                    xp = ap - (lk3 - BP7_Moddule.L(Ile_L)) * 0.001
                Else
                    s1 = 0

                    For Ls = 1 To Ile_L
                        s2 = s1 + L_przes(Ls) * 0.001

                        If ap >= s1 And ap <= s2 Then
                            aa = s2 - s1
                            ss = 1.0
                            xp = ap - s1
                            Exit For
                        End If

                        s1 = s2
                    Next
                End If
            End If

            If i_ana = 0 Then
                PP = obc_P(1, Num) * ss
            Else
                PP = obc_P(2, Num) * ss
            End If

            ' Marks this strip as loaded so that BelkaR_F will analyse it.
            faldo(Pod_Nab) = 1
            Select Case Pod_Nab
                Case 1
                    If skrajna Then
                        ' Zmx is the main strip's share and Zmx_i the neighbour's share, both
                        ' quadratic in xp/aa - 0.5; with s_fald = 0 at the centre this branch
                        ' gives 0.40 and 0.60.
                        Zmx = (240.0# - 0.6 * s_fald) * (xp / aa - 0.5) * (xp / aa - 0.5) + (40.0# + 0.15 * s_fald)
                        Zmx_i = (60.0# - 0.15 * s_fald) * (1.0# - 4.0# * (xp / aa - 0.5) * (xp / aa - 0.5))
                        Zmx = Zmx * 0.01
                        Zmx_i = Zmx_i * 0.01
                        jj = nPc_nf(1)
                        jii = nPc_nf(2)
                        ' The element is found by half-open ranges, except for the last element,
                        ' which also includes its right end; a load at the same element and offset
                        ' as an earlier one is merged into it.
                        For k = 1 To NE
                            i = NI(k)
                            l = NJ(k)
                            Num_fald = 0
                            If k = NE Then
                                If ap >= X(i) And ap <= X(l) Then
                                    Num_fald = k
                                    xwx = ap - X(i)
                                End If
                            Else
                                If ap >= X(i) And ap < X(l) Then
                                    Num_fald = k
                                    xwx = ap - X(i)
                                End If
                            End If
                            If Num_fald > 0 Then
                                For Z = 1 To jj
                                    If Num_fald = Pc_Num(1, Z) And xwx = Pc_xod(1, Z) Then
                                        Pc_nf(1, Z) = Pc_nf(1, Z) + Zmx * PP
                                        Dodaj_Pc(2, Num_fald, xwx, Zmx_i * PP)
                                        GoTo 10
                                    End If
                                Next
                                nPc_nf(1) = nPc_nf(1) + 1
                                nPc_nf(2) = nPc_nf(2) + 1
                                jj = nPc_nf(1)
                                jii = nPc_nf(2)
                                Pc_Num(1, jj) = Num_fald
                                Pc_xod(1, jj) = xwx : Pc_Num(2, jii) = Num_fald : Pc_xod(2, jii) = xwx
                                Pc_nf(1, jj) = Zmx * PP
                                Pc_nf(2, jii) = Zmx_i * PP
                            End If
10:
                        Next
                    Else
                        ' With s_fald = 0 the shares are 0.12 and 0.44 at the centre, and 1.0 and
                        ' 0 at xp/aa = 0.
                        Zmx = (352.0# - 0.8 * s_fald) * (xp / aa - 0.5) * (xp / aa - 0.5) + (12.0# + 0.2 * s_fald)
                        Zmx_i = (44.0# - 0.1 * s_fald) * (1.0# - 4.0# * (xp / aa - 0.5) * (xp / aa - 0.5))
                        Zmx = Zmx * 0.01
                        Zmx_i = Zmx_i * 0.01
                        jj = nPc_nf(1)
                        jii = nPc_nf(2)
                        Num_fald = 0
                        For k = 1 To NE
                            i = NI(k)
                            l = NJ(k)
                            If k = NE Then
                                If ap >= X(i) And ap <= X(l) Then
                                    Num_fald = k
                                    xwx = ap - X(i)
                                End If
                            Else
                                If ap >= X(i) And ap < X(l) Then
                                    Num_fald = k
                                    xwx = ap - X(i)
                                End If
                            End If
                        Next

                        If Num_fald > 0 Then
                            For Z = 1 To jj
                                If Num_fald = Pc_Num(1, Z) And xwx = Pc_xod(1, Z) Then
                                    Pc_nf(1, Z) = Pc_nf(1, Z) + Zmx * PP
                                    Dodaj_Pc(2, Num_fald, xwx, Zmx_i * PP)
                                    GoTo 20
                                End If
                            Next

                            nPc_nf(1) = nPc_nf(1) + 1
                            nPc_nf(2) = nPc_nf(2) + 1
                            jj = nPc_nf(1)
                            jii = nPc_nf(2)
                            Pc_Num(1, jj) = Num_fald
                            Pc_xod(1, jj) = xwx
                            Pc_Num(2, jii) = Num_fald
                            Pc_xod(2, jii) = xwx
                            Pc_nf(1, jj) = Zmx * PP
                            Pc_nf(2, jii) = Zmx_i * PP
                        End If
20:
                    End If

                ' Strips 2 to 7 put the main share on Pod_Nab and the side share on Pod_Nab-1, and
                ' also on Pod_Nab+1 when it is below n_fald.
                Case 2 To 7
                    If Pod_Nab = n_fald And skrajna Then
                        Zmx = (240.0# - 0.6 * s_fald) * (xp / aa - 0.5) * (xp / aa - 0.5) + (40.0# + 0.15 * s_fald)
                        Zmx_i = (60.0# - 0.15 * s_fald) * (1.0# - 4.0# * (xp / aa - 0.5) * (xp / aa - 0.5))
                    Else
                        Zmx = (352.0# - 0.8 * s_fald) * (xp / aa - 0.5) * (xp / aa - 0.5) + (12.0# + 0.2 * s_fald)
                        Zmx_i = (44.0# - 0.1 * s_fald) * (1.0# - 4.0# * (xp / aa - 0.5) * (xp / aa - 0.5))
                    End If
                    Zmx = Zmx * 0.01
                    Zmx_i = Zmx_i * 0.01
                    Num_fald = 0
                    For k = 1 To NE
                        i = NI(k)
                        l = NJ(k)
                        If k = NE Then
                            If ap >= X(i) And ap <= X(l) Then
                                Num_fald = k
                                xwx = (ap - X(i))
                            End If
                        Else
                            If ap >= X(i) And ap < X(l) Then
                                Num_fald = k
                                xwx = ap - X(i)
                            End If
                        End If
                    Next

                    If Num_fald > 0 Then
                        jj = nPc_nf(Pod_Nab)
                        For Z = 1 To jj
                            If Num_fald = Pc_Num(Pod_Nab, Z) And xwx = Pc_xod(Pod_Nab, Z) Then
                                Pc_nf(Pod_Nab, Z) = Pc_nf(Pod_Nab, Z) + Zmx * PP
                                GoTo 30
                            End If
                        Next

                        jj = jj + 1 : nPc_nf(Pod_Nab) = jj : Pc_Num(Pod_Nab, jj) = Num_fald : Pc_xod(Pod_Nab, jj) = xwx : Z = nPc_nf(Pod_Nab) : Pc_nf(Pod_Nab, Z) = Zmx * PP
                        jj = jj
30:                     jj = nPc_nf(Pod_Nab - 1)
                        For Z = 1 To jj
                            If Num_fald = Pc_Num(Pod_Nab - 1, Z) And xwx = Pc_xod(Pod_Nab - 1, Z) Then
                                Pc_nf(Pod_Nab - 1, Z) = Pc_nf(Pod_Nab - 1, Z) + Zmx_i * PP
                                GoTo 40
                            End If

                        Next

                        jj = jj + 1 : nPc_nf(Pod_Nab - 1) = nPc_nf(Pod_Nab - 1) + 1 : Pc_Num(Pod_Nab - 1, jj) = Num_fald : Pc_xod(Pod_Nab - 1, jj) = xwx : Pc_nf(Pod_Nab - 1, jj) = Zmx_i * PP
40:                     If Pod_Nab < n_fald Then
                            jj = nPc_nf(Pod_Nab + 1)
                            For Z = 1 To jj
                                If Num_fald = Pc_Num(Pod_Nab + 1, Z) And xwx = Pc_xod(Pod_Nab + 1, Z) Then
                                    Pc_nf(Pod_Nab + 1, Z) = Pc_nf(Pod_Nab + 1, Z) + Zmx_i * PP
                                    GoTo 50
                                End If
                            Next
                            jj = jj + 1 : nPc_nf(Pod_Nab + 1) = nPc_nf(Pod_Nab + 1) + 1 : Pc_Num(Pod_Nab + 1, jj) = Num_fald : Pc_xod(Pod_Nab + 1, jj) = xwx
                            Pc_nf(Pod_Nab + 1, jj) = Zmx_i * PP
50:
                        End If
                    End If
            End Select

        Next

        FileClose(1)
    End Sub

    ''' <summary>
    ''' Adds a share to the strip entry at the same element and offset, or appends a new entry.
    ''' </summary>
    Private Sub Dodaj_Pc(ByVal nr As Integer, ByVal el As Integer, ByVal xo As Single, ByVal sila As Double)
        For Z As Integer = 1 To nPc_nf(nr)
            If Pc_Num(nr, Z) = el And Pc_xod(nr, Z) = xo Then
                Pc_nf(nr, Z) = Pc_nf(nr, Z) + sila
                Exit Sub
            End If
        Next
        nPc_nf(nr) = nPc_nf(nr) + 1
        Pc_Num(nr, nPc_nf(nr)) = el : Pc_xod(nr, nPc_nf(nr)) = xo : Pc_nf(nr, nPc_nf(nr)) = sila
    End Sub

    ''' <summary>
    ''' Writes the solver input A0.dan or A1.dan: node coordinates, topology, E, section values per
    ''' element, supports by code, and for each strip that carries point loads the distributed loads
    ''' (signs turned back) and its point loads.
    ''' </summary>
    Private Sub Belka_Strn(ByVal i_ana As Integer)
        Dim anal(2) As String
        Dim Num, i, k As Integer
        anal(0) = "charakterystyczne" : anal(1) = "obliczeniowe"
        FileOpen(1, P1S + "\Strn\A" + i_ana.ToString() + ".dan", OpenMode.Output)
        Print(1, "ST 'A" + i_ana.ToString() + ".dan - " + anal(i_ana) + "'", Ctrl)
        Print(1, "TYP RM", Ctrl)
        Print(1, " W " + NK.ToString() + " EL " + NE.ToString() + Ctrl)
        Print(1, " ", Ctrl)
        Print(1, "WSP" + Ctrl)

        For i = 1 To NK
            Print(1, i.ToString() + " " + NaszFor(X(i), "0.000") + " " & NaszFor(Y(i), "0.000") + Ctrl)
        Next
        Print(1, " ", Ctrl)
        Print(1, "TOP" + Ctrl)

        For i = 1 To NE
            Print(1, i.ToString() + " " + NI(i).ToString() + " " + NJ(i).ToString() + Ctrl)
        Next i

        Print(1, " ", Ctrl)
        Print(1, " M" + Ctrl)
        Print(1, " E" + Ctrl)
        Print(1, " WSZ" + Ctrl)
        Print(1, NaszFor(E, "0.") + Ctrl)
        Print(1, " A IY" + Ctrl)

        For i = 1 To NE
            Print(1, i.ToString() & " WT " & NaszFor(AR(i), "0.00") + "E-4 " +
                  NaszFor(IB(i), "0.000") + "E-8" + Ctrl)
        Next

        Print(1, " ", Ctrl)
        Print(1, " Pdp" + Ctrl)

        For i = 1 To NK
            Num = Kody_w(i)
            If Num = 0 Then Continue For
            If Num = 3 Then Continue For
            ' Code 2, codes 1 and 4, and negated codes (horizontal DOF also fixed) each get their
            ' own support keyword.
            If Num = 2 Then
                Print(1, i.ToString() + " Zny" + Ctrl)
            ElseIf Num = 1 Then
                Print(1, i.ToString() + " Zwk Z" + Ctrl)
            ElseIf Num = 4 Then
                Print(1, i.ToString() + " Zwk Z" + Ctrl)
            ElseIf Num < 0 Then
                Print(1, i.ToString() + " Zwk X Z" + Ctrl)
            End If
        Next

        For ii = 1 To n_fald
            If nPc_nf(ii) > 0 Then
                Print(1, " ", Ctrl) : Print(1, " OpOb ' falda  " + ii.ToString() + " '" + Chr(13) + Chr(10))
                Print(1, " Trapezowe" + Chr(13) + Chr(10))
                For k = 1 To Ile_q
                    For j = 1 To NE
                        If QV(j, k) = 0 And QW(j, k) = 0 Then Continue For
                        Print(1, j.ToString() + " z " + NaszFor(-QV(j, k), "0.000000") + "  " + NaszFor(-QW(j, k), "0.000000") + "  " + NaszFor(TV(j, k), "0.000") + "  " + NaszFor(TW(j, k), "0.000") + Ctrl)
                    Next
                Next

                Print(1, " ", Ctrl) : Print(1, " Sila" + Ctrl)
                For jp As Integer = 1 To nPc_nf(ii)
                    Print(1, Pc_Num(ii, jp).ToString() + " z " & NaszFor(-Pc_nf(ii, jp), "0.000000") & "  " & NaszFor(Pc_xod(ii, jp), "0.00") & Ctrl)
                Next
                Print(1, " ", Ctrl)
                ' The extra wyn line is written only for strip 1.
                If ii = 1 Then Print(1, " wyn" + Ctrl)
                Print(1, " obl" + Ctrl)
            End If
        Next ii

        Print(1, " sp" + Ctrl)
        FileClose(1)
    End Sub


End Module
