Public Class BP7_logo
    Inherits System.Windows.Forms.Form

End Class
