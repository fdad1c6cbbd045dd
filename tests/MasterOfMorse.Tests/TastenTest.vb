' Keying practice "Geben einprägen" through the form Tasten and the Morse key stand-in
' (stubs/morsetaste: LD_PRELOAD, MOM_TASTE and MOM_TASTE_PORT set for the test host).

Public Class TastenTest

    ''' <summary>
    ''' Default instances, the same objects the program's own code uses.
    ''' </summary>
    Private ReadOnly T As Tasten
    Private ReadOnly A As TasteAnzeige_einprägen
    Private ReadOnly Port As String = Environment.GetEnvironmentVariable("MOM_TASTE_PORT")

    Public Sub New()
        Programm.Vorbereiten()
        T = Formular(Of Tasten)()
        A = Formular(Of TasteAnzeige_einprägen)()
        ' Selects the keying exercise "Geben_Einprägen" for the loop started by Button2.
        AllgemeineDaten.Akt_Geben = "Geben_Einprägen"
    End Sub

    ''' <summary>Shows Tasten as Prolog's keying button does and chooses the stand-in's port.</summary>
    Private Sub PortWählen()
        T.Visible = True
        ' Choosing the port opens it and shows Button2.
        T.ListBox1.SelectedItem = Port
    End Sub

    ''' <summary>
    ''' Runs the keying loop as Tasten's Button2 starts it, on this thread; Ablauf runs meanwhile on a
    ''' background thread once the loop polls, and the loop ends through ExitTasten.
    ''' </summary>
    Private Sub Üben(Ablauf As Action)
        PortWählen()
        ' Prolog's menu buttons end with Sende.k, which clears a cancel left by an earlier exercise.
        SoundOfSonder.AbbruchZeiger = False
        Dim Fehler As Exception = Nothing
        ' The current tone buffer: once the loop builds a new one it is polling, and the helper
        ' waits for that change plus 300 ms before keying.
        Dim Ton = TastenSound.dsBuffer
        Dim Läufer As New Thread(
            Sub()
                Try
                    Do While TastenSound.dsBuffer Is Ton : Thread.Sleep(10) : Loop
                    Thread.Sleep(300)
                    ' Exceptions are kept and rethrown on the test thread, since an assertion
                    ' failing on a background thread would not fail the test.
                    Ablauf()
                Catch ex As Exception
                    Fehler = ex
                Finally
                    ' Finally ends the loop through ExitTasten even if Ablauf fails, so
                    ' PerformClick can return.
                    Im(Sub() T.ExitTasten())
                End Try
            End Sub) With {.IsBackground = True}
        Läufer.Start()
        ' Blocks until the keying loop ends.
        T.Button2.PerformClick()
        ' Keeps pumping messages until the helper finishes, since its last Invoke of ExitTasten
        ' needs the forms' thread.
        Do While Läufer.IsAlive : Application.DoEvents() : Thread.Sleep(5) : Loop
        If Fehler IsNot Nothing Then Throw New Exception(Fehler.Message, Fehler)
    End Sub

    ''' <summary>Runs on the forms' thread (the loop's DoEvents) and waits for it.</summary>
    Private Sub Im(Aktion As Action)
        ' Invoke runs the action on the thread that created T and returns once it has run.
        T.Invoke(Aktion)
    End Sub

    ''' <summary>Keys "." 100 ms, "-" 300 ms, 100 ms apart, " " a letter gap of 300 ms; then 1 s up.</summary>
    Private Shared Sub Geben(Morse As String)
        For Each c In Morse
            ' A space sleeps 200 ms, which with the 100 ms after each element gives the 300 ms
            ' letter gap; "-.-" keys for 300+100+100+100+300+100 = 1000 ms, then 1 s up.
            If c = " "c Then Thread.Sleep(200) : Continue For
            Taste("1"c) : Thread.Sleep(If(c = "."c, 100, 300)) : Taste("0"c) : Thread.Sleep(100)
        Next
        Thread.Sleep(1000)
    End Sub

    Private Shared Sub Taste(Zustand As Char)
        Using f As New IO.FileStream(Environment.GetEnvironmentVariable("MOM_TASTE"), IO.FileMode.OpenOrCreate, IO.FileAccess.Write, IO.FileShare.ReadWrite)
            f.WriteByte(AscW(Zustand))
        End Using
    End Sub

    ''' <summary>Checks Box and clears every other character box.</summary>
    Private Sub Nur(Box As CheckBox)
        Box.Checked = True
        For n = 1 To 94
            Dim b = A.Controls.Find("CheckBox" & n, True)
            ' Boxes 37, 42 to 49 and 51 are left as they are; box 50 and all others except Box are
            ' cleared.
            If b.Length > 0 AndAlso n <> 37 AndAlso (n < 42 Or n = 50 Or n > 51) AndAlso b(0) IsNot Box Then CType(b(0), CheckBox).Checked = False
        Next
    End Sub

    ''' <summary>The characters of the groups shown, without the separators.</summary>
    Private Function Gruppen() As String
        ' Groups are shown in Label3 separated by " * ".
        Return A.Label3.Text.Replace(" * ", "")
    End Function

    Private Sub GruppenAus(Zeichen As String)
        ' Every shown character must be one of Zeichen; Label3's text is the failure message.
        Assert.True(Gruppen().All(Function(c) Zeichen.Contains(c)), A.Label3.Text)
    End Sub

    Private Shared Sub Schieben(Regler As TrackBar, Wert As Integer)
        Regler.Value = Wert
        ' Setting Value does not raise Scroll, so OnScroll is invoked to run the form's Scroll
        ' handling.
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Regler, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Tasten_listet_die_Ports_und_öffnet_den_gewählten()
        ' Clears the stored port and saves Tasten.ini, so showing the form opens no port by
        ' itself.
        T.RS232PortName = ""
        File.SchreibeINI_Tasten()
        T.Visible = True
        Assert.Equal(LeseLabelTexte(19), T.Label1.Text)
        Assert.Contains(Port, T.ListBox1.Items.Cast(Of String)())
        Assert.False(T.Button2.Visible)
        T.ListBox1.SelectedItem = Port
        Assert.True(T.SerialPort1.IsOpen)
        Assert.Equal(Port & " " & LeseLabelTexte(18), T.Label1.Text)
        Assert.True(T.Button2.Visible)
        ' ExitTasten must close the port.
        T.ExitTasten()
        Assert.False(T.SerialPort1.IsOpen)
        T.Visible = False
    End Sub

    <Fact>
    Public Sub Geben_von_K_zeigt_K_und_die_Handgeschwindigkeit()
        Üben(Sub() Geben("-.-"))
        ' One K keyed, then the 1 s pause in Geben closes the character.
        Assert.Equal("K * ", A.TextBox2.Text)
        ' The hand speed derived from the 100/300 ms timing must be 55 to 65, and Tasten must hold
        ' the same value.
        Assert.InRange(CInt(A.Label2.Text), 55, 65)
        Assert.Equal(CInt(A.Label2.Text), T.HandGeschwindigkeit)
    End Sub

    <Fact>
    Public Sub Erster_Punkt_nach_dem_Start_ist_ein_E_und_eine_lange_Pause_eine_Wortlücke()
        ' As at program start: no element keyed yet, the stored hand speed 60.
        Dim Modul = GetType(Tasten).Assembly.GetType("MasterOfMorse.TasteMitZweiDrähten_einprägen")
        ' Clears the decoder's last time and last element, as at program start.
        Modul.GetField("letzteZeit", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, 0.0)
        Modul.GetField("letztesBit", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, "")
        T.HandGeschwindigkeit = 60
        Üben(Sub()
                 Im(Sub()
                        ' Cleared on the forms' thread, so only the two dots keyed next are
                        ' checked.
                        A.TextBox2.Text = ""
                        AllgemeineDaten.Grafik_Zeile.Text = ""
                    End Sub)
                 Geben(".")
                 Geben(".")
             End Sub)
        Assert.Equal("E * E * ", A.TextBox2.Text)
        ' Each dot is drawn as "● ; ".
        Assert.Equal("● ; ● ; ", AllgemeineDaten.Grafik_Zeile.Text)
    End Sub

    <Fact>
    Public Sub Richtig_gegebene_Gruppe_zählt_spielt_fb_und_zeigt_Eule()
        Dim Zähler, Fortschritt As Integer
        Üben(Sub()
                 Im(Sub()
                        A.RadioButton1.Checked = True
                        ' With only CheckBox20 checked the groups are all T, as the check below
                        ' expects.
                        Nur(A.CheckBox20)
                        Zähler = CInt(A.Label4.Text) : Fortschritt = A.ProgressBar1.Value
                        ' The counters are set so that one correct group is expected to show
                        ' PictureBox1, hidden here first so its showing can be seen.
                        T.FB_Ein = "EIN" : T.EulenZähler = 49
                        A.PictureBox1.Visible = False
                    End Sub)
                 Assert.Equal("TTTTT * ", A.Label3.Text)
                 SpurLeeren()
                 ' Five T with letter gaps, one whole group.
                 Geben("- - - - -")
             End Sub)
        Assert.Equal(Zähler + 1, CInt(A.Label4.Text))
        Assert.Equal(Fortschritt + 1, A.ProgressBar1.Value)
        Assert.Equal("", A.TextBox2.Text)
        Assert.True(A.PictureBox1.Visible)
        ' The first two "!# " files played must begin "!# f" and "!# b".
        Assert.Equal({"!# f", "!# b"}, GespielteDateien().Where(Function(d) d.StartsWith("!# ")).Take(2).Select(Function(d) d.Substring(0, 4)))
    End Sub

    <Fact>
    Public Sub Zeichenwahl_Vorgaben_Alle_Keine_und_Gruppenzahl_ändern_die_Gruppen()
        Using m As New MeldungsBeantworter()
            Üben(Sub() Im(
                Sub()
                    ' Each preset box limits the groups to its own characters.
                    For Each v In {(A.CheckBox44, "TNDB6"), (A.CheckBox45, "EAWJ1"), (A.CheckBox47, "MOØISH5"), (A.CheckBox48, "RLYQKF"), (A.CheckBox51, "UV423")}
                        v.Item1.Checked = True
                        GruppenAus(v.Item2)
                    Next
                    A.RadioButton3.Checked = True
                    ' Three groups give three separators, so Split yields four parts.
                    Assert.Equal(3, Split(A.Label3.Text, " * ").Length - 1)
                    A.Button3.PerformClick()
                    A.Button4.PerformClick()
                    GruppenAus("234")
                    ' No message yet at this point.
                    Assert.Empty(m.Meldungen)
                    A.Button6.PerformClick()
                    A.CheckBox25.Checked = True
                    Assert.Equal("YYYYY * YYYYY * YYYYY * ", A.Label3.Text)
                    A.CheckBox1.Checked = True
                    A.CheckBox25.Checked = False
                    Assert.Equal("AAAAA * AAAAA * AAAAA * ", A.Label3.Text)
                    ' After Button5 only A, Ø and the digits 1 to 9 may appear, and at least one
                    ' character other than A.
                    A.Button5.PerformClick()
                    GruppenAus("AØ123456789")
                    Assert.NotEqual("", Gruppen().Replace("A", ""))
                    ' Back to RadioButton1, as other tests expect the form in that state.
                    A.RadioButton1.Checked = True
                End Sub))
            ' Exactly one message, text 50, shown by one of the steps after the empty check.
            Assert.Equal({LeseLabelTexte(50)}, m.Meldungen)
        End Using
    End Sub

    <Fact>
    Public Sub Gehörlesen_spielt_die_Gruppen_im_Tempo_der_Liste_und_verbirgt_sie_bis_CheckBox37()
        Dim Sichtbar As New List(Of Boolean)
        Üben(Sub() Im(Sub()
                          A.RadioButton3.Checked = True
                          Nur(A.CheckBox20)
                          A.CheckBox49.Checked = True
                          A.ListBox1.SelectedItem = "30"
                          ' While CheckBox49 is on, Label3 must be hidden and CheckBox37 visible;
                          ' checking CheckBox37 must show Label3 again.
                          Sichtbar.AddRange({A.Label3.Visible, A.CheckBox37.Visible})
                          SpurLeeren()
                          A.Button2.PerformClick()
                          A.CheckBox37.Checked = True
                          Sichtbar.Add(A.Label3.Visible)
                          A.CheckBox37.Checked = False
                          A.CheckBox49.Checked = False
                          A.RadioButton1.Checked = True
                      End Sub))
        Assert.Equal({False, True, True}, Sichtbar)
        Dim Spiele = SpurZeilen().Where(Function(z) z(1) = "Play").ToList()
        ' Three characters played, each a T file.
        Assert.Equal(3, Spiele.Count)
        Assert.All(Spiele, Sub(z) Assert.StartsWith("!# t", z(2)))
        ' 15 dits of 60 ms between the characters at the list's first entry (30).
        Assert.InRange(CDbl(Spiele(1)(0)) - CDbl(Spiele(0)(0)), 900, 1400)
    End Sub

    <Fact>
    Public Sub Tonhöhe_und_Lautstärke_bauen_den_Mithörton_und_die_Taste_schaltet_ihn()
        Dim Töne As New List(Of Object)
        Üben(Sub()
                 Im(Sub()
                        Schieben(A.TrackBar2, 1000)
                        ' A buffer is taken after each slider; NotSame shows the volume change
                        ' built a new one.
                        Töne.Add(TastenSound.dsBuffer)
                        Schieben(A.TrackBar3, -1000)
                        Töne.Add(TastenSound.dsBuffer)
                    End Sub)
                 SpurLeeren()
                 Geben("-")
             End Sub)
        Assert.Equal(1000, T.Tonhöhe)
        Assert.Equal(-1000, T.LautstärkeTasten)
        Assert.NotSame(Töne(0), Töne(1))
        ' One channel of the samples, as the buffer's format plays them, crosses zero twice per period.
        Dim Kanäle As Integer = TastenSound.wvFormat.Channels
        ' The frames counted are 22050 samples divided by the channel count; with one channel at
        ' 22050 samples per second that is 1 s, and 2000 sign changes give 1000 Hz.
        Dim Bilder = 22050 \ Kanäle
        Dim Wechsel = Enumerable.Range(1, Bilder - 1).Count(Function(i) Math.Sign(CInt(TastenSound.HilfsBuffer(i * Kanäle))) <> Math.Sign(CInt(TastenSound.HilfsBuffer((i - 1) * Kanäle))))
        Assert.InRange(Wechsel / 2 / (Bilder / TastenSound.wvFormat.SamplesPerSecond), 950, 1050)
        Dim Ton = SpurZeilen().Where(Function(z) z(2) = "tone").ToList()
        Assert.Equal({"Play", "Stop"}, Ton.Select(Function(z) z(1)))
        ' The side tone must play and stop once, 280 to 340 ms apart, for the 300 ms dash.
        Assert.InRange(CDbl(Ton(1)(0)) - CDbl(Ton(0)(0)), 280, 340)
    End Sub

    <Fact>
    Public Sub Tasten_ini_wird_gespeichert_und_bei_der_nächsten_Anzeige_gelesen()
        ' As Button1 does before it shows Prolog, whose first showing runs the integrity check.
        Üben(Sub() Im(Sub()
                          ' Saved inside the loop, while the port is still open and Tonhöhe is
                          ' 900.
                          Schieben(A.TrackBar2, 900)
                          File.SchreibeINI_Tasten()
                      End Sub))
        ' The port and pitch lines are stored with their quotes.
        Assert.Contains("""COM-Port=" & Port & """", IO.File.ReadAllLines("Tasten.ini"))
        Assert.Contains("""Tonhöhe=900""", IO.File.ReadAllLines("Tasten.ini"))
        ' With the name cleared, showing the form must read the port back from Tasten.ini and open
        ' it.
        T.RS232PortName = ""
        T.Visible = True
        Assert.Equal(Port, T.RS232PortName)
        Assert.True(T.SerialPort1.IsOpen)
        ' Closes the port and hides the form for the other tests.
        T.ExitTasten()
        T.Visible = False
    End Sub

End Class
