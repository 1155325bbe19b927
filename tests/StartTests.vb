''' <summary>The start screen as the program opens it.</summary>
Public Class StartTests

    <Fact>
    Public Sub Start_czyta_konfiguracje_komunikaty_i_listy_blach()
        Using o As New Okna()
            Dim f = o.Start()
            Assert.StartsWith("BP", f.Text)
            Assert.Contains("ver.7.6.3", f.Text)
            Assert.Contains("Maj", f.Text)
            Assert.Contains("2025", f.Text)
            ' Only a lower bound, so adding messages to the dictionary doesn't break this test.
            Assert.True(Msgtxt.Length > 100)
            ' These counts match the shipped catalogues exactly; adding or removing a record there
            ' means updating them here.
            Assert.Equal(38, wsz_bla)
            Assert.Equal(15, nbl320)
            Assert.Equal(29, wsz_blaV)
            Assert.Equal(2, wsz_blaP)
            Assert.Equal(17, nSty)
        End Using
    End Sub
End Class
