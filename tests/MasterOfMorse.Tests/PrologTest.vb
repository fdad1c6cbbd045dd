Public Class PrologTest

    ''' <summary>
    ''' Runs before every test; Vorbereiten does its work only on the first call.
    ''' </summary>
    Public Sub New()
        Programm.Vorbereiten()
    End Sub

    <Fact>
    Public Sub LoadOrVisible_zeigt_Texte_der_Sprache_und_Version()
        ' The language is written to the INI file first, and LoadOrVisible must then show the
        ' English label texts.
        AllgemeineDaten.Sprache = "Englisch"
        File.SchreibeINI_Daten()
        Dim p = Formular(Of Prolog)()
        p.LoadOrVisible()
        Assert.Equal(File.LeseLabelTexte(26), p.Text)
        Assert.Equal(File.LeseLabelTexte(7), p.Button_Hören_Lernen.Text)
        Assert.NotEqual("", p.Button_Ende.Text)
        ' Label50 must begin with the version number followed by " vom ".
        Assert.StartsWith("Version: " & File.V_Nr & " vom ", p.Label50.Text)
    End Sub

    Private Shared Sub Handler(f As Object, Name As String, Optional e As EventArgs = Nothing)
        ' Calls a non-public instance handler with (f, e), using EventArgs.Empty when no e is
        ' given.
        f.GetType().GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, If(e, EventArgs.Empty)})
    End Sub

    <Fact>
    Public Sub Flaggen_wechseln_Sprache_Texte_und_INI()
        Dim p = Formular(Of Prolog)()
        For Each Fall In {("PictureBox2_Click", "Englisch"), ("PictureBox1_Click", "Deutsch")}
            Handler(p, Fall.Item1)
            Assert.Equal(Fall.Item2, AllgemeineDaten.Sprache)
            ' The INI file holds each entry inside double quotes.
            Assert.Contains("""Sprache=" & Fall.Item2 & """", IO.File.ReadAllLines("MasterOfMorse.ini"))
            Assert.Equal(File.LeseLabelTexte(26), p.Text)
            Assert.Equal(File.LeseLabelTexte(10), p.Button_Ende.Text)
        Next
    End Sub

    <Fact>
    Public Sub Copyright_zeigt_Text_54()
        Dim p = Formular(Of Prolog)()
        Using m As New MeldungsBeantworter()
            Handler(p, "Button1_Click")
            Handler(p, "TextBox9_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            ' Both the button and a left click on TextBox9 must show text 54.
            Assert.Equal({File.LeseLabelTexte(54), File.LeseLabelTexte(54)}, m.Meldungen)
        End Using
    End Sub

    ' Answers the ColorDialog the click opens (within 3 s): sets its colour and closes it with the given result.
    Private Shared Sub FarbDialog(Dialog As ColorDialog, Wert As Color, Antwort As DialogResult, Klick As Action)
        ' Polls 100 times every 30 ms, about 3 s, and answers the first visible DialogForm on that
        ' form's own thread, then stops; Klick blocks the test thread while the modal dialog is
        ' open, and Join waits for the helper.
        Dim Läufer As New Thread(
            Sub()
                For i = 1 To 100
                    Thread.Sleep(30)
                    For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
                        If f.GetType().Name = "DialogForm" AndAlso f.Visible Then
                            f.BeginInvoke(Sub()
                                              ' The colour is set before the result, so it is
                                              ' already in place when the dialog closes.
                                              Dialog.Color = Wert
                                              f.DialogResult = Antwort
                                          End Sub)
                            Return
                        End If
                    Next
                Next
            End Sub) With {.IsBackground = True}
        Läufer.Start()
        Klick()
        Läufer.Join()
    End Sub

    <Fact>
    Public Sub FarbEinstellung_speichert_Farbe_und_Prolog_liest_sie()
        ' Load is unhooked now, before Button5 shows Prolog below.
        Dim p = PrologOhneLoad()
        Dim f = Formular(Of FarbEinstellung)()
        f.Visible = True
        Assert.Equal(File.LeseLabelTexte(201), f.Button1.Text)
        Dim Gewählt = Color.FromArgb(255, 10, 20, 30)
        FarbDialog(f.ColorDialog1, Gewählt, DialogResult.OK, Sub() f.Button1.PerformClick())
        Assert.Equal(Gewählt.ToArgb(), AllgemeineDaten.Hintergrund.ToArgb())
        Assert.Equal(Gewählt.ToArgb(), f.BackColor.ToArgb())
        ' A cancelled dialog must leave the stored colour unchanged.
        FarbDialog(f.ColorDialog1, Color.Red, DialogResult.Cancel, Sub() f.Button1.PerformClick())
        Assert.Equal(Gewählt.ToArgb(), AllgemeineDaten.Hintergrund.ToArgb())

        f.Button5.PerformClick()
        Assert.False(f.Visible)
        Assert.True(p.Visible)
        Assert.Equal(Gewählt.ToArgb(), p.BackColor.ToArgb())
        ' Overwriting the colour and reading the INI back proves it was written to the file.
        AllgemeineDaten.Hintergrund = Color.White
        File.LeseINI_Daten()
        Assert.Equal(Gewählt.ToArgb(), AllgemeineDaten.Hintergrund.ToArgb())
        ' Hidden again, since the default instance is shared by the other tests.
        p.Visible = False
    End Sub

End Class
