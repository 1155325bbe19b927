Public Class BP7_Dane
    Inherits System.Windows.Forms.Form

End Class
