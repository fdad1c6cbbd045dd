' Reads and writes the program's settings files and prepares text for Morse practice. Settings are
' saved with WriteLine, which wraps each "key=value" line in double quotes. They are read back
' line by line by the LeseINI routines, whose Analyse routines pull each value out with
' SchlüsselWortSuchen and push it into shared settings, the Tasten and SoundOfSonder modules and
' the Hören_einprägen form. Lesson lines come from ReadSatz, which strips blanks and turns single
' procedure-signal characters into bracketed tokens; BetriebsZeichenDecoder reverses that. Text
' files become one lower-case string with "§" between words, which TextZufälligUmstellen shuffles
' through the shared TextArray. Version must run before any Schreibe routine, or the header's
' version fields stay empty.
Imports MasterOfMorse.AllgemeineDaten
Imports System.IO
Imports System.Drawing


Module File
    ''' <summary>
    ''' Version text built by Version as two two-digit parts, e.g. "03.07"; it is written into the
    ''' header of every settings file.
    ''' </summary>
    Public V_Nr As String
    ''' <summary>
    ''' First ten characters of the executable's last-write time as text, set by Version and written
    ''' next to V_Nr in the settings headers.
    ''' </summary>
    Public V_Date As String
    ''' <summary>
    ''' Word cells used by TextZufälligUmstellen; cells are filled from index 0 and set back to
    ''' Nothing as they are drawn. The array only grows, so cells beyond the current text stay
    ''' Nothing from earlier runs.
    ''' </summary>
    Public TextArray() As String = New String() {"§"}

    ''' <summary>
    ''' Builds V_Nr from the assembly's major and minor version, padding each to two digits, and
    ''' V_Date from the file time of MasterOfMorse.exe in SoundOfSonder.AktPfad.
    ''' </summary>
    Public Sub Version() ' Versionsnummer
        Dim HQ_Version = My.Application.Info.Version.Major

        ' Major 3 has length 1 and becomes "03", major 12 stays "12"; the minor part below is
        ' padded the same way, so 3.7 gives "03.07".
        If Len(HQ_Version.ToString) < 2 Then
            V_Nr = "0" & My.Application.Info.Version.Major.ToString
        Else : V_Nr = My.Application.Info.Version.Major.ToString
        End If
        V_Nr = V_Nr & "."
        If Len(My.Application.Info.Version.Minor.ToString) < 2 Then
            V_Nr = V_Nr & "0" & My.Application.Info.Version.Minor.ToString
        Else : V_Nr = V_Nr & My.Application.Info.Version.Minor.ToString
        End If
        ' FileDateTime returns a Date whose text form follows the current culture, so the ten
        ' characters kept depend on that culture's date pattern.
        V_Date = Mid(FileDateTime(SoundOfSonder.AktPfad & "\MasterOfMorse.exe"), 1, 10)
    End Sub
    ''' <summary>
    ''' Copies the sentence character by character, leaving out every character in the list below;
    ''' blanks and "§" are kept, while "[" and "]" are removed. For example, "a[b] c!" gives "ab c".
    ''' </summary>
    Public Function StringOhneZeichen(ByVal strSatz As String) As String
        Dim intz As Integer
        Dim chrzw As Char
        Dim blnGut As Boolean
        StringOhneZeichen = ""
        For intz = 0 To Len(strSatz) - 1
            blnGut = True
            ' Each character is checked against the whole list; one match is enough to drop it.
            For Each chrzw In {"!"c, "$"c, """"c, "%"c, "&"c, "{"c, "}"c, "["c, "]"c, "\"c, "*"c, "~"c, "#"c, "ä"c, "ü"c, "ö"c}
                If chrzw = strSatz.Chars(intz) Then blnGut = False
            Next
            If blnGut Then StringOhneZeichen += strSatz.Chars(intz)
        Next
    End Function
    ''' <summary>
    ''' Same scan as StringOhneZeichen, but the list also drops blanks and "§" and keeps "[" and
    ''' "]", so "a[b] c!" gives "a[b]c".
    ''' </summary>
    Public Function StringOhneBlankUndZeichen(ByVal strSatz As String) As String
        Dim intz As Integer
        Dim chrzw As Char
        Dim blnGut As Boolean
        StringOhneBlankUndZeichen = ""
        For intz = 0 To Len(strSatz) - 1
            blnGut = True
            For Each chrzw In {" "c, "!"c, "§"c, "$"c, """"c, "%"c, "&"c, "{"c, "}"c, "\"c, "*"c, "~"c, "#"c, "ä"c, "ü"c, "ö"c}
                If chrzw = strSatz.Chars(intz) Then blnGut = False
            Next
            If blnGut Then StringOhneBlankUndZeichen += strSatz.Chars(intz)
        Next
    End Function
    ''' <summary>
    ''' Turns bracketed procedure-signal tokens back into the single characters that
    ''' BetriebsZeichenCoder produces, e.g. "CQ[AR]" gives "CQµ". All other characters are copied
    ''' unchanged.
    ''' </summary>
    Public Function BetriebsZeichenDecoder(ByVal Satz As String) As String
        Dim strBuchstabe As String = ""
        Dim intZ As Integer

        BetriebsZeichenDecoder = ""
        For intZ = 0 To Len(Satz) - 1
            If Satz.Chars(intZ) = "[" And intZ + 3 < Len(Satz) Then
                ' A "[" starts a four-character token such as "[AR]"; letters match regardless of
                ' case. A "[" among the last three characters is kept as it is.
                strBuchstabe = Satz.Chars(intZ) & Satz.Chars(intZ + 1) & Satz.Chars(intZ + 2) & Satz.Chars(intZ + 3)
                strBuchstabe = strBuchstabe.ToUpper

                Select Case strBuchstabe
                    Case "[AR]"
                        BetriebsZeichenDecoder += "µ"
                    Case "[AS]"
                        BetriebsZeichenDecoder += "%"
                    Case "[BK]"
                        BetriebsZeichenDecoder += "&"
                    Case "[BT]"
                        BetriebsZeichenDecoder += "#"
                    Case "[CL]"
                        BetriebsZeichenDecoder += "<"
                    Case "[CQ]"
                        BetriebsZeichenDecoder += ">"
                    Case "[HH]"
                        BetriebsZeichenDecoder += "|"
                    Case "[KA]"
                        BetriebsZeichenDecoder += "°"
                    Case "[KN]"
                        BetriebsZeichenDecoder += "!"
                    Case "[SK]"
                        BetriebsZeichenDecoder += "ß"

                    ' An unknown token such as "[XY]" shows message 110 and discards the whole
                    ' result, so the caller gets an empty string rather than a partial text.
                    Case Else
                        Prolog.MsgInfo("File.BetriebsZeichenDecoder", 110)
                        Return ""
                End Select

                ' The For loop's Next adds one more, so the scan resumes after the closing "]". In
                ' "[AR]K", index 0 is decoded, intZ becomes 3, and the next pass reads "K" at
                ' index 4.
                intZ = intZ + 3
            Else : BetriebsZeichenDecoder += Satz.Chars(intZ)
            End If
        Next
        Return BetriebsZeichenDecoder
    End Function
    ''' <summary>
    ''' Replaces each of the ten procedure-signal characters with its four-character token, e.g.
    ''' "CQµ" becomes "CQ[AR]"; every other character passes through. BetriebsZeichenDecoder maps
    ''' each token back, including lower-case ones, which this function then writes in upper case.
    ''' </summary>
    Public Function BetriebsZeichenCoder(ByVal Satz As String) As String
        Dim intz As Integer

        BetriebsZeichenCoder = ""
        For intz = 0 To Len(Satz) - 1

            Select Case Satz.Chars(intz)
                Case "µ"
                    BetriebsZeichenCoder += "[AR]"
                Case "%"
                    BetriebsZeichenCoder += "[AS]"
                Case "&"
                    BetriebsZeichenCoder += "[BK]"
                Case "#"
                    BetriebsZeichenCoder += "[BT]"
                Case "<"
                    BetriebsZeichenCoder += "[CL]"
                Case ">"
                    BetriebsZeichenCoder += "[CQ]"
                Case "|"
                    BetriebsZeichenCoder += "[HH]"
                Case "°"
                    BetriebsZeichenCoder += "[KA]"
                Case "!"
                    BetriebsZeichenCoder += "[KN]"
                Case "ß"
                    BetriebsZeichenCoder += "[SK]"

                Case Else
                    BetriebsZeichenCoder += Satz.Chars(intz)
            End Select

        Next
        Return BetriebsZeichenCoder
    End Function
    ''' <summary>
    ''' Removes all blanks from a lesson line. It returns "EOT" for an empty line or one starting
    ''' with "#", which ReadSatz uses to skip it. A line of blanks only gives an empty string, not
    ''' "EOT".
    ''' </summary>
    Public Function OhneBlanks(ByVal Satz As String) As String
        Dim intZ As Integer

        OhneBlanks = ""
        If Satz = Nothing Or Satz = "" Then Return "EOT"
        ' "#" is tested on the raw line, before BetriebsZeichenCoder would turn a leading "#" into
        ' "[BT]".
        If Satz.Chars(0) = "#" Then Return "EOT"
        For intZ = 0 To Len(Satz) - 1
            If Not (Satz.Chars(intZ) = " " Or Satz.Chars(intZ) = "") Then OhneBlanks += Satz.Chars(intZ)
        Next
        Return OhneBlanks
    End Function
    ''' <summary>
    ''' Returns the next usable lesson line of FileName, or "EOF" once the file is exhausted, after
    ''' which the next call starts again at the top. File number 1 is kept open between calls, and
    ''' LeseLabelTexte also uses number 1, so the two must not overlap.
    ''' </summary>
    Public Function ReadSatz(ByVal FileName As String) As String
        ' File number 1 stays open when a line is returned, so the next call fails in FileOpen
        ' with error 55 (57 under Mono) and resumes reading at L0 where the last call stopped. Each call thus
        ' yields the next usable line.
        On Error GoTo L1
        FileOpen(1, FileName, OpenMode.Input)
L0:
        Do While Not EOF(1)
            ReadSatz = LineInput(1)
            ' Blanks are removed before coding, so comment lines starting with "#" and empty lines
            ' come back as "EOT" and the loop reads on.
            ReadSatz = OhneBlanks(ReadSatz)
            ReadSatz = BetriebsZeichenCoder(ReadSatz)
            If Not ReadSatz = "EOT" Then Exit Function
        Loop
        FileClose(1)
        Return "EOF"

L1:
        ' 62 (input past end of file) and 76 (path not found) both end the pass: the file is
        ' closed and "EOF" is returned as if the file had run out.
        If Err().Number = 62 Or Err().Number = 76 Then
            FileClose(1)
            Return "EOF"
        End If
        If Err().Number = 55 Or Err().Number = 57 Then GoTo L0

        Prolog.MsgCancel("File.ReadSatz - " & vbCrLf & Err().Number & vbCrLf & Err().Description)
    End Function
    ''' <summary>
    ''' Lower-cases the text and replaces each blank with "§", e.g. "CQ DE" gives "cq§de". Empty or
    ''' Nothing input gives "".
    ''' </summary>
    Public Function TextLeerzeichenAlsParagraph(ByVal Satz As String) As String
        Dim intPos As Integer
        On Error GoTo L0
        If Satz = Nothing Or Satz = "" Then Return ""

        Satz = LCase(Satz)
        TextLeerzeichenAlsParagraph = ""
        For intPos = 0 To Len(Satz) - 1
            If Satz.Chars(intPos) = " " Then
                TextLeerzeichenAlsParagraph += "§"
            Else : TextLeerzeichenAlsParagraph += Satz.Chars(intPos)
            End If
        Next
        Exit Function
L0:
        Prolog.MsgCancel("File.TextLeerzeichenAlsParagraph")
    End Function
    ''' <summary>
    ''' Reads a whole text file through file number 2 and returns it as one lower-case string with
    ''' "§" between words and at each line end. For lines "Ab" and "c d" it builds "Ab c d ", which
    ''' becomes "ab§c§d§".
    ''' </summary>
    Public Function TextDateiLesen(ByVal FileName As String) As String

        On Error GoTo L0
        TextDateiLesen = ""
        FileOpen(2, FileName, OpenMode.Input)

        Do While Not EOF(2)
            ' The blank added after each line keeps the last word of one line apart from the first
            ' word of the next, and becomes a "§" like any other blank.
            TextDateiLesen = TextDateiLesen & LineInput(2) & " "
        Loop
        FileClose(2)
        TextDateiLesen = TextLeerzeichenAlsParagraph(TextDateiLesen)
        Exit Function

L0:
        Prolog.MsgCancel("File.TextDateiLesen")
    End Function
    ''' <summary>
    ''' Rewrites MasterOfMorse.ini in the program folder from the current settings. WriteLine puts
    ''' each string in double quotes, and SchlüsselWortSuchen depends on those quotes when the file
    ''' is read back by LeseINI_Daten.
    ''' </summary>
    Public Sub SchreibeINI_Daten()
        On Error GoTo L0
        FileOpen(3, SoundOfSonder.AktPfad & "\MasterOfMorse.ini", OpenMode.Output)

        ' Header lines start with "#"; once quoted, "#" is the second character, which
        ' SchlüsselWortSuchen treats as a line to ignore.
        WriteLine(3, "# ")
        WriteLine(3, "# INI-Datei des Programms  Master of Morse")
        WriteLine(3, "# ")
        WriteLine(3, "#  Version: " & V_Nr & " vom " & V_Date)
        WriteLine(3, "# ")
        WriteLine(3, "# Diese Datei wird vom Programm verwaltet!")
        WriteLine(3, "# Bitte nicht ändern!")
        WriteLine(3, "# ")

        WriteLine(3, "Sprache=" & Sprache)
        ' Colours are stored as signed ARGB integers; Analyse_INI_Daten rebuilds them with
        ' Color.FromArgb.
        WriteLine(3, "Hintergrund=" & Hintergrund.ToArgb())
        WriteLine(3, "Schriftfarbe=" & Farbe.ToArgb())
        WriteLine(3, "Signal=" & SignalFarbe.ToArgb())
        WriteLine(3, "Marker=" & SignalMarker.ToArgb())
        WriteLine(3, "Geschwindigkeit=" & Geschwindigkeit)

        WriteLine(3, "LernFolgen=" & SoundOfSonder.INI_Datei)
        WriteLine(3, "Anzahl der Gruppen=" & Anzahl_der_Gruppen)
        ' The stored flag is the inverse of VariableWortLaenge, and Analyse_INI_Daten inverts it
        ' again when reading.
        If SoundOfSonder.VariableWortLaenge Then
            WriteLine(3, "5er Gruppen aktiv=False")
        Else : WriteLine(3, "5er Gruppen aktiv=True")
        End If
        WriteLine(3, "Lautstärke=" & SoundOfSonder.LautStaerke)
        WriteLine(3, "EigeneDateiPfad=" & Akt_EigeneTextDatei_Pfad)
        If Betriebszeichen_anzeigen Then
            WriteLine(3, "Betriebszeichen anzeigen=True")
        Else : WriteLine(3, "Betriebszeichen anzeigen=False")
        End If
        FileClose(3)
        Exit Sub
L0:
        Prolog.MsgCancel("File.SchreibeINI_Daten")
    End Sub
    ''' <summary>
    ''' Writes the key settings from the Tasten module to Tasten.ini in the same quoted "key=value"
    ''' form; LeseINI_Tasten and Analyse_Taste read it back.
    ''' </summary>
    Public Sub SchreibeINI_Tasten()
        On Error GoTo L0
        FileOpen(5, SoundOfSonder.AktPfad & "\Tasten.ini", OpenMode.Output)

        WriteLine(5, "# ")
        WriteLine(5, "# INI-Datei des Programms  Master of Morse")
        WriteLine(5, "# ")
        WriteLine(5, "#  Version: " & V_Nr & " vom " & V_Date)
        WriteLine(5, "# ")
        WriteLine(5, "# Diese Datei wird vom Programm verwaltet!")
        WriteLine(5, "# Bitte nicht ändern!")
        WriteLine(5, "# ")

        WriteLine(5, "COM-Port=" & Tasten.RS232PortName)
        WriteLine(5, "Paddle=" & Tasten.Paddle)
        WriteLine(5, "CTS=" & Tasten.CTS)
        ' Tonhöhe is also written to Time.ini, so both files carry the same key.
        WriteLine(5, "Tonhöhe=" & Tasten.Tonhöhe)


        FileClose(5)
        Exit Sub
L0:
        Prolog.MsgCancel("File.SchreibeINI_Tasten")
    End Sub
    ''' <summary>
    ''' Writes timing, display and character-set settings from the Tasten module to Time.ini;
    ''' LeseINI_Time and Analyse_Time read them back.
    ''' </summary>
    Public Sub SchreibeINI_Time()
        On Error GoTo L0
        FileOpen(5, SoundOfSonder.AktPfad & "\Time.ini", OpenMode.Output)

        WriteLine(5, "# ")
        WriteLine(5, "# INI-Datei des Programms  Master of Morse")
        WriteLine(5, "# ")
        WriteLine(5, "#  Version: " & V_Nr & " vom " & V_Date)
        WriteLine(5, "# ")
        WriteLine(5, "# Diese Datei wird vom Programm verwaltet!")
        WriteLine(5, "# Bitte nicht ändern!")
        WriteLine(5, "# ")

        WriteLine(5, "DahZeit=" & Tasten.DahTime)
        WriteLine(5, "Anz_MerkZeichen=" & Tasten.Anz_MerkZeichen)
        WriteLine(5, "Gruppen_Zahl=" & Tasten.Gruppen_Zahl)
        WriteLine(5, "FB_EIN=" & Tasten.FB_Ein)
        WriteLine(5, "Ton_EIN=" & Tasten.Ton_Ein)
        WriteLine(5, "RX_EIN=" & Tasten.RX_Ein)
        WriteLine(5, "Grafik=" & Tasten.Grafik)
        WriteLine(5, "Tonhöhe=" & Tasten.Tonhöhe)
        ' The key text must stay exactly as Analyse_Time searches for it, or the value is no
        ' longer read back.
        WriteLine(5, "LautsträrkeTasten=" & Tasten.LautstärkeTasten)

        WriteLine(5, "Keyer_Geschwindigkeit=" & Tasten.KeyerGeschwindigkeit)
        WriteLine(5, "Hand_Geschwindigkeit=" & Tasten.HandGeschwindigkeit)

        WriteLine(5, "Buchstaben=" & Tasten.Buchstaben)
        WriteLine(5, "Ziffern=" & Tasten.Ziffern)
        WriteLine(5, "Sonderzeichen=" & Tasten.ZeichenSonder)
        WriteLine(5, "Betriebszeichen=" & Tasten.BetriebsZeichen)


        FileClose(5)
        Exit Sub
L0:
        Prolog.MsgCancel("File.SchreibeINI_Time")
    End Sub
    ''' <summary>
    ''' Takes one raw, quoted line from a settings file and returns the value after the key
    ''' SuchText, or "" if the key does not match or the value is empty. For the line
    ''' "Sprache=Deutsch" wrapped in quotes (17 characters) and key "Sprache=" (8), it returns
    ''' "Deutsch".
    ''' </summary>
    Public Function SchlüsselWortSuchen(ByVal SuchText As String, ByVal Satz As String) As String
        On Error GoTo L0

        SchlüsselWortSuchen = ""
        ' The first character is the opening quote, so position 2 is where the text starts. Lines
        ' with "#" there are header comments, and a line holding only the key has an empty value.
        If Satz = "" OrElse Satz = Nothing OrElse Mid(Satz, 2, 1) = "#" OrElse SuchText = Mid(Satz, 2, Len(Satz) - 2) Then Return ""

        ' Mid from Len(SuchText) + 2 skips the quote and the key. In the example, Mid from 10
        ' gives "Deutsch" plus the closing quote, which the next line cuts off. The match is a
        ' prefix test from position 2, so "Geschwindigkeit=" does not match
        ' "Keyer_Geschwindigkeit=...".
        If Mid(Satz, 2, Len(SuchText)) = SuchText Then
            SchlüsselWortSuchen = Mid(Satz, Len(SuchText) + 2, Len(Satz))
            SchlüsselWortSuchen = Mid(SchlüsselWortSuchen, 1, Len(SchlüsselWortSuchen) - 1)
        End If
        Exit Function
L0:
        Prolog.MsgCancel("File.SchlüsselWortSuchen")
    End Function
    ''' <summary>
    ''' Returns the file name without folder and extension, e.g. "C:\Kurs\Lektion1.txt" gives
    ''' "Lektion1". The name is cut at the last "." and then after the last "\" or "/".
    ''' </summary>
    Public Function Datei_Ohne_Pfad(ByVal strPfadDateiName As String) As String
        Dim Aktposition As Integer
        Dim Dateiname As String
        Aktposition = Len(strPfadDateiName)
        Do While Aktposition >= 1
            If Mid(strPfadDateiName, Aktposition, 1) = "." Then
                Exit Do
            End If
            Aktposition = Aktposition - 1
        Loop
        ' Without a dot the whole name is kept.
        Dateiname = Mid(strPfadDateiName, 1, If(Aktposition = 0, Len(strPfadDateiName), Aktposition - 1))
        Aktposition = Len(Dateiname)
        Do While Aktposition >= 1
            If Mid(Dateiname, Aktposition, 1) = "\" Or Mid(Dateiname, Aktposition, 1) = "/" Then
                Exit Do
            End If
            Aktposition = Aktposition - 1
        Loop
        Datei_Ohne_Pfad = Mid(Dateiname, Aktposition + 1, Len(Dateiname) - Aktposition)
    End Function
    Public Sub ZeichenPauseStellen(ByVal Pause As Double)


    End Sub
    ''' <summary>
    ''' Handles one line of MasterOfMorse.ini and is called once per line. Every key is tested
    ''' against the line, and only the one that matches changes a setting, so keys may appear in any
    ''' order and missing keys leave current values unchanged.
    ''' </summary>
    Public Sub Analyse_INI_Daten(ByVal Text As String)
        On Error GoTo L0

        If SchlüsselWortSuchen("Sprache=", Text) <> "" Then Sprache = SchlüsselWortSuchen("Sprache=", Text)
        If SchlüsselWortSuchen("Hintergrund=", Text) <> "" Then Hintergrund = Color.FromArgb(SchlüsselWortSuchen("Hintergrund=", Text))
        If SchlüsselWortSuchen("Schriftfarbe=", Text) <> "" Then Farbe = Color.FromArgb(SchlüsselWortSuchen("Schriftfarbe=", Text))
        If SchlüsselWortSuchen("Signal=", Text) <> "" Then SignalFarbe = Color.FromArgb(SchlüsselWortSuchen("Signal=", Text))
        If SchlüsselWortSuchen("Marker=", Text) <> "" Then SignalMarker = Color.FromArgb(SchlüsselWortSuchen("Marker=", Text))
        If SchlüsselWortSuchen("Geschwindigkeit=", Text) <> "" Then
            ' "n. def." is treated as no stored speed and leaves the current speed untouched.
            If SchlüsselWortSuchen("Geschwindigkeit=", Text) <> "n. def." Then
                Dim dblZeichenTempo As Double = CDbl(SchlüsselWortSuchen("Geschwindigkeit=", Text))
                ' Only the listed values change the speed; any other number leaves the current
                ' settings as they are. The stored strings "32.5", "37.5" and "42.5" are matched
                ' by 325, 375 and 425, which is how CDbl reads them when "." is a group separator,
                ' as under a German culture, and by 32.5, 37.5 and 42.5 where "." is the decimal point.
                Select Case dblZeichenTempo
                    ' Each speed sets a radio button and a PunktAbstand, which falls by one per
                    ' step from 15 at 30 to 3 at 90. ZeichenPause is DitZeit times PunktAbstand
                    ' and GruppenPause is 2.4 times that; for 30 they are 15 and 36 times DitZeit.
                    Case 30
                        Hören_einprägen.RadioButton8.Checked = True
                        Hören_einprägen.RadioButton8.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 15
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        ' Geschwindigkeit keeps the plain form with "." so that SchreibeINI_Daten
                        ' writes it back exactly as it is matched here.
                        Geschwindigkeit = "30"
                        Hören_einprägen.StartButtonSelect()

                    Case 325, 32.5
                        Hören_einprägen.RadioButton9.Checked = True
                        Hören_einprägen.RadioButton9.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 14
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "32.5"
                        Hören_einprägen.StartButtonSelect()

                    Case 35
                        Hören_einprägen.RadioButton10.Checked = True
                        Hören_einprägen.RadioButton10.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 13
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "35"
                        Hören_einprägen.StartButtonSelect()

                    Case 375, 37.5
                        Hören_einprägen.RadioButton11.Checked = True
                        Hören_einprägen.RadioButton11.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 12
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "37.5"
                        Hören_einprägen.StartButtonSelect()

                    Case 40
                        Hören_einprägen.RadioButton12.Checked = True
                        Hören_einprägen.RadioButton12.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 11
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "40"
                        Hören_einprägen.StartButtonSelect()

                    Case 425, 42.5
                        Hören_einprägen.RadioButton13.Checked = True
                        Hören_einprägen.RadioButton13.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 10
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "42.5"
                        Hören_einprägen.StartButtonSelect()

                    Case 45
                        Hören_einprägen.RadioButton19.Checked = True
                        Hören_einprägen.RadioButton19.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 9
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "45"
                        Hören_einprägen.StartButtonSelect()

                    Case 50
                        Hören_einprägen.RadioButton20.Checked = True
                        Hören_einprägen.RadioButton20.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 8
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "50"
                        Hören_einprägen.StartButtonSelect()

                    Case 55
                        Hören_einprägen.RadioButton18.Checked = True
                        Hören_einprägen.RadioButton18.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 7
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "55"
                        Hören_einprägen.StartButtonSelect()

                    Case 60
                        Hören_einprägen.RadioButton14.Checked = True
                        Hören_einprägen.RadioButton14.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 6
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "60"
                        Hören_einprägen.StartButtonSelect()

                    Case 70
                        Hören_einprägen.RadioButton15.Checked = True
                        Hören_einprägen.RadioButton15.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 5
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "70"
                        Hören_einprägen.StartButtonSelect()

                    Case 80
                        Hören_einprägen.RadioButton16.Checked = True
                        Hören_einprägen.RadioButton16.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 4
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "80"
                        Hören_einprägen.StartButtonSelect()

                    Case 90
                        Hören_einprägen.RadioButton17.Checked = True
                        Hören_einprägen.RadioButton17.ForeColor = SignalMarker
                        SoundOfSonder.PunktAbstand = 3
                        ' At the fastest listed speed the pauses shrink to 3 and 7.2 times
                        ' DitZeit.
                        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * SoundOfSonder.PunktAbstand
                        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
                        Hören_einprägen.Geschwindigkeit_Ausgewählt = SoundOfSonder.PunktAbstand
                        Geschwindigkeit = "90"
                        Hören_einprägen.StartButtonSelect()

                End Select
            End If
        End If

        ' The lesson path is kept even if the file is missing; it is loaded, and its name shown
        ' without folder or extension, only if it exists.
        If SchlüsselWortSuchen("LernFolgen=", Text) <> "" Then
            SoundOfSonder.INI_Datei = SchlüsselWortSuchen("LernFolgen=", Text)
            If My.Computer.FileSystem.FileExists(SoundOfSonder.INI_Datei) Then
                SoundOfSonder.LektionLaden(SoundOfSonder.INI_Datei)
                Hören_einprägen.Label63.Text = Datei_Ohne_Pfad(SoundOfSonder.INI_Datei)
            End If
        End If
        If SchlüsselWortSuchen("Anzahl der Gruppen=", Text) <> "" Then
            ' The stored text is assigned through implicit conversion, so a non-numeric value
            ' raises an error and goes to MsgCancel.
            SoundOfSonder.Fünfergruppen = SchlüsselWortSuchen("Anzahl der Gruppen=", Text)
            Anzahl_der_Gruppen = SoundOfSonder.Fünfergruppen
            Hören_einprägen.TextBox0.Text = SoundOfSonder.Fünfergruppen
        End If
        If SchlüsselWortSuchen("Lautstärke=", Text) <> "" Then
            ' The bounds are exclusive: with a trackbar range of 0 to 10, "7" is kept, while "0"
            ' or "10" is replaced by 10 / 2 = 5.
            If SchlüsselWortSuchen("Lautstärke=", Text) < Hören_einprägen.TrackBar1.Maximum And
                SchlüsselWortSuchen("Lautstärke=", Text) > Hören_einprägen.TrackBar1.Minimum Then
                SoundOfSonder.LautStaerke = SchlüsselWortSuchen("Lautstärke=", Text)
            Else : SoundOfSonder.LautStaerke = Hören_einprägen.TrackBar1.Maximum / 2
            End If
            Hören_einprägen.TrackBar1.Value = SoundOfSonder.LautStaerke
            ' DoEvents lets the form process the trackbar change before the next line is parsed.
            Application.DoEvents()
        End If
        If SchlüsselWortSuchen("5er Gruppen aktiv=", Text) <> "" Then
            ' Only the exact text "False" turns on variable word length; any other value turns it
            ' off, mirroring how SchreibeINI_Daten writes the flag.
            If SchlüsselWortSuchen("5er Gruppen aktiv=", Text) = "False" Then
                SoundOfSonder.VariableWortLaenge = True
            Else : SoundOfSonder.VariableWortLaenge = False
            End If
        End If
        If SchlüsselWortSuchen("EigeneDateiPfad=", Text) <> "" Then
            Akt_EigeneTextDatei_Pfad = SchlüsselWortSuchen("EigeneDateiPfad=", Text)
            ' A folder that no longer exists is cleared to "", so later code does not start from a
            ' missing path.
            If Not My.Computer.FileSystem.DirectoryExists(Akt_EigeneTextDatei_Pfad) Then Akt_EigeneTextDatei_Pfad = ""
        End If
        If SchlüsselWortSuchen("Betriebszeichen anzeigen=", Text) <> "" Then
            ' Only the exact text "False" turns the display off; any other non-empty value turns
            ' it on.
            If SchlüsselWortSuchen("Betriebszeichen anzeigen=", Text) = "False" Then
                Betriebszeichen_anzeigen = False
            Else : Betriebszeichen_anzeigen = True
            End If
        End If

        Exit Sub
L0:
        Prolog.MsgCancel("File.Analyse_INI_Daten")
    End Sub
    ''' <summary>
    ''' Handles one line of Tasten.ini, copying each matched value as text into the Tasten module.
    ''' </summary>
    Public Sub Analyse_Taste(ByVal Text As String)
        On Error GoTo L0
        If SchlüsselWortSuchen("COM-Port=", Text) <> "" Then Tasten.RS232PortName = SchlüsselWortSuchen("COM-Port=", Text)
        If SchlüsselWortSuchen("Paddle=", Text) <> "" Then Tasten.Paddle = SchlüsselWortSuchen("Paddle=", Text)
        If SchlüsselWortSuchen("CTS=", Text) <> "" Then Tasten.CTS = SchlüsselWortSuchen("CTS=", Text)
        ' Analyse_Time also reads Tonhöhe, so when both files are read, the one read later sets
        ' the value.
        If SchlüsselWortSuchen("Tonhöhe=", Text) <> "" Then Tasten.Tonhöhe = SchlüsselWortSuchen("Tonhöhe=", Text)
        Exit Sub
L0:
        Prolog.MsgCancel("File.Analyse_Taste")
    End Sub
    ''' <summary>
    ''' Handles one line of Time.ini in the same way as Analyse_Taste; a key that is absent from the
    ''' line leaves its setting as it was.
    ''' </summary>
    Public Sub Analyse_Time(ByVal Text As String)
        On Error GoTo L0

        If SchlüsselWortSuchen("DahZeit=", Text) <> "" Then Tasten.DahTime = SchlüsselWortSuchen("DahZeit=", Text)
        If SchlüsselWortSuchen("Anz_MerkZeichen=", Text) <> "" Then Tasten.Anz_MerkZeichen = SchlüsselWortSuchen("Anz_MerkZeichen=", Text)
        If SchlüsselWortSuchen("Gruppen_Zahl=", Text) <> "" Then Tasten.Gruppen_Zahl = SchlüsselWortSuchen("Gruppen_Zahl=", Text)
        If SchlüsselWortSuchen("FB_EIN=", Text) <> "" Then Tasten.FB_Ein = SchlüsselWortSuchen("FB_EIN=", Text)
        If SchlüsselWortSuchen("Ton_EIN=", Text) <> "" Then Tasten.Ton_Ein = SchlüsselWortSuchen("Ton_EIN=", Text)
        If SchlüsselWortSuchen("RX_EIN=", Text) <> "" Then Tasten.RX_Ein = SchlüsselWortSuchen("RX_EIN=", Text)
        If SchlüsselWortSuchen("Grafik=", Text) <> "" Then Tasten.Grafik = SchlüsselWortSuchen("Grafik=", Text)

        If SchlüsselWortSuchen("Tonhöhe=", Text) <> "" Then Tasten.Tonhöhe = SchlüsselWortSuchen("Tonhöhe=", Text)
        If SchlüsselWortSuchen("LautsträrkeTasten=", Text) <> "" Then Tasten.LautstärkeTasten = SchlüsselWortSuchen("LautsträrkeTasten=", Text)

        If SchlüsselWortSuchen("Keyer_Geschwindigkeit=", Text) <> "" Then
            Tasten.KeyerGeschwindigkeit = SchlüsselWortSuchen("Keyer_Geschwindigkeit=", Text)
            ' Any stored keyer speed also sets Keyer_MessMethode to "PARIS".
            Keyer_MessMethode = "PARIS"
        End If
        If SchlüsselWortSuchen("Hand_Geschwindigkeit=", Text) <> "" Then Tasten.HandGeschwindigkeit = SchlüsselWortSuchen("Hand_Geschwindigkeit=", Text)

        If SchlüsselWortSuchen("Buchstaben=", Text) <> "" Then Tasten.Buchstaben = SchlüsselWortSuchen("Buchstaben=", Text)
        If SchlüsselWortSuchen("Ziffern=", Text) <> "" Then Tasten.Ziffern = SchlüsselWortSuchen("Ziffern=", Text)
        If SchlüsselWortSuchen("Sonderzeichen=", Text) <> "" Then Tasten.ZeichenSonder = SchlüsselWortSuchen("Sonderzeichen=", Text)
        If SchlüsselWortSuchen("Betriebszeichen=", Text) <> "" Then Tasten.BetriebsZeichen = SchlüsselWortSuchen("Betriebszeichen=", Text)

        Exit Sub
L0:
        Prolog.MsgCancel("File.Analyse_Time")
    End Sub
    ''' <summary>
    ''' Reads MasterOfMorse.ini through file number 4 and passes each raw line to Analyse_INI_Daten.
    ''' If the file does not exist, nothing changes.
    ''' </summary>
    Public Sub LeseINI_Daten()
        Dim FileText As String
        On Error GoTo L0
        If My.Computer.FileSystem.FileExists(SoundOfSonder.AktPfad & "\MasterOfMorse.ini") Then
            FileOpen(4, SoundOfSonder.AktPfad & "\MasterOfMorse.ini", OpenMode.Input)

            Do While Not EOF(4)
                FileText = LineInput(4)
                Analyse_INI_Daten(FileText)

            Loop
            FileClose(4)
        End If
        Exit Sub
L0:
        ' 53 (file not found) and 52 (bad file name or number) only close the file; any other
        ' error goes to MsgCancel.
        If Err().Number = 53 Or Err().Number = 52 Then
            FileClose(4)
        Else
            Prolog.MsgCancel("File.LeseINI_Daten")
        End If
    End Sub
    ''' <summary>
    ''' Reads Tasten.ini through file number 4, one line at a time, into Analyse_Taste. It uses the
    ''' same error handling as LeseINI_Daten.
    ''' </summary>
    Public Sub LeseINI_Tasten()
        Dim FileText As String
        On Error GoTo L0
        If My.Computer.FileSystem.FileExists(SoundOfSonder.AktPfad & "\Tasten.ini") Then
            FileOpen(4, SoundOfSonder.AktPfad & "\Tasten.ini", OpenMode.Input)

            Do While Not EOF(4)
                FileText = LineInput(4)
                Analyse_Taste(FileText)
            Loop
            FileClose(4)
        End If
        ' DoEvents runs whether or not the file exists, letting pending window messages be handled
        ' after the key settings change.
        Application.DoEvents()
        Exit Sub
L0:
        If Err().Number = 53 Or Err().Number = 52 Then
            FileClose(4)
        Else
            Prolog.MsgCancel("File.LeseINI_Tasten")
        End If
    End Sub
    ''' <summary>
    ''' Reads Time.ini through file number 4, one line at a time, into Analyse_Time. It uses the
    ''' same error handling as LeseINI_Daten.
    ''' </summary>
    Public Sub LeseINI_Time()
        Dim FileText As String
        On Error GoTo L0
        If My.Computer.FileSystem.FileExists(SoundOfSonder.AktPfad & "\Time.ini") Then
            FileOpen(4, SoundOfSonder.AktPfad & "\Time.ini", OpenMode.Input)
            Do While Not EOF(4)
                FileText = LineInput(4)
                Analyse_Time(FileText)
            Loop
            FileClose(4)
        End If
        Exit Sub
L0:
        If Err().Number = 53 Or Err().Number = 52 Then
            FileClose(4)
        Else
            Prolog.MsgCancel("File.LeseINI_Time")
        End If
    End Sub
    ''' <summary>
    ''' Tells TextZufälligUmstellen when every word has been drawn. Comparing a string with Nothing
    ''' in Visual Basic also matches "", so empty cells count as already drawn.
    ''' </summary>
    Public Function AlleZellenNothing() As Boolean
        Dim strVar As String
        For Each strVar In TextArray
            If Not strVar = Nothing Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Splits a "§"-separated text into TextArray, draws the cells in random order and joins them
    ''' with "§" again, so "ab§cd" can come back as "cd§ab". Each call makes a new Random.
    ''' </summary>
    Public Function TextZufälligUmstellen(ByVal TextAusTextDatei As String) As String
        Dim intAnfangsPos As Integer = 1
        Dim intZeichenAnzahl As Integer
        Dim c As Integer
        Dim strText As String
        Dim intPos As Integer = 0
        ' The loop splits at each "§" using 1-based Mid positions. For "ab§cd§", the "§" at index
        ' 2 stores "ab", and the last index 5 stores "cd§" (count 2 + 1). For "ab§cd", the last
        ' index 4 stores "cd" (count 1 + 1).
        For c = 0 To Len(TextAusTextDatei) - 1
            If TextAusTextDatei.Chars(c) = "§" Or c = Len(TextAusTextDatei) - 1 Then
                intZeichenAnzahl = c - intAnfangsPos + 1
                ' When the last character is not a "§", it belongs to the word, so one more
                ' character is taken; when it is a "§", it comes along with the word and is
                ' removed by the final pass.
                If c = Len(TextAusTextDatei) - 1 Then intZeichenAnzahl += 1
                TextArray(intPos) = Mid(TextAusTextDatei, intAnfangsPos, intZeichenAnzahl)
                intPos += 1
                ' intAnfangsPos is 1-based while c is 0-based, so c + 2 is the position just after
                ' the "§".
                intAnfangsPos = c + 2
                ' The array gets one more cell for the next word, but not after the last
                ' character, because no word follows.
                If Not c = Len(TextAusTextDatei) - 1 Then Array.Resize(TextArray, TextArray.Length + 1)
            End If
        Next
        Dim ZufallsPos As Integer
        Dim rnd As New Random

        strText = ""
        Do While Not AlleZellenNothing()
            ' Next(1, intPos + 1) yields 1 to intPos, so ZufallsPos runs from 0 to intPos - 1 and
            ' only touches cells filled in this call.
            ZufallsPos = rnd.Next(1, intPos + 1) - 1
            ' Cells already drawn are Nothing, so a repeated position simply draws again until
            ' AlleZellenNothing is true.
            If Not TextArray(ZufallsPos) = Nothing Then
                strText += TextArray(ZufallsPos) & "§"
                TextArray(ZufallsPos) = Nothing
            End If
        Loop
        Dim T As Integer
        Dim S As String
        S = ""
        ' Stopping at Len - 2 drops the trailing "§", and a "§" followed by another is skipped. So
        ' "cd§§ab§" (from a last word "cd§") becomes "cd§ab".
        For T = 0 To Len(strText) - 2
            If Not (strText.Chars(T) = "§" And strText.Chars(T + 1) = "§") Then S += strText.Chars(T)
        Next
        Return S
    End Function
    ''' <summary>
    ''' Returns the text block for label Nummer from the language file named after Sprache, with
    ''' each line ending in CRLF. A missing file gives "".
    ''' </summary>
    Public Function LeseLabelTexte(ByVal Nummer As Integer) As String
        Dim FileText As String
        On Error GoTo L0
        LeseLabelTexte = ""
        If My.Computer.FileSystem.FileExists(SoundOfSonder.AktPfad & "\" & AllgemeineDaten.Sprache & ".ini") Then
            FileOpen(1, SoundOfSonder.AktPfad & "\" & AllgemeineDaten.Sprache & ".ini", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            Do While Not EOF(1)
                FileText = LineInput(1)
                ' Format turns Nummer into a tag such as "<T007>" for 7, and it is compared with
                ' the first six characters of the upper-cased line. Scanning continues after a
                ' block, so a second block with the same number is appended too.
                If Mid(UCase(FileText), 1, 6) = Format(Nummer, "<" & UCase("T") & "000>") Then
                    Do While Not EOF(1)
                        FileText = LineInput(1)
                        ' A line starting with "</>" ends the block and is not included.
                        If Mid(FileText, 1, 3) = "</>" And Not EOF(1) Then Exit Do
                        LeseLabelTexte += FileText & vbCrLf
                    Loop
                End If
            Loop
            FileClose(1)
        End If

        Exit Function
L0:
        ' A missing file or bad file number closes file number 1 and returns whatever text was
        ' gathered so far; other errors go to MsgCancel.
        If Err().Number = 53 Or Err().Number = 52 Then
            FileClose(1)
            Exit Function
        End If
        Prolog.MsgCancel("File.LeseLabelTexte")

    End Function

End Module
