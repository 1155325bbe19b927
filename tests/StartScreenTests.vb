Imports System.Drawing
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Threading

''' <summary>The start screen's own jobs: languages, logo, connector catalogue, brochure, exit.</summary>
Public Class StartScreenTests

    ''' <summary>Set in a child test run (see Dziecko) that does the part the parent cannot.</summary>
    Private Shared ReadOnly WDziecku As Boolean = Environment.GetEnvironmentVariable("BP763_DZIECKO") = "1"

    <Fact>
    Public Sub Flagi_zmieniaja_napisy_tytul_i_komunikaty()
        Using o As New Okna()
            Dim f = o.Start()
            Dim jezyki As (Button, String, String, String, String, String)() = {(f.btnGB, "BP7gb.txt", "Connectors library", "Sheets:", "Arranngement:", "May"),
                          (f.btnRU, "BP7ru.txt", "Библиотека соединителей", "Листы:", "Система:", "Май"),
                          (f.btnHU, "BP7hu.txt", "Connectors library", "Lemez:", "Rendszer:", "május"),
                          (f.btnCZ, "BP7cz.txt", "Connectors library", "Plech:", "Zadání:", "Květen"),
                          (f.btnPL, "BP7pl.txt", "Katalog łączników", "Blachy:", "Układy:", "Maj")}
            For Each jz In jezyki
                jz.Item1.PerformClick()
                Assert.Equal(jz.Item3, f.btnMBL.Text)
                Assert.Equal(jz.Item4, f.GroupBox1.Text)
                Assert.Equal(jz.Item5, f.GroupBox2.Text)
                Assert.EndsWith(" " & jz.Item6 & "  " & Nr_Rok, f.Text)
                Dim pierwszy = File.ReadAllLines(Okna.Plik("Dict\" & jz.Item2)).First(Function(l) l.Trim() <> "")
                Assert.Equal(pierwszy, Msgtxt(0))
            Next
        End Using
    End Sub

    ''' <summary>Starts both from the shipped JezykL 0 and from JezykL 2, which the program saves
    ''' in BP7.cfg after one click on the logo. The shipped logos are blank, so each gets its own
    ''' colour here to tell them apart.</summary>
    <Fact>
    Public Sub Cztery_klikniecia_w_logo_wracaja_do_pierwszego()
        For Each startowy In {0, 2}
            Using o As New Okna()
                Dim cfg = File.ReadAllLines(Okna.Plik("Configs\BP7.cfg"))
                cfg(0) = "0 " & startowy & " jezyki"
                File.WriteAllLines(Okna.Plik("Configs\BP7.cfg"), cfg)
                Dim f = Global.BP763.My.MyProject.Forms.BP7_Wita
                Dim rozmiar = f.imlLogo.ImageSize
                f.imlLogo.Images.Clear()
                For i = 0 To 5
                    Dim b As New Bitmap(rozmiar.Width, rozmiar.Height)
                    Using g = Graphics.FromImage(b)
                        g.Clear(Color.FromArgb(255, 40 * i, 0, 0))
                    End Using
                    f.imlLogo.Images.Add(b)
                Next
                o.Start()
                Dim pierwsze = Logo(f)
                Dim widziane As New List(Of Integer)
                For k = 1 To 4
                    f.pctLogo.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.pctLogo, {EventArgs.Empty})
                    widziane.Add(Logo(f))
                Next
                Assert.Equal(pierwsze, widziane.Last())
                Assert.Equal(4, widziane.Distinct().Count())
            End Using
        Next
    End Sub

    Private Shared Function Logo(f As BP7_Wita) As Integer
        Return DirectCast(f.pctLogo.Image, Bitmap).GetPixel(0, 0).R
    End Function

    ''' <summary>The start screen waits on the catalogue: the click returns only once the stand-in's
    ''' window, which lists the connectors of Styki\Laczni1.txt, has been closed.</summary>
    <Fact>
    Public Sub Katalog_lacznikow_pokazuje_laczniki_a_start_czeka()
        Using o As New Okna()
            File.WriteAllText(Okna.Plik("Styki\Laczni1.txt"),
                              "2" & vbCrLf & "1" & vbCrLf & "Wkret probny 6.3x19" & vbCrLf & "0.4, 1.5, 250, 16, Wytwornia X" & vbCrLf &
                              "2" & vbCrLf & "Nit probny 5.0x12" & vbCrLf & "0.6, 1.0, 280, 8, Wytwornia Y" & vbCrLf)
            Dim f = o.Start()
            Dim napisy As List(Of String) = Nothing
            Dim zamkniete As DateTime = DateTime.MaxValue
            Dim pomocnik As New Thread(Sub()
                                           Using x As New X11()
                                               Dim w = x.Czekaj("Katalog łączników", 9)
                                               If w = IntPtr.Zero Then Return
                                               napisy = x.Napisy(w, Function(n) n = "Wytwornia Y")
                                               Thread.Sleep(1000)
                                               zamkniete = DateTime.Now
                                               x.Zamknij(w)
                                           End Using
                                       End Sub)
            pomocnik.Start()
            Dim t0 = DateTime.Now
            f.btnMBL.PerformClick()
            Dim powrot = DateTime.Now
            pomocnik.Join()
            Assert.NotNull(napisy)
            Assert.Contains("Wkret probny 6.3x19", napisy)
            Assert.Contains("Wytwornia X", napisy)
            Assert.Contains("Nit probny 5.0x12", napisy)
            Assert.Contains("Wytwornia Y", napisy)
            Assert.True(powrot >= zamkniete, "the click returned before the catalogue was closed")
            Assert.True((powrot - t0).TotalSeconds < 9.5, "the click returned only at the 10 s limit")
        End Using
    End Sub

    <Fact>
    Public Sub Ikona_broszury_otwiera_ja_w_przegladarce()
        Using o As New Okna()
            Dim f = o.Start()
            Assert.True(f.PictureBox1.Visible)
            f.PictureBox1.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.PictureBox1, {EventArgs.Empty})
            Using x As New X11()
                Dim w = x.Czekaj("BroszuraBP-1_3.pdf - podgląd PDF", 15)
                Assert.NotEqual(IntPtr.Zero, w)
                Dim napisy = x.Napisy(w, Function(n) n.StartsWith("Dokument PDF") OrElse n.StartsWith("Nie można"))
                x.Zamknij(w)
                Assert.Contains(Application.StartupPath & "\Opis\BroszuraBP-1_3.pdf", napisy)
                Assert.Contains(napisy, Function(n) n.StartsWith("Dokument PDF"))
            End Using
        End Using
    End Sub

    ''' <summary>With no viewer registered (an empty Mono registry) the brochure icon is hidden.
    ''' Mono reads MONO_REGISTRY_PATH once per process, so this runs in a child.</summary>
    <Fact>
    Public Sub Ikona_broszury_ukryta_bez_przegladarki()
        If WDziecku Then
            Using o As New Okna()
                Assert.False(o.Start().PictureBox1.Visible)
            End Using
            Return
        End If
        Dim pusty = Path.Combine(Path.GetTempPath(), "BP763-pusty-rejestr")
        Directory.CreateDirectory(pusty)
        Dim wynik = Dziecko("Ikona_broszury_ukryta_bez_przegladarki", pusty)
        Assert.True(wynik.Item1 = 0 AndAlso wynik.Item2.Contains("Total: 1, Errors: 0, Failed: 0"), wynik.Item2)
    End Sub

    ''' <summary>Exit ends the process (End), so the click runs in a child test run, which must die
    ''' at the click, before the runner's summary.</summary>
    <Fact>
    Public Sub Wyjscie_konczy_program()
        If WDziecku Then
            Using o As New Okna()
                o.Start().btnExit.PerformClick()
            End Using
            Assert.True(False, "btnExit returned")
        End If
        Dim wynik = Dziecko("Wyjscie_konczy_program", Nothing)
        Assert.True(wynik.Item1 = 0 AndAlso Not wynik.Item2.Contains("Total:") AndAlso wynik.Item2.Contains("Wyjscie_konczy_program"), wynik.Item2)
    End Sub

    ''' <summary>Runs one test of this class again in a child runner with BP763_DZIECKO=1 (and the
    ''' given Mono registry folder); returns its exit code and output.</summary>
    Private Shared Function Dziecko(metoda As String, rejestr As String) As (Integer, String)
        ' Puts the shipped data back for the child, which takes the folders as it finds them.
        Using New Okna()
        End Using
        Dim p As New ProcessStartInfo("mono", "xunit.console.exe BP763.Tests.dll -noappdomain -verbose -method BP763.Tests.StartScreenTests." & metoda) With {
            .WorkingDirectory = Application.StartupPath, .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        p.EnvironmentVariables("BP763_DZIECKO") = "1"
        If rejestr IsNot Nothing Then p.EnvironmentVariables("MONO_REGISTRY_PATH") = rejestr
        Using pr = Process.Start(p)
            Dim bledy = pr.StandardError.ReadToEndAsync()
            Dim wyjscie = pr.StandardOutput.ReadToEnd()
            If Not pr.WaitForExit(60000) Then pr.Kill()
            Return (pr.ExitCode, wyjscie & bledy.Result)
        End Using
    End Function

    ''' <summary>Looks at the X display as a user looks at the screen: finds another program's
    ''' top-level window by its title, reads the texts its labels show (Mono gives every control an X
    ''' window named with its text) and closes it as its close box does (WM_DELETE_WINDOW).</summary>
    Private Class X11
        Implements IDisposable
        Private ReadOnly d As IntPtr = XOpenDisplay(IntPtr.Zero)

        Public Function Czekaj(tytul As String, sekundy As Integer) As IntPtr
            Dim koniec = DateTime.Now.AddSeconds(sekundy)
            Do While DateTime.Now < koniec
                ' A window manager, if there is one, puts each top-level window in a frame.
                For Each w In Dzieci(XDefaultRootWindow(d)).SelectMany(Function(r) {r}.Concat(Dzieci(r)))
                    If Nazwa(w) = tytul Then Return w
                Next
                Thread.Sleep(100)
            Loop
            Return IntPtr.Zero
        End Function

        ''' <summary>The texts shown, once one of them satisfies gotowy (a window draws its
        ''' controls a moment after it appears), or as they are after 5 s.</summary>
        Public Function Napisy(w As IntPtr, gotowy As Func(Of String, Boolean)) As List(Of String)
            Dim koniec = DateTime.Now.AddSeconds(5)
            Dim l = Napisy(w)
            Do Until l.Any(gotowy) OrElse DateTime.Now > koniec
                Thread.Sleep(100)
                l = Napisy(w)
            Loop
            Return l
        End Function

        Private Function Napisy(w As IntPtr) As List(Of String)
            Dim l As New List(Of String)
            For Each c In Dzieci(w)
                Dim n = Nazwa(c)
                If n IsNot Nothing Then l.Add(n)
                l.AddRange(Napisy(c))
            Next
            Return l
        End Function

        Public Sub Zamknij(w As IntPtr)
            Dim e As New XClientMessageEvent With {.type = 33, .window = w, .format = 32,
                .message_type = XInternAtom(d, "WM_PROTOCOLS", False), .l0 = XInternAtom(d, "WM_DELETE_WINDOW", False)}
            XSendEvent(d, w, False, IntPtr.Zero, e)
            XFlush(d)
        End Sub

        Private Function Dzieci(w As IntPtr) As IntPtr()
            Dim korzen, rodzic, tab As IntPtr, ile As Integer
            If XQueryTree(d, w, korzen, rodzic, tab, ile) = 0 OrElse tab = IntPtr.Zero Then Return {}
            Dim wynik(ile - 1) As IntPtr
            Marshal.Copy(tab, wynik, 0, ile)
            XFree(tab)
            Return wynik
        End Function

        Private Function Nazwa(w As IntPtr) As String
            Dim p As IntPtr
            If XFetchName(d, w, p) = 0 OrElse p = IntPtr.Zero Then Return Nothing
            Dim bajty As New List(Of Byte)
            Do While Marshal.ReadByte(p, bajty.Count) <> 0
                bajty.Add(Marshal.ReadByte(p, bajty.Count))
            Loop
            XFree(p)
            Return System.Text.Encoding.UTF8.GetString(bajty.ToArray())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            XCloseDisplay(d)
        End Sub

        <StructLayout(LayoutKind.Sequential)>
        Private Structure XClientMessageEvent
            Public type As Integer, serial As IntPtr, send_event As Integer, display, window, message_type As IntPtr
            Public format As Integer, l0, l1, l2, l3, l4, p0, p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11 As IntPtr
        End Structure
        Private Declare Function XOpenDisplay Lib "libX11.so.6" (n As IntPtr) As IntPtr
        Private Declare Function XCloseDisplay Lib "libX11.so.6" (d As IntPtr) As Integer
        Private Declare Function XDefaultRootWindow Lib "libX11.so.6" (d As IntPtr) As IntPtr
        Private Declare Function XQueryTree Lib "libX11.so.6" (d As IntPtr, w As IntPtr, ByRef korzen As IntPtr, ByRef rodzic As IntPtr, ByRef dzieci As IntPtr, ByRef ile As Integer) As Integer
        Private Declare Function XFetchName Lib "libX11.so.6" (d As IntPtr, w As IntPtr, ByRef nazwa As IntPtr) As Integer
        Private Declare Function XFree Lib "libX11.so.6" (p As IntPtr) As Integer
        Private Declare Function XFlush Lib "libX11.so.6" (d As IntPtr) As Integer
        Private Declare Ansi Function XInternAtom Lib "libX11.so.6" (d As IntPtr, nazwa As String, tylkoIstniejacy As Boolean) As IntPtr
        Private Declare Function XSendEvent Lib "libX11.so.6" (d As IntPtr, w As IntPtr, propaguj As Boolean, maska As IntPtr, ByRef e As XClientMessageEvent) As Integer
    End Class
End Class
