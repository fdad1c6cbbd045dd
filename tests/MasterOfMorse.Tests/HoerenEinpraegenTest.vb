''' <summary>
''' Exercises the listening form Hören_einprägen: loading a lesson and playing random groups made of
''' its characters, keeping the speed, group count, volume and CheckBox1 through writing and reading
''' the ini data, how the print preview lays out TextBox1, and the MP3 export both with and without
''' the lame encoder. The constructor shows the form with a chosen speed, three groups and CheckBox1
''' checked. Dispose clears CheckBox2 and hides the form, so no export setting carries into the next
''' test.
''' </summary>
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
            ' Loading Lektion 1 through Button1 may raise no message at all.
            Assert.Empty(m.Meldungen)
        End Using
        Assert.Equal("Lektion 1", F.Label63.Text)
        ' The lesson's characters are kept in lower case, in the order in which the file lists
        ' them.
        Assert.Equal("etanim", SoundOfSonder.LektionsZeichen)
        SpurLeeren()
        F.Button29.PerformClick()
        Dim Gruppen = F.TextBox1.Text.Split(" "c)
        Assert.Equal(3, Gruppen.Length)
        Assert.All(Gruppen, Sub(g) Assert.Matches("^[ETANIM]{5}$", g))
        ' Each played character is the file "!# x.dat" for its lower-case letter, in group order;
        ' "ETANI" starts with "!# e.dat".
        Assert.Equal(String.Concat(Gruppen).ToLower().Select(Function(c) "!# " & c & ".dat"), GespielteDateien())
    End Sub

    <Fact>
    Public Sub Geschwindigkeit_Gruppen_und_Lautstaerke_ueberstehen_Speichern_und_Lesen()
        F.RadioButton14.Checked = True
        ' GruppenPause is rounded to six places to absorb floating-point error; 0.864 is 2.4 ×
        ' ZeichenPause.
        Assert.Equal({6, 0.36, 0.864}, {SoundOfSonder.PunktAbstand, SoundOfSonder.ZeichenPause, Math.Round(SoundOfSonder.GruppenPause, 6)})
        ' The chosen speed button is marked in SignalMarker's colour.
        Assert.Equal(AllgemeineDaten.SignalMarker, F.RadioButton14.ForeColor)
        F.TextBox0.Text = "7"
        F.TrackBar1.Value = 3
        F.CheckBox1.Checked = False
        File.SchreibeINI_Daten()
        ' Every value is changed after saving, so only a correct read can restore the saved ones.
        F.RadioButton8.Checked = True
        F.TextBox0.Text = "2"
        F.TrackBar1.Value = 8
        F.CheckBox1.Checked = True
        File.LeseINI_Daten()
        F.LoadOrVisible()
        Assert.True(F.RadioButton14.Checked)
        ' A button that is not chosen goes back to the normal text colour.
        Assert.Equal(AllgemeineDaten.Farbe, F.RadioButton8.ForeColor)
        Assert.Equal({6, 0.36}, {SoundOfSonder.PunktAbstand, SoundOfSonder.ZeichenPause})
        ' The group count of 7 lands in both Fünfergruppen and Anzahl_der_Gruppen; the volume
        ' comes from TrackBar1.
        Assert.Equal({"7", "7", "3"}, {SoundOfSonder.Fünfergruppen, AllgemeineDaten.Anzahl_der_Gruppen, CStr(SoundOfSonder.LautStaerke)})
        Assert.False(F.CheckBox1.Checked)
    End Sub

    ''' <summary>
    ''' The print preview of TextBox1 in its own font: a blank is as wide as a character, and a
    ''' line break starts a new line. With a monospaced font, "l l l" spans as far as "WWWWW".
    ''' </summary>
    <Fact>
    Public Sub Drucken_setzt_Zeichen_Leerzeichen_und_Zeilen_in_der_Schrift_des_Textfelds()
        Dim Schrift = F.TextBox1.Font
        F.TextBox1.Font = New Font("DejaVu Sans Mono", 20)
        F.TextBox1.Text = "l l l" & vbCrLf & "WWWWW"
        ' The preview controller renders the page into an image instead of sending it to a
        ' printer.
        Dim Vorschau As New Printing.PreviewPrintController
        F.PrintDocument1.PrintController = Vorschau
        F.PrintDocument1.Print()
        F.TextBox1.Font = Schrift
        Dim Seite As New Bitmap(Vorschau.GetPreviewPageInfo()(0).Image)
        ' Each run of inked pixel rows is a line: its first and last inked column.
        Dim Zeilen As New List(Of (Links As Integer, Rechts As Integer))
        Dim Links = Integer.MaxValue, Rechts = -1
        For y = 0 To Seite.Height - 1
            ' Dark pixels, with brightness below 0.5, count as ink.
            Dim Spalten = Enumerable.Range(0, Seite.Width).Where(Function(x) Seite.GetPixel(x, y).GetBrightness() < 0.5).ToList()
            If Spalten.Count > 0 Then
                Links = Math.Min(Links, Spalten.First()) : Rechts = Math.Max(Rechts, Spalten.Last())
            ElseIf Rechts >= 0 Then
                ' The first blank row after inked rows closes a line and resets the bounds.
                Zeilen.Add((Links, Rechts)) : Links = Integer.MaxValue : Rechts = -1
            End If
        Next
        Assert.Equal(2, Zeilen.Count)
        Assert.InRange(Zeilen(0).Links - Zeilen(1).Links, -5, 5)
        ' In a monospaced font both lines span five cells, but the l glyphs fill less of their
        ' cells than the Ws do, so down to 85 % is allowed.
        Assert.InRange(Zeilen(0).Rechts - Zeilen(0).Links, (Zeilen(1).Rechts - Zeilen(1).Links) * 0.85, (Zeilen(1).Rechts - Zeilen(1).Links) * 1.05)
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
            ' After a successful export, no intermediate WAV file may remain.
            Assert.False(IO.File.Exists(IO.Path.ChangeExtension(Mp3, "wav")))
            ' Frames are counted: the two blanks between the three groups each add PunktAbstand 3
            ' × 6366.
            Dim Soll As Long = 2 * 3 * 6366
            For Each z In F.TextBox1.Text.Replace(" ", "").ToLower()
                ' A digit's sound file carries extra text after the digit in its name, so it is
                ' found by pattern.
                Dim Name = If(Char.IsDigit(z), IO.Directory.GetFiles("Daten", "!# " & z & " *.dat")(0), "Daten/!# " & z & ".dat")
                ' Each file adds its length minus a 46-byte header, at 4 bytes per frame, plus 3 ×
                ' 2654 frames of pause.
                Soll += (New IO.FileInfo(Name).Length - 46) \ 4 + 3 * 2654
            Next
            Dim Wav = IO.Path.Combine(IO.Path.GetTempPath(), "mom-decoded.wav")
            Process.Start("lame", "--quiet --decode """ & Mp3 & """ """ & Wav & """").WaitForExit()
            ' lame's decoded WAV has a 44-byte header, and its data is again counted at 4 bytes
            ' per frame.
            Dim Ist = (New IO.FileInfo(Wav).Length - 44) \ 4
            Assert.Equal(Soll, Ist)
        Next
        ' Zurück ends the recording: the menu's k is played again.
        Dim p = PrologOhneLoad()
        F.Button0.PerformClick()
        SpurLeeren()
        p.Button_Hören_Lernen.PerformClick()
        Assert.Equal({"!# k.dat"}, GespielteDateien())
        ' Leaving through Zurück also clears the export checkbox.
        Assert.False(F.CheckBox2.Checked)
    End Sub

    ''' <summary>
    ''' The error message ends with Application.Exit, which would close the test's forms: the forms
    ''' open then refuse that close.
    ''' </summary>
    <Fact>
    Public Sub MP3_Export_ohne_Encoder_meldet_den_Fehler_und_behaelt_die_WAV_Datei()
        SoundOfSonder.LektionLaden("LernFolgen/Lektion 6.txt")
        F.CheckBox2.Checked = True
        Dim Mp3 = IO.Path.Combine(IO.Path.GetTempPath(), "mom-ohne-lame.mp3")
        IO.File.Delete(IO.Path.ChangeExtension(Mp3, "wav"))
        ' Only a close caused by Application.Exit is cancelled.
        Dim Bleiben As FormClosingEventHandler = Sub(s, e) e.Cancel = e.CloseReason = CloseReason.ApplicationExitCall
        ' The forms open at this point are captured, so the same list can be unhooked later.
        Dim Offen = Application.OpenForms.Cast(Of Form)().ToList()
        Offen.ForEach(Sub(o) AddHandler o.FormClosing, Bleiben)
        ' Renaming lame.exe hides the encoder; Finally restores it even when an assertion fails.
        IO.File.Move("lame.exe", "lame.exe.weg")
        Try
            Using m As New MeldungsBeantworter(), d As New DateiDialog(Mp3)
                F.Button29.PerformClick()
                Assert.Single(m.Meldungen)
            End Using
        Finally
            IO.File.Move("lame.exe.weg", "lame.exe")
            Offen.ForEach(Sub(o) RemoveHandler o.FormClosing, Bleiben)
        End Try
        ' Without the encoder, the intermediate WAV must be kept.
        Assert.True(IO.File.Exists(IO.Path.ChangeExtension(Mp3, "wav")))
    End Sub

End Class
