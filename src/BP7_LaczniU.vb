Public Class BP7_LaczniU
    Inherits System.Windows.Forms.Form

End Class
