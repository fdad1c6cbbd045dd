' Keying practice "Geben vertiefen" and the keyer test, with the Morse key stand-in
' (stubs/morsetaste: LD_PRELOAD, MOM_TASTE and MOM_TASTE_PORT set for the test host).

Public Class GebenVertiefenTest
    Implements IDisposable

    Private ReadOnly T As Tasten
    Private ReadOnly V As TasteAnzeige_vertiefen

    Public Sub New()
        Programm.Vorbereiten()
        T = Formular(Of Tasten)()
        V = Formular(Of TasteAnzeige_vertiefen)()
        AllgemeineDaten.Akt_Geben = "Geben_Vertiefen"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        V.Visible = False
        AllgemeineDaten.TasteAnzeigeVertiefen_aktiv = False
    End Sub

    ''' <summary>
    ''' Opens the stand-in's port, shows the form and runs the keying loop on this thread as Tasten's
    ''' Button2 does; Morse ("." 100 ms, "-" 300 ms, " " a word gap) is keyed from a background thread,
    ''' which then stops the loop.
    ''' </summary>
    Private Sub Geben(Morse As String)
        TastenSound.Open_RS232_Port(Environment.GetEnvironmentVariable("MOM_TASTE_PORT"))
        V.Visible = True
        T.Tasten_Stop = False
        ' The tone buffer is captured before the loop starts, so the keying thread can tell when
        ' the loop has built its own.
        Dim Ton = TastenSound.dsBuffer
        Dim Läufer As New Thread(
            Sub()
                ' Keying starts only once dsBuffer refers to another object than the captured one,
                ' and then after 300 ms more, so no element is keyed before the loop can sense it.
                Do While TastenSound.dsBuffer Is Ton : Thread.Sleep(10) : Loop
                Thread.Sleep(300)
                For Each c In Morse
                    ' A blank adds 1000 ms to the 100 ms gap that followed the previous element,
                    ' giving a word gap of 1100 ms.
                    If c = " "c Then Thread.Sleep(1000) : Continue For
                    ' Key down and key up are written as "1" and "0" to the file named by
                    ' MOM_TASTE; 100 ms and 300 ms are a dit and a dah at 60 BpM (6000 / 60 = 100
                    ' ms).
                    Taste("1") : Thread.Sleep(If(c = "."c, 100, 300)) : Taste("0") : Thread.Sleep(100)
                Next
                ' The final second lets the loop see the closing word gap before Tasten_Stop ends
                ' it.
                Thread.Sleep(1000)
                T.Tasten_Stop = True
            End Sub) With {.IsBackground = True}
        Läufer.Start()
        ' Schleife blocks this thread until the keying thread sets Tasten_Stop; Join then waits
        ' for that thread to finish.
        TasteMitZweiDrähten_vertiefen.Schleife()
        Läufer.Join()
        T.ExitTasten()
    End Sub

    Private Shared Sub Taste(Zustand As String)
        IO.File.WriteAllText(Environment.GetEnvironmentVariable("MOM_TASTE"), Zustand)
    End Sub

    Private Shared Sub Schieben(Regler As TrackBar, Wert As Integer)
        Regler.Value = Wert
        ' Setting Value alone does not raise Scroll, so the protected OnScroll is invoked by
        ' reflection to run the form's Scroll handler as a drag would.
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Regler, {EventArgs.Empty})
    End Sub

    Private Sub Betriebszeichen_klicken()
        ' The protected OnClick is invoked by reflection so that the checkbox's Click handler
        ' runs.
        GetType(CheckBox).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(V.CheckBox_Betriebszeichen, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Freies_Geben_steht_in_TextBox1_mit_Handgeschwindigkeit()
        AllgemeineDaten.Betriebszeichen_anzeigen = False
        ' The speed reference adapts from the first elements on, so only the second word is sure.
        Geben("-.- -.- .-.-. ")
        Assert.EndsWith(" K + ", V.TextBox1.Text)
        ' Label2 shows the measured hand speed; 100 ms dits lie near 60 BpM, and the range allows
        ' for timing jitter.
        Assert.InRange(CInt(V.Label2.Text), 50, 70)
        Assert.Equal(CInt(V.Label2.Text), T.HandGeschwindigkeit)
    End Sub

    <Fact>
    Public Sub Betriebszeichen_werden_ein_und_ausgeblendet()
        AllgemeineDaten.Betriebszeichen_anzeigen = False
        V.Visible = True
        V.TextBox1.Text = "K + = ("
        Betriebszeichen_klicken()
        Assert.True(AllgemeineDaten.Betriebszeichen_anzeigen)
        ' Shown as procedural signs, + = ( become [AR] [BT] [KN], and each blank becomes " * ".
        Assert.Equal("K * [AR] * [BT] * [KN]", V.TextBox1.Text)
        Betriebszeichen_klicken()
        Assert.False(AllgemeineDaten.Betriebszeichen_anzeigen)
        ' Toggling back must restore the text exactly as it was typed.
        Assert.Equal("K + = (", V.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub Button2_leert_und_Regler_stellen_Tasten_und_Mithörton()
        V.Visible = True
        V.TextBox1.Text = "K "
        V.Button2.PerformClick()
        Assert.Equal("", V.TextBox1.Text)
        Schieben(V.TrackBar1, 45)
        Assert.Equal(45, T.KeyerGeschwindigkeit)
        Assert.Equal("45", V.Label2.Text)
        Dim Ton = TastenSound.dsBuffer
        Schieben(V.TrackBar2, 900)
        Assert.Equal(900, T.Tonhöhe)
        ' A change of pitch must build a new tone buffer rather than reuse the old one.
        Assert.NotSame(Ton, TastenSound.dsBuffer)
        ' The second sample of a 900 Hz sine at 44100 Hz with amplitude 10000 is 10000 ×
        ' sin(0.1282), about 1279.
        Assert.Equal(CShort(10000 * Math.Sin(2 * Math.PI * 900 / 44100)), TastenSound.HilfsBuffer(1))
        Schieben(V.TrackBar3, -1500)
        Assert.Equal(-1500, T.LautstärkeTasten)
        Assert.Equal(-1500, TastenSound.dsBuffer.Volume)
    End Sub

    <Fact>
    Public Sub Button3_zeigt_die_Gebevorlage_in_der_Druckvorschau()
        V.Visible = True
        V.Button3.PerformClick()
        Dim Vorschau = Application.OpenForms.OfType(Of PrintPreviewDialog)().Single()
        Dim Dokument = Vorschau.Document
        Vorschau.Close()
        ' GanzeSeite is private, so it is read by reflection: ten lines, each of five groups of
        ' five characters, every group followed by a tab.
        Dim Seite = CStr(GetType(TasteAnzeige_vertiefen).GetField("GanzeSeite", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(V))
        Dim Zeilen = Seite.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(10, Zeilen.Length)
        Assert.All(Zeilen, Sub(z) Assert.Matches("^([A-Z1-9Ø.?,/]{5}\t){5}$", z))
        ' The page the document draws (no printer here to preview it): ink in each of the ten lines of groups, none below.
        Using Bild As New Bitmap(1200, 1000), g = Graphics.FromImage(Bild)
            g.Clear(Color.White)
            ' The test assumes the page draws its lines from y = 50 in steps of this line height.
            Dim Höhe = New Font("Microsoft Sans Serif", 24).GetHeight(g)
            ' HasMorePages starts True, so the later assertion of False proves the handler cleared
            ' it and the template fits on one page.
            Dim Seite1 As New Printing.PrintPageEventArgs(g, Rectangle.Empty, Rectangle.Empty, Nothing) With {.HasMorePages = True}
            GetType(Printing.PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Dokument, {Seite1})
            Assert.False(Seite1.HasMorePages)
            ' A row range has ink when any pixel in columns 170 to 1119 has a red value below 128.
            Dim Tinte = Function(y0 As Integer, y1 As Integer) Enumerable.Range(y0, y1 - y0).Any(Function(y) Enumerable.Range(170, 950).Any(Function(x) Bild.GetPixel(x, y).R < 128))
            For z = 0 To 9
                Assert.True(Tinte(CInt(50 + z * Höhe), CInt(50 + (z + 1) * Höhe)), "Zeile " & z)
            Next
            ' No ink may appear from the eleventh line height on, which leaves one line of slack
            ' below the ten lines of groups.
            Assert.False(Tinte(CInt(50 + 11 * Höhe), 1000))
        End Using
    End Sub

    <Fact>
    Public Sub Button1_speichert_Tasten_ini_und_zeigt_Prolog()
        Dim p = PrologOhneLoad()
        V.Visible = True
        Schieben(V.TrackBar2, 1000)
        V.Button1.PerformClick()
        ' Tasten.ini keeps each setting as a quoted line, so the whole line must read
        ' "Tonhöhe=1000".
        Assert.Contains("""Tonhöhe=1000""", IO.File.ReadAllLines("Tasten.ini"))
        Assert.True(p.Visible)
        Assert.False(V.Visible)
        ' Decoding in "Geben einprägen" shows procedural signs again.
        Assert.False(AllgemeineDaten.TasteAnzeigeVertiefen_aktiv)
        p.Visible = False
    End Sub

    <Fact>
    Public Sub Keyertest_gibt_PARIS_im_Tempo_des_Reglers()
        Dim A = Formular(Of TasteAnzeige_einprägen)()
        TastenSound.TonErzeugen()
        ' At 50 BpM a dit lasts 6000 / 50 = 120 ms.
        Schieben(A.TrackBar1, 50)
        Dim Während As Boolean
        ' Sampled 500 ms after the start, Test must still be set, because PARIS at 120 ms per dit
        ' lasts several seconds.
        Dim Beobachter As New Thread(Sub()
                                         Thread.Sleep(500)
                                         Während = TasteKeyerImPC_einprägen.Test
                                     End Sub)
        SpurLeeren()
        Beobachter.Start()
        ' Button7_Click is private and is invoked by reflection; it returns only after PARIS is
        ' keyed, so Test must be clear afterwards.
        GetType(TasteAnzeige_einprägen).GetMethod("Button7_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(A, {A.Button7, EventArgs.Empty})
        Beobachter.Join()
        Assert.True(Während)
        Assert.False(TasteKeyerImPC_einprägen.Test)
        ' At 50 BpM a dit lasts 120 ms: PARIS is .--. .- .-. .. ... , 43 dits from first tone to last.
        Dim Spur = SpurZeilen().Where(Function(z) z(2) = "tone").Select(Function(z) CDbl(z(0))).ToList()
        ' PARIS has 14 elements, each leaving one Play and one Stop from the tone buffer: 28
        ' lines.
        Assert.Equal(28, Spur.Count)
        ' Each Play–Stop pair divided by 120 ms gives the element length in dits: P 1 3 3 1, A 1
        ' 3, R 1 3 1, I 1 1, S 1 1 1.
        Dim Längen = Enumerable.Range(0, 14).Select(Function(i) Math.Round((Spur(2 * i + 1) - Spur(2 * i)) / 120)).ToArray()
        Assert.Equal({1.0, 3, 3, 1, 1, 3, 1, 3, 1, 1, 1, 1, 1, 1}, Längen)
        ' 43 dits: P 11 + gap 3 + A 5 + 3 + R 7 + 3 + I 3 + 3 + S 5; the range allows for timer
        ' slack.
        Assert.InRange((Spur(27) - Spur(0)) / 120, 42.5, 44)
    End Sub

End Class
