Imports VB = Microsoft.VisualBasic


Partial Public Class BP7_Wyniki2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes W_KK.txt in the startup folder with a fixed line of numbers and the paths of BP.wyd
    ''' and BP1.wyd, then runs W98_prt.exe on it hidden and waits for it to exit.
    ''' </summary>
    Private Sub tbEMF_Click(sender As Object, e As EventArgs) Handles tbEMF.Click
        FileOpen(1, Application.StartupPath & "\W_KK.txt", OpenMode.Output)
        Print(1, "2, 0.85, 0.4, 0.9" & vbCrLf)
        Print(1, Application.StartupPath + "\BP.wyd" & vbCrLf)
        Print(1, Application.StartupPath + "\BP1.wyd" & vbCrLf)
        ' Closing before the Shell call flushes the file, so the tool reads all three lines.
        FileClose(1)
        ' Quotes keep paths with spaces intact; with Wait set to True, the form stays unresponsive
        ' until the tool ends.
        Dim AppNumber As Integer = Shell("""" & Application.StartupPath & "\W98_prt.exe""  """ & Application.StartupPath & "\W_KK.txt""", AppWinStyle.Hide, True)
    End Sub

End Class
