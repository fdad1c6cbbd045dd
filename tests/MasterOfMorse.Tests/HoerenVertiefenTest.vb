''' <summary>
''' Tests the listening-deepening form Hören_Vertiefen by driving its one shared instance through
''' button clicks and reflection, while helper threads answer its message boxes and file dialogs. A
''' TextChanged handler, hooked once, records every text TextBox2 shows into Gezeigt. The
''' constructor clears that list and the sound trace before each test, so each assertion sees only
''' what that test caused. Played files are checked against the names the program's own DateiName
''' method gives for the shown texts.
''' </summary>
Public Class HoerenVertiefenTest

    ''' <summary>
    ''' Shared, so every test works on the same form instance and its state, such as ProgressBar1,
    ''' carries over; tests read such values before clicking.
    ''' </summary>
    Private Shared ReadOnly H As Hören_Vertiefen
    ''' <summary>Label1, TextBox1 and TextBox2 (tab-separated) each time TextBox2 shows a text.</summary>
    Private Shared ReadOnly Gezeigt As New List(Of String)
    ''' <summary>
    ''' Ende stands for Cancel, the answer that ends an exercise's question loop.
    ''' </summary>
    Private Const OK = DialogResult.OK, Ja = DialogResult.Yes, Nein = DialogResult.No, Ende = DialogResult.Cancel

    ''' <summary>
    ''' Vorbereiten runs before the form's default instance is first reached, so that instance is
    ''' created with the current directory and the trace variable already set.
    ''' </summary>
    Shared Sub New()
        Programm.Vorbereiten()
        H = Formular(Of Hören_Vertiefen)()
        ' Clearing TextBox2 to "" is not recorded; each entry is Label1, TextBox1 and TextBox2
        ' joined by tabs, so Split(vbTab)(0) gives the label text and (2) the TextBox2 text.
        AddHandler H.TextBox2.TextChanged, Sub() If H.TextBox2.Text <> "" Then Gezeigt.Add(H.Label1.Text & vbTab & H.TextBox1.Text & vbTab & H.TextBox2.Text)
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this reset runs before every test.
    ''' </summary>
    Public Sub New()
        H.Visible = True
        Gezeigt.Clear()
        SpurLeeren()
    End Sub

    ''' <summary>The sound files the program's own sound code takes for the characters of Texte.</summary>
    Private Shared Function Dateien(ParamArray Texte() As String) As List(Of String)
        ' A non-public static method of SoundOfSonder, reached by reflection so the expected names
        ' come from the program itself.
        Dim DateiName = GetType(Prolog).Assembly.GetType("MasterOfMorse.SoundOfSonder").GetMethod("DateiName", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim l As New List(Of String)
        For Each t In Texte
            ' The text and the position travel in one argument array handed to Invoke; the
            ' position runs from 0 while below Len(t), and an empty name adds no file.
            Dim a() As Object = {t, 0}
            Do While a(1) < Len(t)
                Dim n As String = DateiName.Invoke(Nothing, a)
                If n <> "" Then l.Add(n & ".dat")
                a(1) += 1
            Loop
        Next
        Return l
    End Function

    ''' <summary>
    ''' Turns label-text numbers into the expected message texts, in order, for comparison with what
    ''' MeldungsBeantworter captured.
    ''' </summary>
    Private Shared Function Meldungen(ParamArray Nummern() As Integer) As String()
        Return Nummern.Select(Function(n) LeseLabelTexte(n)).ToArray()
    End Function

    <Fact>
    Public Sub Listen_spielen_gezogene_Zeile_zeigen_Lösung_Nein_wiederholt_Ja_zieht_neu()
        ' The item must match exactly, leading spaces included.
        H.ListBox1.SelectedItem = "   150"
        H.RadioButton2.Checked = True
        Dim Balken = H.ProgressBar1.Value
        ' The answers go in order to messages 135 and 143: OK, then No (same line again), OK, Yes
        ' (a new line), OK, then Cancel ends; so three texts are shown and the first two are
        ' equal.
        Using m As New MeldungsBeantworter(OK, Nein, OK, Ja, OK, Ende)
            H.Button29.PerformClick()
            Assert.Equal(Meldungen(135, 143, 135, 143, 135, 143), m.Meldungen)
        End Using
        Assert.Equal(3, Gezeigt.Count)
        Assert.Equal(Gezeigt(0), Gezeigt(1))
        ' The bar is expected one step on, wrapping at 100: from 40 it must read 41, from 100 it
        ' must read 1.
        Assert.Equal((Balken Mod 100) + 1, H.ProgressBar1.Value)
        ' Skip(1) drops each list file's first line, so every shown text must be one of the data
        ' lines.
        Assert.All(Gezeigt, Sub(g) Assert.Contains(g, IO.File.ReadAllLines("Texte-Amateur/! Q-Gruppen.TXT").Skip(1)))
        ' The played files must match each shown Label1 text in order, the repeated line included.
        Assert.Equal(Dateien(Gezeigt.Select(Function(g) g.Split(vbTab)(0)).ToArray()), GespielteDateien())

        ' The other lists, each a line and Cancel; while paused Button29 starts nothing.
        For Each Fall In {(H.RadioButton1, "Abkürzungen", 133), (H.RadioButton4, "RENBENIX - 2 Zeichen", 148), (H.RadioButton9, "RENBENIX - 3 Zeichen", 148),
                          (H.RadioButton10, "RENBENIX - 4 Zeichen", 148), (H.RadioButton11, "RENBENIX - 5 Zeichen", 148), (H.RadioButton12, "RENBENIX - 6 Zeichen", 148)}
            ' Each case holds the list's radio button, the list file's name and the number of the
            ' message it shows first.
            Fall.Item1.Checked = True
            Gezeigt.Clear()
            SpurLeeren()
            ' Only two answers: OK for the list's message and Cancel for question 143; the second
            ' Button29 click must start nothing, which Single below checks.
            Using m As New MeldungsBeantworter(OK, Ende)
                H.Button28.PerformClick()
                H.Button29.PerformClick()
                H.Button28.PerformClick()
                H.Button29.PerformClick()
                Assert.Equal(Meldungen(Fall.Item3, 143), m.Meldungen)
            End Using
            Assert.Contains(Gezeigt.Single(), IO.File.ReadAllLines("Texte-Amateur/! " & Fall.Item2 & ".TXT").Skip(1))
            Assert.Equal(Dateien(Gezeigt(0).Split(vbTab)(0)), GespielteDateien())
        Next
    End Sub

    <Fact>
    Public Sub Liste_mit_einer_Zeile_meldet_den_Lesefehler_und_die_nächste_Liste_liest_sich()
        ' A list file with a single line, which the loader must refuse with Nothing and one
        ' message.
        IO.File.WriteAllText("Texte-Amateur/! Eine Zeile.TXT", "QRL" & vbCrLf)
        Using m As New MeldungsBeantworter()
            Assert.Null(H.ZufallSatzAbkürzungenLaden("Eine Zeile"))
            ' A proper list loaded right after still yields one of its lines, so the failed load
            ' leaves nothing that breaks the next read.
            Assert.Contains(H.ZufallSatzAbkürzungenLaden("Q-Gruppen"), IO.File.ReadAllLines("Texte-Amateur/! Q-Gruppen.TXT"))
            ' Exactly one message across both loads.
            Assert.Single(m.Meldungen)
        End Using
        IO.File.Delete("Texte-Amateur/! Eine Zeile.TXT")
    End Sub

    <Fact>
    Public Sub Hilfe_zeigt_sich_über_dem_Auswahlknopf_und_verschwindet()
        ' Raises Control's protected OnMouseHover or OnMouseLeave on RadioButton2, as a real
        ' pointer would.
        Dim Maus = Sub(n As String) GetType(Control).GetMethod("OnMouse" & n, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(H.RadioButton2, {EventArgs.Empty})
        Dim F = Formular(Of Form3)()
        Maus("Hover")
        Assert.True(F.Visible)
        ' The help text is label text 152 after a line break, and the window title is text 210.
        Assert.Equal(vbNewLine & LeseLabelTexte(152), F.TextBox1.Text)
        Assert.Equal(LeseLabelTexte(210), F.Text)
        Maus("Leave")
        Assert.False(F.Visible)
    End Sub

    <Fact>
    Public Sub Amateurtexte_spielen_und_zeigen_eine_ganze_Datei()
        H.ListBox1.SelectedItem = "Random"
        H.RadioButton3.Checked = True
        ' A whole text takes a minute: the sound stops after six characters.
        Call New Thread(Sub()
                            ' Polls the trace every 20 ms; playback may go past six files before
                            ' it stops, so the check below compares only the played prefix.
                            Do Until GespielteDateien().Count >= 6
                                Thread.Sleep(20)
                            Loop
                            AbbruchZeiger = True
                        End Sub) With {.IsBackground = True}.Start()
        Using m As New MeldungsBeantworter(OK, Ende)
            H.Button29.PerformClick()
            Assert.Equal(Meldungen(137, 143), m.Meldungen)
        End Using
        ' The first text shown is the file's name, which must be IXVETRO- followed by 00 to 59.
        Dim Name = Gezeigt(0).Split(vbTab)(2)
        Assert.Matches("^IXVETRO-[0-5][0-9]$", Name)
        ' The expected text is the file's lines joined by spaces with one trailing space, shown
        ' last with Label1 and TextBox1 empty.
        Dim Text = String.Join(" ", IO.File.ReadAllLines("Texte-Amateur/" & Name & ".txt")) & " "
        Assert.Equal(vbTab & vbTab & Text, Gezeigt.Last())
        Dim Gespielt = GespielteDateien()
        ' Take cuts the expected files to the count actually played.
        Assert.Equal(Dateien(Text).Take(Gespielt.Count), Gespielt)
    End Sub

    <Fact>
    Public Sub EigeneTexte_spielt_die_gewählte_Datei_Zeile_für_Zeile()
        Dim Datei = IO.Path.Combine(IO.Path.GetTempPath(), "Eigener Text.txt")
        Dim Zeilen = {"de dl1abc", "Grüße, 73"}
        IO.File.WriteAllLines(Datei, Zeilen)
        H.ListBox1.SelectedItem = "   150"
        H.RadioButton13.Checked = True
        ' Expected two steps on, wrapping at 99: from 40 the bar must read 42, from 99 it must
        ' read 2.
        Dim Balken = H.ProgressBar1.Value Mod 99
        ' DateiDialog types the path into the dialog and presses its open button.
        Using New DateiDialog(Datei)
            H.Button29.PerformClick()
        End Using
        Assert.Equal(IO.Path.GetDirectoryName(Datei), Akt_EigeneTextDatei_Pfad)
        Assert.Equal("Eigener Text.txt", Akt_EigeneTextDatei_FileName)
        Assert.Equal(Balken + 2, H.ProgressBar1.Value)
        ' First "k", then the characters of each line in file order.
        Assert.Equal(Dateien("k", Zeilen(0), Zeilen(1)), GespielteDateien())

        ' No file chosen, or a name that is no .txt: a question mark, and the chosen file stays.
        SpurLeeren()
        ' Nothing makes DateiDialog press Cancel.
        Using New DateiDialog(Nothing)
            H.Button29.PerformClick()
        End Using
        H.OpenFileDialog11.FileName = IO.Path.ChangeExtension(Datei, "dat")
        ' Raises FileDialog's protected OnFileOk as if the .dat name were confirmed, so the
        ' program's FileOk handling runs without the dialog showing.
        GetType(FileDialog).GetMethod("OnFileOk", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(H.OpenFileDialog11, {New ComponentModel.CancelEventArgs})
        Assert.Equal("Eigener Text.txt", Akt_EigeneTextDatei_FileName)
        ' After both attempts the trace must equal the files for "??".
        Assert.Equal(Dateien("??"), GespielteDateien())
    End Sub

End Class
