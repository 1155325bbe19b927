Public Class BP7_Obciaz

End Class
