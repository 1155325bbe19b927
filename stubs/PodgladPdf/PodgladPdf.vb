' Stand-in for the PDF viewer that the start screen's brochure icon runs (the program finds it in the
' registry under App Paths\AcroRd32.exe or Acrobat.exe; no such viewer can be had here). It opens
' one window, titled with the file's name, that shows the full path it was asked to open and
' whether that file is there and is a PDF. Closing the window ends it. rejestruj.sh beside this
' file registers it for the program through Mono's registry.
Imports System.IO
Imports System.Windows.Forms

Public Module Podglad

  Public Sub Main(args() As String)
    Application.EnableVisualStyles()
    Dim plik As String = String.Join(" ", args)
    Dim stan As String
    If Not File.Exists(plik) Then
      stan = "Nie można otworzyć pliku: nie ma go."
    Else
      Dim poczatek(4) As Byte
      Using s = File.OpenRead(plik)
        s.Read(poczatek, 0, 5)
      End Using
      stan = If(Text.Encoding.ASCII.GetString(poczatek) = "%PDF-", "Dokument PDF, " & New FileInfo(plik).Length & " B.", "Nie można otworzyć pliku: to nie jest PDF.")
    End If
    Dim okno As New Form With {.Text = Path.GetFileName(plik.Replace("\"c, "/"c)) & " - podgląd PDF", .Width = 640, .Height = 200}
    okno.Controls.Add(New Label With {.Text = stan, .Dock = DockStyle.Top, .AutoSize = True})
    okno.Controls.Add(New Label With {.Text = plik, .Dock = DockStyle.Top, .AutoSize = True})
    Application.Run(okno)
  End Sub

End Module
