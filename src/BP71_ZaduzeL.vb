Public Class BP71_ZaduzeL
    Inherits System.Windows.Forms.Form

End Class
