Public Class HoerenEinpraegenTest
    Implements IDisposable

    Private ReadOnly F As Hören_einprägen

    Public Sub New()
        Programm.Vorbereiten()
        F = Formular(Of Hören_einprägen)()
        F.Show()
        F.RadioButton17.Checked = True ' 90 BpM: short pauses
        F.TextBox0.Text = "3"
        F.CheckBox1.Checked = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        F.CheckBox2.Checked = False
        F.Hide()
    End Sub

    <Fact>
    Public Sub Lektion_waehlen_und_Start_spielt_die_Gruppen_aus_ihren_Zeichen()
        Using m As New MeldungsBeantworter(), d As New DateiDialog(IO.Path.GetFullPath("LernFolgen/Lektion 1.txt"))
            F.Button1.PerformClick()
            Assert.Empty(m.Meldungen)
        End Using
        Assert.Equal("Lektion 1", F.Label63.Text)
        Assert.Equal("etanim", SoundOfSonder.LektionsZeichen)
        SpurLeeren()
        F.Button29.PerformClick()
        Dim Gruppen = F.TextBox1.Text.Split(" "c)
        Assert.Equal(3, Gruppen.Length)
        Assert.All(Gruppen, Sub(g) Assert.Matches("^[ETANIM]{5}$", g))
        Assert.Equal(String.Concat(Gruppen).ToLower().Select(Function(c) "!# " & c & ".dat"), GespielteDateien())
    End Sub

    <Fact>
    Public Sub Geschwindigkeit_Gruppen_und_Lautstaerke_ueberstehen_Speichern_und_Lesen()
        F.RadioButton14.Checked = True
        Assert.Equal({6, 0.36, 0.864}, {SoundOfSonder.PunktAbstand, SoundOfSonder.ZeichenPause, Math.Round(SoundOfSonder.GruppenPause, 6)})
        Assert.Equal(AllgemeineDaten.SignalMarker, F.RadioButton14.ForeColor)
        F.TextBox0.Text = "7"
        F.TrackBar1.Value = 3
        F.CheckBox1.Checked = False
        File.SchreibeINI_Daten()
        F.RadioButton8.Checked = True
        F.TextBox0.Text = "2"
        F.TrackBar1.Value = 8
        F.CheckBox1.Checked = True
        File.LeseINI_Daten()
        F.LoadOrVisible()
        Assert.True(F.RadioButton14.Checked)
        Assert.Equal(AllgemeineDaten.Farbe, F.RadioButton8.ForeColor)
        Assert.Equal({6, 0.36}, {SoundOfSonder.PunktAbstand, SoundOfSonder.ZeichenPause})
        Assert.Equal({"7", "7", "3"}, {SoundOfSonder.Fünfergruppen, AllgemeineDaten.Anzahl_der_Gruppen, CStr(SoundOfSonder.LautStaerke)})
        Assert.False(F.CheckBox1.Checked)
    End Sub

    ''' <summary>
    ''' Two exports in one run: each MP3, decoded, is as long as the played sound files plus the
    ''' pauses WAVtoMP3 adds (PunktAbstand × 2654 frames after each character, × 6366 at a blank).
    ''' </summary>
    <Fact>
    Public Sub MP3_Export_ist_so_lang_wie_Zeichen_und_Pausen()
        SoundOfSonder.LektionLaden("LernFolgen/Lektion 6.txt")
        F.CheckBox2.Checked = True
        Dim Mp3 = IO.Path.Combine(IO.Path.GetTempPath(), "mom-test.mp3")
        For Lauf = 1 To 2
            IO.File.Delete(Mp3)
            Using m As New MeldungsBeantworter(), d As New DateiDialog(Mp3)
                F.Button29.PerformClick()
                Assert.Empty(m.Meldungen)
            End Using
            Assert.False(IO.File.Exists(IO.Path.ChangeExtension(Mp3, "wav")))
            Dim Soll As Long = 2 * 3 * 6366
            For Each z In F.TextBox1.Text.Replace(" ", "").ToLower()
                Dim Name = If(Char.IsDigit(z), IO.Directory.GetFiles("Daten", "!# " & z & " *.dat")(0), "Daten/!# " & z & ".dat")
                Soll += (New IO.FileInfo(Name).Length - 46) \ 4 + 3 * 2654
            Next
            Dim Wav = IO.Path.Combine(IO.Path.GetTempPath(), "mom-decoded.wav")
            Process.Start("lame", "--quiet --decode """ & Mp3 & """ """ & Wav & """").WaitForExit()
            Dim Ist = (New IO.FileInfo(Wav).Length - 44) \ 4
            Assert.Equal(Soll, Ist)
        Next
        ' Zurück ends the recording: the menu's k is played again.
        Dim p = PrologOhneLoad()
        F.Button0.PerformClick()
        SpurLeeren()
        p.Button_Hören_Lernen.PerformClick()
        Assert.Equal({"!# k.dat"}, GespielteDateien())
        Assert.False(F.CheckBox2.Checked)
    End Sub

End Class
