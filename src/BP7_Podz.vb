Public Class BP7_Podz
    Inherits System.Windows.Forms.Form

End Class
