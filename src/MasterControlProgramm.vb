' Runs a chain of startup checks on the running program and its surroundings: the executable's
' file name, the operating system platform and version, the required subfolders, the required
' files in the program folder and in the data subfolder, and a byte sum and an MD5 digest taken
' from the start and end of the executable. MCP calls the checks in a fixed order. Each "lesen"
' step fills module-level fields, and the matching "Kontrolle" step then compares them with
' hard-coded expected values. Any failed comparison goes to FehlerNachricht, which shows a message
' box and ends the process, so a check runs only if every earlier one passed.
Imports System.Management
Imports System.Text
Imports System.IO
Imports System.Security.Cryptography

Module MasterControlProgramm

    ''' <summary>
    ''' Serves both as the expected executable base name, with ".EXE" appended, and as the first
    ''' line of every error message box.
    ''' </summary>
    Dim Eigener_ProgrammName As String = "MasterOfMorse"
    ''' <summary>
    ''' Subfolder names that must exist directly below the current directory; Ordner_Kontrolle sorts
    ''' this array in place.
    ''' </summary>
    Dim Feste_Ordner() As String = New String(2) {"Daten", "LernFolgen", "Texte-Amateur"}
    ''' <summary>
    ''' Compared with the integer value of Environment.OSVersion.Platform, where 2 is
    ''' PlatformID.Win32NT; the major and minor values below drive the version checks.
    ''' </summary>
    Dim ErlaubteBetriebssystem_Plattform As Integer = 2
    Dim ErlaubteBetriebssystem_Major As Integer = 6
    Dim ErlaubteBetriebssystem_Minor As Integer = 0

    ''' <summary>
    ''' Byte count of the executable as measured by Prüfsumme_lesen, compared with
    ''' Feste_Programm_Länge.
    ''' </summary>
    Dim Ermittelte_Programm_Länge As Double
    ''' <summary>
    ''' Starts at zero when the module loads; Prüfsumme_lesen only adds to it and never resets it,
    ''' so MCP calls that method exactly once.
    ''' </summary>
    Dim Ermittelte_Prüfsumme As Double
    ''' <summary>
    ''' Collects the found file names as one text joined by quote-comma-quote; the comparison itself
    ''' uses the array below.
    ''' </summary>
    Dim strErmittelte_Dateien_PGM As String = ""
    ''' <summary>
    ''' Declared without an element type, so it is an Object array; File_PGM_lesen grows it one slot
    ''' per file found.
    ''' </summary>
    Dim Ermittelte_Dateien_PGM()
    ''' <summary>
    ''' Files that must be present in the current directory, matched by exact name after both arrays
    ''' are sorted.
    ''' </summary>
    Dim Feste_Dateien_PGM() As String = New String(6) {"Deutsch.ini", _
     "Englisch.ini", "lame.exe", _
     "MasterOfMorse.exe", _
     "Microsoft.DirectX.DirectSound.dll", _
     "Microsoft.DirectX.DirectSound.xml", _
     "Microsoft.DirectX.dll"}

    Dim strErmittelte_Dateien_Zusatz As String = ""
    Dim Ermittelte_Dateien_Zusatz() As String
    Dim ZusatzOrdnerName As String = "Daten"
    ''' <summary>
    ''' Required file names inside the data subfolder, 142 entries at indices 0 to 141;
    ''' File_Zusatz_Kontrolle sorts this array in place.
    ''' </summary>
    Dim Feste_Dateien_Zusatz() As String = New String(141) { _
                "! AnfangsZeichen.dat", _
                "! IrrungsZeichen.dat", _
                "! SchlußZeichen.dat", _
                "! Warten.dat", _
                "!# 0 Null.dat", _
                "!# 1 Eins.dat", "!# 2 Zwei.dat", "!# 3 Drei.dat", "!# 4 Vier.dat", _
                "!# 5 Fünf.dat", "!# 6 Sechs.dat", "!# 7 Sieben.dat", "!# 8 Acht.dat", _
                "!# 9 Acht.dat", "!# 9 Neun.dat", _
                "!# a.dat", "!# at.dat", "!# b.dat", "!# c.dat", "!# d.dat", _
                "!# e.dat", "!# f.dat", "!# g.dat", "!# h.dat", "!# i.dat", _
                "!# j.dat", "!# k.dat", "!# l.dat", "!# m.dat", "!# n.dat", _
                "!# o.dat", "!# p.dat", "!# q.dat", "!# r.dat", "!# s.dat", _
                "!# t.dat", "!# u.dat", "!# v.dat", "!# w.dat", "!# x.dat", _
                "!# y.dat", "!# z.dat", _
                "!# [AR].dat", "!# [AS].dat", "!# [BK].dat", "!# [BT].dat", _
                "!# [CL].dat", "!# [CQ].dat", "!# [HH].dat", "!# [KA].dat", _
                "!# [KN].dat", "!# [SK].dat", "!# ä.dat", "!# ö.dat", "!# ü.dat", _
                "!# ß.dat", _
                "!## AnführungsZeichen.dat", "!## Apostroph.dat", _
                "!## AtZeichen.dat", "!## DoppelPunkt.dat", "!## FrageZeichen.dat", _
                "!## KlammerAuf.dat", _
                "!## KlammerZu.dat", "!## Komma.dat", "!## MinusZeichen.dat", _
                "!## PlusZeichen.dat", "!## Punkt.dat", "!## SchrägStrich.dat", _
                 "!## StrichPunkt.dat", "!## TrennStrich.dat", "!## UnterStrich.dat", _
                "# 0 Null.dat", "# 1 Eins.dat", "# 2 Zwei.dat", "# 3 Drei.dat", _
                "# 4 Vier.dat", "# 5 Fünf.dat", "# 6 Sechs.dat", "# 7 Sieben.dat", _
                "# 8 Acht.dat", "# 9 Neun.dat", "# Alpha.dat", "# Bravo.dat", _
                "# Charlie.dat", "# Delta.dat", "# Echo.dat", "# Foxtrot.dat", _
                "# Golf.dat", "# Hotel.dat", "# India.dat", "# Juliet.dat", _
                "# Kilo.dat", "# Komma.dat", "# Lima.dat", "# Mike.dat", _
                "# November.dat", "# Oskar.dat", "# Papa.dat", "# Quebec.dat", _
                "# Romeo.dat", _
                "# Sierra.dat", "# Tango.dat", "# Uniform.dat", "# Victor.dat", _
                "# Whiskey.dat", "# X-ray.dat", "# Yankee.dat", "# Zulu.dat", _
                "# Ärger.dat", "# Öse.dat", "# Übel.dat", "## 73.dat", "## Apostroph.dat", _
                "## AtZeichen.dat", "## Betriebszeichen.dat", _
                "## die gesendeteten Zeichen waren.dat", "## DoppelPunkt.dat", _
                 "## FrageZeichen.dat", "## KlammerAuf.dat", _
                "## KlammerZu.dat", "## Komma.dat", "## MinusZeichen.dat", _
                "## Pause.dat", "## PlusZeichen.dat", "## Punkt.dat", _
                "## SchrägStrich.dat", "## StrichPunkt.dat", "## TrennStrich.dat", _
                "## Trennung.dat", _
                "### Jetzt folgen FünferGruppen.dat", _
                "### Jetzt folgt AmateurfunkText.dat", "### Jetzt folgt KlarText.dat", _
                "### mit Buchstaben und SonderZeichen.dat", _
                "### mit Buchstaben und Zahlen.dat", _
                "### mit Buchstaben Zahlen und SonderZeichen.dat", _
                "### mit den folgenden Zeichen.dat", _
                "### mit Zahlen und SonderZeichen.dat", _
                "### nur mit den Buchstaben.dat", _
                "### nur mit den SonderZeichen.dat", _
                "### nur mit den Zahlen.dat", _
                "G1.dat", "G2.dat"}

    ''' <summary>
    ''' Module-level FileInfo of the executable path; ProgrammName_Kontrolle builds its own local
    ''' one of the same path.
    ''' </summary>
    Dim AktPfadDateiName As New IO.FileInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
    ''' <summary>
    ''' Taken once at module initialisation; every folder and file listing in this module resolves
    ''' against it, and it need not be the folder holding the executable.
    ''' </summary>
    Dim AktPfad = My.Computer.FileSystem.CurrentDirectory

    ''' <summary>
    ''' Expected executable size in bytes and expected byte sum; Prüfsumme_Kontrolle needs both to
    ''' match.
    ''' </summary>
    Dim Feste_Programm_Länge As Double = 1729536
    Dim Feste_Prüfsumme As Double = 110625

    Dim Ermittelter_HashCode As String
    ''' <summary>
    ''' Has the format GetMD5Hash returns: sixteen uppercase hex pairs separated by hyphens.
    ''' </summary>
    Dim Fester_HashCode As String = "D2-0A-21-0A-D7-FF-BA-36-E6-A4-A8-60-6F-86-60-C9"

    ''' <summary>
    ''' Only the exact text "Betriebssystem" selects the first message. The codes the checks here
    ''' pass, such as "#3 Betriebssystem nicht unterstützt", all go to Case Else and appear after
    ''' "MCP Routine:". Further message text comes from LeseLabelTexte by number.
    ''' </summary>
    Public Sub FehlerNachricht(ByRef Routine As String)
        Select Case Routine
            Case "Betriebssystem"
                MsgBox(Eigener_ProgrammName & vbCrLf & _
                       LeseLabelTexte(123) & System.Environment.OSVersion.ToString & _
                       LeseLabelTexte(124) & _
                       vbCrLf & "MCP Name incorrect " & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                       LeseLabelTexte(125), MsgBoxStyle.Critical, "Master of Morse")
            Case Else
                MsgBox(Eigener_ProgrammName & vbCrLf & _
                       LeseLabelTexte(126) & vbCrLf & "MCP Routine:   " & Routine & vbCrLf & vbCrLf & _
                       LeseLabelTexte(127) & Eigener_ProgrammName & " " & _
                       LeseLabelTexte(128) & vbCrLf & vbCrLf & LeseLabelTexte(129) & _
                       vbCrLf & vbCrLf & LeseLabelTexte(125), _
                       MsgBoxStyle.Critical, "Master of Morse")
        End Select
        ' Exit code 1 ends the process here, so a failing check never returns to its caller.
        Environment.Exit(1)
        Application.Exit()
    End Sub


    ''' <summary>
    ''' Walks back from the last character to the last backslash and returns the text after it. For
    ''' "C:\A\B.exe" it stops at i = 5 and returns "B.exe". With no backslash i ends at 0 and the
    ''' whole string comes back.
    ''' </summary>
    Function IsoFileName(ByVal strPfadDateiName As String) As String
        'bildet aus einem Lang-Dateinamen den Kurz-Dateinamen
        Dim i As Integer

        For i = Len(strPfadDateiName) To 1 Step -1
            If Mid(strPfadDateiName, i, 1) = "\" Then Exit For
        Next

        IsoFileName = Mid(strPfadDateiName, i + 1)

    End Function
 
    Public Sub ProgrammName_Kontrolle()
        ' #1 File-Pfad-Name-Prüfziffer
        ' Ermitteln Programm-Dateiname

        Dim AktPfadDateiName = New IO.FileInfo( _
                    System.Reflection.Assembly.GetExecutingAssembly.Location)
        ' Both sides are uppercased, so the case of the file name does not matter; the empty Then
        ' branch means only a mismatch acts.
        If Eigener_ProgrammName.ToUpper & ".EXE" = _
                       IsoFileName(AktPfadDateiName.ToString).ToUpper Then
        Else
            FehlerNachricht("#1 FilenName missing")
        End If

    End Sub

    Public Sub BetriebsSystem_Kontrolle()
        ' #2 Betriebssystem nicht unterstützt PlattForm
        ' #3 Betriebssystem nicht unterstützt
        ' #4 Betriebssystem nicht unterstützt undefined
        ' #5 Betriebssystem nicht unterstützt

        '** ermitteln Betriebssystem
        Dim OperationSystemPlattform As Integer = _
             Environment.OSVersion.Platform

        ' Only the integer major and minor parts are used; build and revision are ignored.
        Dim Betriebssystem_major As Integer = Environment.OSVersion.Version.Major
        Dim Betriebssystem_minor As Integer = Environment.OSVersion.Version.Minor

        If OperationSystemPlattform <> ErlaubteBetriebssystem_Plattform Then _
               FehlerNachricht("#2 Betriebssystem nicht unterstützt")

        ' Any major version other than 6 fails here. Because the allowed minor is 0, versions such
        ' as 6.1 or 6.3 all pass.
        If Betriebssystem_major <> ErlaubteBetriebssystem_Major _
                               Then FehlerNachricht("#3 Betriebssystem nicht unterstützt")
        If Betriebssystem_major <> ErlaubteBetriebssystem_Major And _
             ErlaubteBetriebssystem_Minor = 0 Then _
                              FehlerNachricht("#4 Betriebssystem nicht unterstützt")
        ' The minor is enforced only when a non-zero minor is configured. Then major and minor
        ' must both match exactly, so with minor set to 1, version 6.2 would fail #5.
        If ErlaubteBetriebssystem_Minor <> 0 Then
            If Not (Betriebssystem_major = ErlaubteBetriebssystem_Major And _
                                 Betriebssystem_minor = ErlaubteBetriebssystem_Minor) Then
                FehlerNachricht("#5 Betriebssystem nicht unterstützt")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same backward scan as IsoFileName; here it turns full folder paths from GetDirectories into
    ''' bare folder names.
    ''' </summary>
    Public Function DateiNameOhnePfad(ByVal PfadDateName As String) As String
        Dim i As Integer

        For i = Len(PfadDateName) To 1 Step -1
            If Mid(PfadDateName, i, 1) = "\" Then Exit For
        Next

        DateiNameOhnePfad = Mid(PfadDateName, i + 1)

    End Function

    Public Sub Ordner_Kontrolle()
        ' #6 File in Dir missing
        ' list the Files in the DIR

        Dim Verzeichnisliste() As String = System.IO.Directory.GetDirectories(AktPfad)

        For i As Integer = 0 To Verzeichnisliste.Length - 1
            Verzeichnisliste(i) = DateiNameOhnePfad(Verzeichnisliste(i))
        Next i

        ' BinarySearch needs both arrays sorted with the same default comparer; a negative result
        ' means the name is absent.
        Array.Sort(Feste_Ordner)
        Array.Sort(Verzeichnisliste)

        Try     '#6
            For i = 0 To (Feste_Ordner.Length - 1)
                If Array.BinarySearch(Verzeichnisliste, Feste_Ordner(i)) < 0 Then _
                            FehlerNachricht("#6 File in DIR")
            Next
        Finally
        End Try

    End Sub


    ''' <summary>
    ''' Opens the executable by relative name, so it is found in the current directory. It sums
    ''' bytes 0 to 100 (101 bytes) and the last 2000 bytes into Ermittelte_Prüfsumme.
    ''' </summary>
    Public Sub Prüfsumme_lesen()

        Dim bytInhalt() As Byte
        Dim binFile As IO.Stream = New IO.FileStream(Eigener_ProgrammName & ".EXE", IO.FileMode.Open, IO.FileAccess.Read)
        Dim dateireader As New IO.BinaryReader(binFile)
        ' Reads the whole file into memory in one call; the length is recorded before the sums are
        ' taken.
        bytInhalt = dateireader.ReadBytes(binFile.Length)
        binFile.Close()

        Ermittelte_Programm_Länge = bytInhalt.Length


        For i As Integer = 0 To 100
            Ermittelte_Prüfsumme = Ermittelte_Prüfsumme + bytInhalt(i)
        Next i
        ' For a file of 1729536 bytes this loop covers indices 1727536 to 1729535, so the file
        ' must hold at least 2000 bytes.
        For i As Integer = (bytInhalt.Length - 2000) To bytInhalt.Length - 1
            Ermittelte_Prüfsumme = Ermittelte_Prüfsumme + bytInhalt(i)
        Next i
        Debug.Print("Ermittelte_Programm_Länge=" & Ermittelte_Programm_Länge)
        Debug.Print("Ermittelte_Prüfsumme=" & Ermittelte_Prüfsumme)

    End Sub

    ''' <summary>
    ''' Relies on Prüfsumme_lesen having run first. Length and sum must both match; either mismatch
    ''' alone triggers #7.
    ''' </summary>
    Public Sub Prüfsumme_Kontrolle()
        ' #7 Prüfziffer Dateilänge oder Prüfsumme falsch
        If Not (Ermittelte_Programm_Länge = Feste_Programm_Länge And _
           Ermittelte_Prüfsumme = Feste_Prüfsumme) Then _
                            FehlerNachricht("#7 PS Prüfziffer")
    End Sub

    Public Sub File_PGM_lesen()
        'list the Files in the DIR
        ' #4 on Reading Files from DIR

        Try
            ' GetFiles lists only files, not subfolders, of the current directory; any exception
            ' while listing reports "4".
            Dim diTop As New IO.DirectoryInfo(AktPfad)
            Dim fiArr As IO.FileInfo() = diTop.GetFiles()
            Dim ArrayIndex As Integer = 0

            Dim fri As IO.FileInfo
            For Each fri In fiArr
                strErmittelte_Dateien_PGM = strErmittelte_Dateien_PGM & fri.Name & ""","""
                ' Array.Resize keeps the earlier entries, so after n files the array holds exactly
                ' n names in listing order.
                Array.Resize(Ermittelte_Dateien_PGM, ArrayIndex + 1)
                Ermittelte_Dateien_PGM(ArrayIndex) = fri.Name
                ArrayIndex = ArrayIndex + 1
            Next
        Catch
            FehlerNachricht("4")
        End Try


    End Sub

    ''' <summary>
    ''' Needs File_PGM_lesen to have filled Ermittelte_Dateien_PGM; extra files in the folder are
    ''' allowed, only missing required ones fail #8.
    ''' </summary>
    Public Sub File_PGM_Kontrolle()
        ' #8 File in PGM-Ordner fehlt
        Array.Sort(Feste_Dateien_PGM)
        Array.Sort(Ermittelte_Dateien_PGM)

        Try
            For i = 0 To (Feste_Dateien_PGM.Length - 1)
                If Array.BinarySearch(Ermittelte_Dateien_PGM, Feste_Dateien_PGM(i)) < 0 Then _
                        FehlerNachricht("#8 in PGM  File")
            Next
        Finally
        End Try

    End Sub

    Public Sub File_Zusatz_lesen()
        'list the Files in the DIR
        ' #4 on Reading Files from DIR

        Try
            ' Lists the files in the folder named by ZusatzOrdnerName below AktPfad; any exception
            ' while listing reports "6".
            Dim diTop As New IO.DirectoryInfo((AktPfad & " \" & ZusatzOrdnerName))
            Dim fiArr As IO.FileInfo() = diTop.GetFiles()
            Dim ArrayIndex As Integer = 0

            Dim fri As IO.FileInfo
            For Each fri In fiArr
                strErmittelte_Dateien_Zusatz = strErmittelte_Dateien_Zusatz & fri.Name & ""","""
                Array.Resize(Ermittelte_Dateien_Zusatz, ArrayIndex + 1)
                Ermittelte_Dateien_Zusatz(ArrayIndex) = fri.Name
                ArrayIndex = ArrayIndex + 1
            Next
        Catch
            FehlerNachricht("6")
        End Try

    End Sub

    ''' <summary>
    ''' Needs File_Zusatz_lesen first. Every one of the 142 required names must appear in the
    ''' listing, while extra files are ignored.
    ''' </summary>
    Public Sub File_Zusatz_Kontrolle()
        ' #9 File in Zusatz-Ordner fehlt

        Array.Sort(Feste_Dateien_Zusatz)
        Array.Sort(Ermittelte_Dateien_Zusatz)

        Try
            For i = 0 To (Feste_Dateien_Zusatz.Length - 1)
                If Array.BinarySearch(Ermittelte_Dateien_Zusatz, Feste_Dateien_Zusatz(i)) < 0 Then _
                         FehlerNachricht("#9 File Zusatz")
            Next
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Returns an empty string for null or empty input. Otherwise it encodes the text with the
    ''' system's default code page, hashes it with MD5 and formats the 16 bytes as hyphen-separated
    ''' uppercase hex, 47 characters in all.
    ''' </summary>
    Public Function GetMD5Hash(ByVal TextToHash__1 As String) As String

        'Definiere das Argument als leere Zeichenfolge beim Aufruf erforderlich ist
        If String.IsNullOrEmpty(TextToHash__1) Then Return String.Empty

        'Initialisiere eine neue Instanz der .Net Message Digest 5 Algorithmus Klasse
        Dim md5Algorithmus As MD5 = New MD5CryptoServiceProvider

        'Anwendung des Algorithmus zum Array von Bytes, die einen Wert zurückgibt 
        '                      Byte-Array, dass einen Hash-Wert darstellt
        Dim ba() As Byte = System.Text.Encoding.Default.GetBytes(TextToHash__1)
        Dim hash() As Byte = md5Algorithmus.ComputeHash(ba)


        '  -- stellt einen Byte-Array als eine Zeichenfolge (besser)
        Return BitConverter.ToString(hash)

    End Function

    ''' <summary>
    ''' Builds a text from bytes 1 to 100 and the last 10000 bytes of the executable, then hashes
    ''' it; the file must hold at least 10000 bytes.
    ''' </summary>
    Public Sub Hash_Vom_PGMLesen()
        'MasterOfMorse
        Dim HashText As String = ""
        Dim bytInhalt() As Byte
        Dim binFile As IO.Stream = New IO.FileStream(Eigener_ProgrammName & ".EXE", IO.FileMode.Open, IO.FileAccess.Read)
        Dim dateireader As New IO.BinaryReader(binFile)
        bytInhalt = dateireader.ReadBytes(binFile.Length)
        binFile.Close()

        For i As Integer = 1 To 100
            ' Appends each byte as decimal digits with no separator, so bytes 77 and 90 add
            ' "7790".
            HashText = HashText & bytInhalt(i)
        Next i
        For i As Integer = (bytInhalt.Length - 10000) To bytInhalt.Length - 1
            HashText = HashText & bytInhalt(i)
        Next i

        Ermittelter_HashCode = GetMD5Hash(HashText)
        Debug.Print(Ermittelter_HashCode)

    End Sub

    ''' <summary>
    ''' Needs Hash_Vom_PGMLesen first; the comparison is exact and case-sensitive against
    ''' Fester_HashCode.
    ''' </summary>
    Public Sub Hash_VomPGM_Kontrolle()
        'MasterOfMorse

        If Fester_HashCode <> Ermittelter_HashCode Then _
                                    FehlerNachricht("#10 H Prüfziffer")

    End Sub

    Public Sub RegistryKontrolle()

    End Sub

    ''' <summary>
    ''' Each "lesen" step runs just before the "Kontrolle" that reads its fields; swapping such a
    ''' pair would compare empty or zero values.
    ''' </summary>
    Public Sub MCP()
        ProgrammName_Kontrolle()
        BetriebsSystem_Kontrolle()
        Ordner_Kontrolle()
        Prüfsumme_lesen()
        Prüfsumme_Kontrolle()
        File_PGM_lesen()
        File_PGM_Kontrolle()
        File_Zusatz_lesen()
        File_Zusatz_Kontrolle()
        Hash_Vom_PGMLesen()
        Hash_VomPGM_Kontrolle()
    End Sub


End Module
