Partial Public Class BP7_Wyniki2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resistances of span Nr for the (6.27) check of BP7_F627, taken as Wyniki_Wy takes them for
    ''' its own (6.27) check at a lap end of span b (TypW -1 and -2): by the span's TypPrzes, from
    ''' WartosciRd and WartosciWz. MRd_ujem is used for a negative moment (M1 there), MRd_dod for a
    ''' positive one (M2) and VRd_prz is the shear resistance (V1). A TypPrzes without a case there
    ''' leaves all three at 0, as it leaves the report's.
    ''' </summary>
    Friend Sub Nosnosci627(ByVal Nr As Integer, ByRef MRd_ujem As Single, ByRef MRd_dod As Single, ByRef VRd_prz As Single)
        MRd_ujem = 0 : MRd_dod = 0 : VRd_prz = 0
        WartosciRd()
        Select Case TypPrzes(Nr)
            Case 1
                MRd_ujem = Mp_Rd
                MRd_dod = M_Rd
                VRd_prz = VRd(Wybr_t_nr)
            Case 2
                WartosciWz(Nr_plus(Nr))
                MRd_ujem = Mp_Rdw
                MRd_dod = M_Rdw
                VRd_prz = VRd(Nr_plus(Nr))
            Case 3
                WartosciWz(Nr_doda(Nr))
                MRd_ujem = Mp_Rd + Mp_Rdw
                MRd_dod = M_Rd + M_Rdw
                VRd_prz = VRd(Wybr_t_nr) + VRd(Nr_doda(Nr))
            Case 5
                WartosciWz(Nr_plus(Nr))
                MRd_ujem = Mp_Rdw
                MRd_dod = M_Rdw
                WartosciWz(Nr_doda(Nr))
                MRd_ujem = MRd_ujem + Mp_Rdw
                MRd_dod = MRd_dod + M_Rdw
                VRd_prz = VRd(Nr_plus(Nr)) + VRd(Nr_doda(Nr))
        End Select
    End Sub

End Class
