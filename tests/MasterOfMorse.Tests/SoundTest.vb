Public Class SoundTest

    Public Sub New()
        Programm.Vorbereiten()
        SoundOfSonder.AbbruchZeiger = False
        AllgemeineDaten.Akt_MP3_speichern = False
        SpurLeeren()
    End Sub

    Private Shared Function Dauer(Datei As String) As Double
        ' Data length after a 46-byte header, divided by 176400 bytes per second: a file of 17686
        ' bytes lasts 17640 / 176400 = 0.1 s.
        Return (New IO.FileInfo("Daten/" & Datei).Length - 46) / 176400.0
    End Function

    ''' <summary>The silence after each played file up to the next Play, in seconds.</summary>
    Private Shared Function Lücken() As List(Of Double)
        Dim z = SpurZeilen().Where(Function(s) s(1) = "Play").ToList()
        ' Gap i is the time from Play i to Play i+1, in ms divided by 1000, minus the length of
        ' file i; n plays give n - 1 gaps.
        Return Enumerable.Range(0, z.Count - 1).Select(Function(i) (CDbl(z(i + 1)(0)) - CDbl(z(i)(0))) / 1000 - Dauer(z(i)(2))).ToList()
    End Function

    Private Shared Sub Etwa(Soll As Double, Ist As Double)
        ' Allows 10 ms early and 120 ms late.
        Assert.InRange(Ist, Soll - 0.01, Soll + 0.12)
    End Sub

    <Fact>
    Public Sub Sende_spielt_Zeichen_mit_Pausen_Lautstärke_und_Abbruch()
        ' Volume at half of the trackbar's maximum; every trace line must then carry -602 in its
        ' volume column.
        SoundOfSonder.LautStaerke = Formular(Of Hören_einprägen)().TrackBar1.Maximum / 2
        Sende.send("Et e")
        Assert.Equal({"!# e.dat", "!# t.dat", "!# e.dat"}, GespielteDateien())
        Assert.All(SpurZeilen(), Sub(z) Assert.Equal("-602", z(3)))
        Dim l = Lücken()
        Etwa(0.2, l(0))
        Etwa(0.8, l(1))

        SpurLeeren()
        ' Cancels after 400 ms from a pool thread; between one and three of the ten characters may
        ' play before it takes effect.
        Task.Delay(400).ContinueWith(Sub(t) SoundOfSonder.AbbruchZeiger = True)
        Sende.send("eeeeeeeeee")
        Assert.InRange(GespielteDateien().Count, 1, 3)
    End Sub

    <Fact>
    Public Sub WoerterAusgabe_Betriebszeichen_Gruppenzeichen_Null_und_Pausen()
        SoundOfSonder.ZeichenPause = 0.12
        SoundOfSonder.GruppenPause = 0.288
        SoundOfSonder.WoerterAusgabe("#*Ø e")
        Assert.Equal({"!# [BT].dat", "!# 0 Null.dat", "!# e.dat"}, GespielteDateien())
        Dim l = Lücken()
        Etwa(0.12, l(0))
        ' The word gap is the character pause plus the group pause: 0.12 + 0.288 = 0.408 s.
        Etwa(0.408, l(1))
    End Sub

    <Fact>
    Public Sub MorseZeichenErstellen_Tempo_und_Betriebszeichen()
        SoundOfSonder.BpM_perHand = True
        ' Each case pairs a list entry, leading spaces included, with the expected PunktAbstand;
        ' GruppenPause is 0.06 × PunktAbstand × 2.4, e.g. 3 gives 0.432.
        For Each f In {({"     50", 8}), ({"     90", 3}), ({"   100", 2}), ({"   150", 1})}
            SoundOfSonder.BpM = f(0)
            SoundOfSonder.MorseZeichenErstellen("")
            Assert.Equal(CDbl(f(1)), SoundOfSonder.PunktAbstand)
            Assert.Equal(0.06 * f(1) * 2.4, SoundOfSonder.GruppenPause, 6)
        Next
        SoundOfSonder.BpM_perHand = False
        SoundOfSonder.MorseZeichenErstellen("[ar]ß")
        ' Without a hand-set tempo, PunktAbstand must be one of these steps.
        Assert.Contains(SoundOfSonder.PunktAbstand, {8.0, 6, 5, 4, 3, 2, 1})
        Assert.Equal({"!# [AR].dat", "!# ß.dat"}, GespielteDateien())
        Assert.Equal("Abc [kn] xyØ", SoundOfSonder.MorseTextBereinigen("Ab*c [kn] [xy]~Ø!"))
    End Sub

    <Fact>
    Public Sub LektionLaden_liest_Zeichen_ohne_Kommentare()
        Dim Datei = IO.Path.GetTempFileName()
        IO.File.WriteAllText(Datei, "# Lektion" & vbLf & "ab c" & vbLf & "[ar]ß" & vbLf)
        SoundOfSonder.LektionLaden(Datei)
        ' The comment line and the spaces are dropped, and "[ar]" becomes the single character µ.
        Assert.Equal("abcµß", SoundOfSonder.LektionsZeichen)
        IO.File.Delete(Datei)
    End Sub

    <Fact>
    Public Sub MP3_nimmt_Dateien_und_Pausen_auf_statt_zu_spielen()
        AllgemeineDaten.Akt_MP3_speichern = True
        SoundOfSonder.PunktAbstand = 2
        ' Plays once if needed, so Data exists and Vorher is a length.
        If WAVtoMP3.Data Is Nothing Then SoundOfSonder.WoerterAusgabe("e")
        Dim Vorher = WAVtoMP3.Data.Length
        SoundOfSonder.WoerterAusgabe("e t")
        AllgemeineDaten.Akt_MP3_speichern = False
        Dim Modul = GetType(Prolog).Assembly.GetType("MasterOfMorse.WAVtoMP3")
        Dim Länge = Function(n As String) CType(Modul.GetField(n, BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Byte()).Length
        Dim Ton = Function(d As String) New IO.FileInfo("Daten/" & d).Length - 46
        Assert.Empty(SpurZeilen())
        ' Expected growth: both tone files without their 46-byte headers, plus four character
        ' pauses and two group pauses; the empty trace shows nothing was played.
        Assert.Equal(Vorher + Ton("!# e.dat") + Ton("!# t.dat") + 4 * Länge("Zeichen_Pause") + 2 * Länge("Gruppen_Pause"), WAVtoMP3.Data.Length)
    End Sub

End Class
