' Stand-in for MBL.exe, the maker's connector catalogue that the start screen's "Katalog łączników"
' button runs from Styki\ (the real program cannot be had). It shows, in one window, the connectors
' listed in Laczni1.txt beside it (the same file the joint-check forms read): number, name, sheet
' thickness range, minimum yield strength and maker, one row of labels per connector. Closing the
' window ends it.
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Public Module Katalog

  Public Sub Main()
    Application.EnableVisualStyles()
    Dim okno As New Form With {.Text = "Katalog łączników", .Width = 760, .Height = 420, .AutoScroll = True}
    Dim tabela As New TableLayoutPanel With {.ColumnCount = 6, .AutoSize = True, .Dock = DockStyle.Top}
    For Each naglowek In {"Nr", "Łącznik", "t min [mm]", "t max [mm]", "fyb min [MPa]", "Producent"}
      tabela.Controls.Add(New Label With {.Text = naglowek, .AutoSize = True, .Font = New Drawing.Font(okno.Font, Drawing.FontStyle.Bold)})
    Next
    ' Laczni1.txt: the record count, then per record Numer, the name as a whole line, tmin, tmax,
    ' fybmin, the number of thickness columns and the maker; read as the joint-check forms read it.
    Dim Ile_lacz, Numer, fybmin, Ile_t_lacz As Integer
    Dim tmin, tmax As Single
    Dim Nazlacz As String, Producent As String = ""
    FileOpen(1, Path.Combine(Application.StartupPath, "Laczni1.txt"), OpenMode.Input)
    Input(1, Ile_lacz)
    For i = 1 To Ile_lacz
      Input(1, Numer)
      Nazlacz = LineInput(1)
      Input(1, tmin)
      Input(1, tmax)
      Input(1, fybmin)
      Input(1, Ile_t_lacz)
      Input(1, Producent)
      For Each pole In {CStr(Numer), Nazlacz.Trim(), tmin.ToString("0.00"), tmax.ToString("0.00"), CStr(fybmin), Producent}
        tabela.Controls.Add(New Label With {.Text = pole, .AutoSize = True})
      Next
    Next
    FileClose(1)
    Dim zamknij As New Button With {.Text = "Zamknij", .Dock = DockStyle.Bottom}
    AddHandler zamknij.Click, Sub() okno.Close()
    okno.Controls.Add(tabela)
    okno.Controls.Add(zamknij)
    Application.Run(okno)
  End Sub

End Module
