Public Class BP7_Koment
    Inherits System.Windows.Forms.Form

End Class
