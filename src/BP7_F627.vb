Public Class BP7_F627
    Inherits System.Windows.Forms.Form

End Class
