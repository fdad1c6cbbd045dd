' Test helpers: the program folder, the sound stand-in's trace and the program's message boxes.

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Programm

    Private Gestartet As Boolean

    ''' <summary>
    ''' The program reads its files relative to the current directory: this is the test's output
    ''' folder, where the build copies them. The sound stand-in writes its trace to Spur.
    ''' </summary>
    Public Sub Vorbereiten()
        If Gestartet Then Return
        Gestartet = True
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(Programm).Assembly.Location)
        Environment.SetEnvironmentVariable("MOM_SOUND_TRACE", Spur)
        For Each ini In {"MasterOfMorse.ini", "Tasten.ini", "Time.ini", "MP3.ini"}
            IO.File.Delete(ini)
        Next
    End Sub

    Public ReadOnly Property Spur As String
        Get
            Return IO.Path.Combine(IO.Path.GetTempPath(), "MasterOfMorse-Spur-" & Process.GetCurrentProcess().Id & ".txt")
        End Get
    End Property

    ''' <summary>The lines the sound stand-in wrote since the last SpurLeeren: time, what, source, volume.</summary>
    Public Function SpurZeilen() As List(Of String())
        Dim Zeilen As New List(Of String())
        If IO.File.Exists(Spur) Then
            For Each z In IO.File.ReadAllLines(Spur)
                If z <> "" Then Zeilen.Add(z.Split(ControlChars.Tab))
            Next
        End If
        Return Zeilen
    End Function

    Public Sub SpurLeeren()
        IO.File.Delete(Spur)
    End Sub

    ''' <summary>The files played (Play lines of sound files), in order.</summary>
    Public Function GespielteDateien() As List(Of String)
        Return SpurZeilen().Where(Function(z) z(1) = "Play" AndAlso z(2) <> "tone").Select(Function(z) z(2)).ToList()
    End Function

    ''' <summary>The program's default instance of a form (My.Forms), as its own code reaches it.</summary>
    Public Function Formular(Of T As Form)() As T
        Dim MyProject = GetType(Prolog).Assembly.GetType("MasterOfMorse.My.MyProject")
        Dim Forms = MyProject.GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return CType(Forms.GetType().GetProperty(GetType(T).Name).GetValue(Forms), T)
    End Function

    ''' <summary>
    ''' Prolog's default instance with its Load unhooked: Load runs the integrity check, so this
    ''' comes before Prolog is first shown.
    ''' </summary>
    Public Function PrologOhneLoad() As Prolog
        Dim p = Formular(Of Prolog)()
        p.GetType().GetEvent("Load").RemoveEventHandler(p, [Delegate].CreateDelegate(GetType(EventHandler), p, "Prolog_Load"))
        Return p
    End Function

    ''' <summary>
    ''' Answers the program's message boxes while it runs: each box that shows is answered with the
    ''' next of the given results (OK once they are used up), and its text is kept in Meldungen.
    ''' </summary>
    Public Class MeldungsBeantworter
        Implements IDisposable

        Public ReadOnly Meldungen As New List(Of String)
        Private ReadOnly Antworten As Queue(Of DialogResult)
        Private ReadOnly Läufer As Thread
        Private Ende As Boolean

        Public Sub New(ParamArray Antworten() As DialogResult)
            Me.Antworten = New Queue(Of DialogResult)(Antworten)
            Läufer = New Thread(AddressOf Beobachten) With {.IsBackground = True}
            Läufer.Start()
        End Sub

        Private Sub Beobachten()
            Dim Beantwortet As New HashSet(Of Form)
            Do Until Ende
                Thread.Sleep(30)
                Dim Offen As Form()
                Try
                    Offen = Application.OpenForms.Cast(Of Form)().ToArray()
                Catch
                    Continue Do
                End Try
                For Each f In Offen
                    If f.GetType().Name = "MessageBoxForm" AndAlso Not Beantwortet.Contains(f) AndAlso f.IsHandleCreated AndAlso f.Visible Then
                        Beantwortet.Add(f)
                        Dim Text = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f))
                        Dim Antwort As DialogResult = DialogResult.OK
                        SyncLock Meldungen
                            Meldungen.Add(Text)
                            If Antworten.Count > 0 Then Antwort = Antworten.Dequeue()
                        End SyncLock
                        f.BeginInvoke(Sub() f.DialogResult = Antwort)
                    End If
                Next
            Loop
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Ende = True
            Läufer.Join()
        End Sub
    End Class

    ''' <summary>Answers the program's file dialogs (Mono's FileDialog form) from a background thread: opens or saves Datei, or cancels for Nothing.</summary>
    Public Class DateiDialog
        Implements IDisposable
        Private Ende As Boolean
        Private ReadOnly Läufer As Thread

        Public Sub New(Datei As String)
            Läufer = New Thread(
                Sub()
                    Do Until Ende
                        Thread.Sleep(50)
                        Try
                            For Each Fenster In Application.OpenForms.Cast(Of Form)().ToArray()
                                If Fenster.GetType().Name <> "DialogForm" OrElse Not Fenster.Visible Then Continue For
                                Dim d = Fenster.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Fenster)
                                Dim Feld = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d)
                                Fenster.Invoke(Sub()
                                             If Datei IsNot Nothing Then CType(Feld("fileNameComboBox"), ComboBox).Text = Datei
                                             CType(Feld(If(Datei Is Nothing, "cancelButton", "openSaveButton")), Button).PerformClick()
                                         End Sub)
                                Do While Fenster.Visible : Thread.Sleep(20) : Loop
                            Next
                        Catch
                        End Try
                    Loop
                End Sub) With {.IsBackground = True}
            Läufer.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Ende = True
            Läufer.Join()
        End Sub
    End Class

End Module
