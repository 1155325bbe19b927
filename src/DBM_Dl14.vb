Public Class DBM_Dl14
    Inherits System.Windows.Forms.Form

End Class
