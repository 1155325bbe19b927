Imports System.Reflection
Imports System.Collections.Generic

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms the way a user does: each test starts the start screen as the
''' program does, and answers every dialog that opens (ShowDialog runs its own message loop) with
''' the action queued for its type. A watchdog closes whatever stays open past the time limit, so
''' a dialog that nobody answers fails the test instead of hanging it.
''' </summary>
Public Class Okna
    Implements IDisposable

    Private Shared ReadOnly Katalog As String = Application.StartupPath
    Private Shared ReadOnly Wzorzec As String = Path.Combine(Path.GetTempPath(), "BP763-dane-" & Process.GetCurrentProcess().Id & "-" & Process.GetCurrentProcess().StartTime.Ticks)
    Private Shared ReadOnly Foldery() As String = {"Configs", "Baza", "BazaN", "Strn", "Styki", "Perfor"}

    Private ReadOnly Kolejka As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly Zegar As New Timer With {.Interval = 50}
    Private Koniec As DateTime
    ''' <summary>Texts of the message boxes answered so far, in order.</summary>
    Public ReadOnly Komunikaty As New List(Of String)
    ''' <summary>Names of the forms the watchdog had to close.</summary>
    Public ReadOnly Zamkniete As New List(Of String)

    ''' <summary>The modules' shared variables as the program starts with them.</summary>
    Private Shared Stan As Dictionary(Of FieldInfo, Object)

    ''' <summary>Puts the shipped data and the modules' shared variables back as a new run of the
    ''' program finds them, so that one test's saves and settings do not reach the next.</summary>
    Public Sub New(Optional sekundy As Integer = 60)
        Dim pola = {GetType(BP7_Moddule), GetType(BP_StatF)}.SelectMany(Function(t) t.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)).Where(Function(p) Not p.IsLiteral AndAlso Not p.IsInitOnly)
        If Stan Is Nothing Then
            Stan = pola.ToDictionary(Function(p) p, Function(p) Kopia(p.GetValue(Nothing)))
        Else
            For Each p In Stan
                p.Key.SetValue(Nothing, Kopia(p.Value))
            Next
        End If
        If Not Directory.Exists(Wzorzec) Then
            For Each f In Foldery
                If Directory.Exists(Path.Combine(Katalog, f)) Then Kopiuj(Path.Combine(Katalog, f), Path.Combine(Wzorzec, f))
            Next
        Else
            For Each f In Foldery
                Dim cel = Path.Combine(Katalog, f)
                If Directory.Exists(cel) Then Directory.Delete(cel, True)
                If Directory.Exists(Path.Combine(Wzorzec, f)) Then Kopiuj(Path.Combine(Wzorzec, f), cel)
            Next
        End If
        Koniec = DateTime.Now.AddSeconds(sekundy)
        AddHandler Zegar.Tick, AddressOf Tyk
        Zegar.Start()
    End Sub

    Private Shared Function Kopia(w As Object) As Object
        Dim t = TryCast(w, Array)
        Return If(t Is Nothing, w, t.Clone())
    End Function

    Private Shared Sub Kopiuj(z As String, doK As String)
        Directory.CreateDirectory(doK)
        For Each p In Directory.GetFiles(z)
            File.Copy(p, Path.Combine(doK, Path.GetFileName(p)), True)
        Next
        For Each d In Directory.GetDirectories(z)
            Kopiuj(d, Path.Combine(doK, Path.GetFileName(d)))
        Next
    End Sub

    ''' <summary>Full path of a file beside the program.</summary>
    Public Shared Function Plik(nazwa As String) As String
        Return Path.Combine(Katalog, nazwa.Replace("\"c, Path.DirectorySeparatorChar))
    End Function

    ''' <summary>Starts the start screen as the program does and returns it once loaded.</summary>
    Public Function Start() As BP7_Wita
        Dim f = Global.BP763.My.MyProject.Forms.BP7_Wita
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Queues an action for the next form of type T that opens.</summary>
    Public Sub Gdy(Of T As Form)(akcja As Action(Of T))
        Kolejka.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) akcja(DirectCast(f, T))))
    End Sub

    ''' <summary>Queues an answer for the next message box: it records the text and presses the
    ''' button whose DialogResult is given (OK by default).</summary>
    Public Sub GdyKomunikat(Optional wynik As DialogResult = DialogResult.OK)
        Kolejka.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(MessageBox), Sub(f)
                                                                                        f.DialogResult = wynik
                                                                                        f.Close()
                                                                                    End Sub))
    End Sub

    ''' <summary>The text a message box shows.</summary>
    Public Shared Function TekstKomunikatu(f As Form) As String
        Dim pole = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(pole Is Nothing, f.Text, CStr(pole.GetValue(f)))
    End Function

    Private Function Typ(f As Form) As Type
        If f.GetType().Name = "MessageBoxForm" Then Return GetType(MessageBox)
        Return f.GetType()
    End Function

    Private Sub Tyk(sender As Object, e As EventArgs)
        Dim otwarte = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not f.IsDisposed).ToList()
        If DateTime.Now > Koniec Then
            For Each f In otwarte
                If f.Modal Then Zamkniete.Add(f.GetType().Name) : f.Close()
            Next
            Return
        End If
        If Kolejka.Count = 0 OrElse otwarte.Count = 0 Then Return
        ' A closed dialog stays modal until its loop has ended; a window answered before that would
        ' open its next dialog inside that loop, where ShowDialog refuses it.
        If Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Modal AndAlso Not f.Visible) Then Return
        ' The newest open window is the one a user would be looking at.
        Dim gora = otwarte.Last()
        Dim t = Typ(gora)
        Dim i = Kolejka.FindIndex(Function(k) k.Key Is t)
        If i <> 0 Then Return
        Dim akcja = Kolejka(0).Value
        Kolejka.RemoveAt(0)
        If t Is GetType(MessageBox) Then Komunikaty.Add(TekstKomunikatu(gora))
        gora.BeginInvoke(Sub() akcja(gora))
    End Sub

    ''' <summary>Whether every queued action has run.</summary>
    Public ReadOnly Property Wszystko As Boolean
        Get
            Return Kolejka.Count = 0
        End Get
    End Property

    ''' <summary>Pumps messages until cond holds or the time runs out.</summary>
    Public Function Czekaj(cond As Func(Of Boolean), Optional sekundy As Integer = 20) As Boolean
        Dim k = DateTime.Now.AddSeconds(sekundy)
        Do Until cond()
            If DateTime.Now > k Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Zegar.Stop()
        Zegar.Dispose()
        ' Dialogs closed after ShowDialog stay hidden, not disposed; Mono's finalizer would dispose
        ' them later, after their owner, and crash the run. Dispose the default instances now.
        Dim formy = Global.BP763.My.MyProject.Forms
        Dim pola = formy.GetType().GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(p) TypeOf p.GetValue(formy) Is Form).ToList()
        For Each p In pola
            DirectCast(p.GetValue(formy), Form).Owner = Nothing
        Next
        For Each p In pola
            If Not DirectCast(p.GetValue(formy), Form).Visible Then DirectCast(p.GetValue(formy), Form).Dispose() : p.SetValue(formy, Nothing)
        Next
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
            f.Dispose()
        Next
        Application.DoEvents()
        FileClose()
        ' The data go back as shipped also at the end: the next run's template is copied from here,
        ' and the build does not overwrite a file a test left newer.
        For Each f In Foldery
            Dim cel = Path.Combine(Katalog, f)
            If Directory.Exists(cel) Then Directory.Delete(cel, True)
            If Directory.Exists(Path.Combine(Wzorzec, f)) Then Kopiuj(Path.Combine(Wzorzec, f), cel)
        Next
    End Sub
End Class
