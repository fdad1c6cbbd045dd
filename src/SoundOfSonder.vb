Module SoundOfSonder

    ''' <summary>
    ''' The program folder: the current directory, as MasterControlProgramm and WAVtoMP3 take it.
    ''' </summary>
    Public AktPfad As String = My.Computer.FileSystem.CurrentDirectory

    Public AbbruchZeiger As Boolean = False

    Public DitZeit As Double = 0.06
    Public PunktAbstand As Double = 8
    Public ZeichenPause As Double = DitZeit * PunktAbstand
    Public GruppenPause As Double = DitZeit * PunktAbstand * 2.4

    Public LautStaerke As Integer = 5
    Public INI_Datei As String = ""
    Public VariableWortLaenge As Boolean = False
    Public Fünfergruppen As String = "10"
    ''' <summary>The characters of the loaded lesson, procedural signs as their one-character codes.</summary>
    Public LektionsZeichen As String = ""

    Public BpM As String = ""
    Public BpM_perHand As Boolean = False

    Private Geraet As Microsoft.DirectX.DirectSound.Device
    Private Puffer As Microsoft.DirectX.DirectSound.SecondaryBuffer
    Private ReadOnly Zufall As New Random

    Private ReadOnly Ziffern() As String = {"0 Null", "1 Eins", "2 Zwei", "3 Drei", "4 Vier", "5 Fünf", "6 Sechs", "7 Sieben", "8 Acht", "9 Neun"}
    Private Const Satzzeichen As String = """'@:?(),-+./;=_"
    Private ReadOnly SatzzeichenDateien() As String = {"AnführungsZeichen", "Apostroph", "AtZeichen", "DoppelPunkt", "FrageZeichen", "KlammerAuf", "KlammerZu", "Komma", "MinusZeichen", "PlusZeichen", "Punkt", "SchrägStrich", "StrichPunkt", "TrennStrich", "UnterStrich"}
    Private Const Betriebszeichen As String = "[AR][AS][BK][BT][CL][CQ][HH][KA][KN][SK]"
    ' Speeds as File.Analyse_INI_Daten lists them (PunktAbstand 15 … 3), then 100 and 120 (2 and 1).
    Private ReadOnly Tempi() As Double = {30, 32.5, 35, 37.5, 40, 42.5, 45, 50, 55, 60, 70, 80, 90, 100, 120}

    Public Sub Play(ByVal Name As String)
        On Error GoTo L0
        If AllgemeineDaten.Akt_MP3_speichern Then
            WAVtoMP3.Add_WaveToArray(Name)
            Exit Sub
        End If
        If Geraet Is Nothing Then Geraet = New Microsoft.DirectX.DirectSound.Device : Geraet.SetCooperativeLevel(Prolog, Microsoft.DirectX.DirectSound.CooperativeLevel.Normal)
        Puffer = New Microsoft.DirectX.DirectSound.SecondaryBuffer(AktPfad & "\Daten\" & Name & ".dat", Geraet)
        ' LautStaerke 0 … Hören_einprägen.TrackBar1.Maximum scales the amplitude linearly: volume in
        ' hundredths of dB = 2000·log10(LautStaerke / Maximum), so half is −602 and 0 is −10000 (silent).
        Puffer.Volume = Math.Max(-10000, 2000 * Math.Log10(LautStaerke / Hören_einprägen.TrackBar1.Maximum))
        Puffer.Play(0, Microsoft.DirectX.DirectSound.BufferPlayFlags.Default)
        Do While Puffer.Status.Playing
            _Wait(0.002)
        Loop
        Exit Sub
L0:
        Prolog.MsgCancel("SoundOfSonder.Play")
    End Sub

    Public Sub _Wait(ByVal Sekunden As Double)
        Dim Uhr As Stopwatch = Stopwatch.StartNew
        Do While Uhr.Elapsed.TotalSeconds < Sekunden
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub

    Public Sub TonausgabeBeginnen()
        AbbruchZeiger = False
    End Sub

    Public Sub TonausgabeBeenden()
        AbbruchZeiger = True
        If Puffer IsNot Nothing Then Puffer.Stop()
    End Sub

    ''' <summary>
    ''' Plays a text whose procedural signs are one-character codes (µ % &amp; # &lt; &gt; | ° ! ß, as
    ''' TasteAnzeige_einprägen.Umwandeln_der_Zeichen makes them).
    ''' </summary>
    Public Sub WoerterAusgabe(ByVal Text As String)
        Ausgabe(File.BetriebsZeichenCoder(Text))
    End Sub

    ''' <summary>
    ''' Plays a text of Hören_Vertiefen ([AR] … [SK] signs) at the speed chosen there: BpM, or a
    ''' speed drawn from its list.
    ''' </summary>
    Public Sub MorseZeichenErstellen(ByVal Text As String)
        Dim Tempo As String = BpM
        If Not BpM_perHand Then Tempo = Hören_Vertiefen.ListBox1.Items(Zufall.Next(1, Hören_Vertiefen.ListBox1.Items.Count))
        PunktAbstand = 16 - Tempi.Count(Function(t) t <= Val(Tempo))
        ZeichenPause = DitZeit * PunktAbstand
        GruppenPause = ZeichenPause * 2.4
        Ausgabe(Text)
    End Sub

    ''' <summary>The text without the characters that have no sound file; blanks and [..] signs stay.</summary>
    Public Function MorseTextBereinigen(ByVal Text As String) As String
        Dim i, j As Integer
        MorseTextBereinigen = ""
        Do While i < Len(Text)
            j = i
            If Text(i) = " " OrElse DateiName(Text, j) <> "" Then MorseTextBereinigen &= Text.Substring(i, j - i + 1)
            i = j + 1
        Loop
    End Function

    Public Sub LektionLaden(ByVal Datei As String)
        Dim Zeile As String = File.ReadSatz(Datei)
        LektionsZeichen = ""
        Do Until Zeile = "EOF"
            LektionsZeichen &= File.BetriebsZeichenDecoder(Zeile)
            Zeile = File.ReadSatz(Datei)
        Loop
    End Sub

    ''' <summary>
    ''' Each character by its sound file and ZeichenPause after it, GruppenPause at a blank; with
    ''' Akt_MP3_speichern the pauses are recorded (PunktAbstand units) instead of waited.
    ''' </summary>
    Private Sub Ausgabe(ByVal Text As String)
        Dim i As Integer
        Dim Name As String
        Do While i < Len(Text)
            If AbbruchZeiger Then Exit Sub
            Name = If(Text(i) = " ", "", DateiName(Text, i))
            If Name <> "" Then Play(Name)
            If Text(i) = " " Or Name <> "" Then
                If Not AllgemeineDaten.Akt_MP3_speichern Then
                    _Wait(If(Name = "", GruppenPause, ZeichenPause))
                ElseIf Name = "" Then
                    WAVtoMP3.Add_GruppenpauseToArray(PunktAbstand)
                Else
                    WAVtoMP3.Add_ZeichenPauseToArray(PunktAbstand)
                End If
            End If
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' The sound file of the character, or of the [..] sign, at position i of Text ("" if it has
    ''' none); i then stands on the sign's last character.
    ''' </summary>
    Private Function DateiName(ByVal Text As String, ByRef i As Integer) As String
        Dim z As Char = Char.ToLowerInvariant(Text(i))
        If z = "[" And i + 3 < Len(Text) Then
            If Betriebszeichen.Contains(Text.Substring(i, 4).ToUpper) Then
                i += 3
                Return "!# " & Text.Substring(i - 3, 4).ToUpper
            End If
        End If
        If Text(i) = "Ø" Then z = "0"
        If (z >= "a" And z <= "z") Or "äöüß".Contains(z) Then Return "!# " & z
        If z >= "0" And z <= "9" Then Return "!# " & Ziffern(AscW(z) - 48)
        If Satzzeichen.Contains(z) Then Return "!## " & SatzzeichenDateien(Satzzeichen.IndexOf(z))
        Return ""
    End Function

End Module
