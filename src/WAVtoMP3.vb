' Builds one Morse recording as a WAV image in the shared Data array, then turns it into an MP3 by
' running lame.exe. Add_WaveToArray must come first. While Data is Nothing it builds the silence
' arrays and keeps the 46-byte header plus the samples of the first ".dat" file from the Daten
' folder; later calls append only sample bytes, and the pause methods append runs of zero bytes.
' SaveMP3 asks for a target name in a dialog whose start folder is read from and written back to
' MP3.ini. It then patches the header sizes, writes the WAV and runs LAME on it. Errors go to
' FehlerNachricht, which sets SoundOfSonder.AbbruchZeiger.
Imports System.IO
Imports System.Text
Imports System.Management
Imports System.Diagnostics
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.Application

Module WAVtoMP3

    ''' <summary>
    ''' Holds 46 header bytes followed by all samples appended so far; Add_WaveToArray takes Nothing
    ''' as the start of a new recording.
    ''' </summary>
    Public Data() As Byte
    Dim WAV_Name As String

    Dim Zeichen_Pause() As Byte = {0, 0, 0, 0}
    Dim Gruppen_Pause() As Byte = {0, 0, 0, 0}

    ''' <summary>
    ''' These paths are fixed from the current directory when the module is first used; later
    ''' changes of the current directory do not move them.
    ''' </summary>
    Dim aktDatenPfad As String = My.Computer.FileSystem.CurrentDirectory + "\Daten\"
    Dim aktPfad As String = My.Computer.FileSystem.CurrentDirectory
    Dim LAME As String = aktPfad + "\lame.exe"

    ''' <summary>
    ''' Application.Exit only asks the message loops to close. Control returns to the caller, whose
    ''' handler then leaves its routine; AbbruchZeiger ends the recording, so no MP3 is made of it.
    ''' </summary>
    Public Sub FehlerNachricht(ByVal Routine As String)
        SoundOfSonder.AbbruchZeiger = True
        MsgBox("Modul: WAVEtoMP3 Routine: " & Routine & ControlChars.CrLf _
               & Err.Number.ToString _
               & "   -   " & Err.Description _
               & ControlChars.CrLf & ControlChars.CrLf _
               & File.LeseLabelTexte(118), _
               MsgBoxStyle.Critical, "Master of Morse")
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Grows Data by the source length and copies the source into the new tail: with Data at 46
    ''' bytes and a 1000-byte source, Data becomes 1046 bytes and the copy starts at index 46. Data
    ''' must not be Nothing here.
    ''' </summary>
    Private Sub Add_Array_Data(ByVal Quelle As Array)
        On Error GoTo Fehler
        Array.Resize(Data, Data.Length + Quelle.Length)
        Array.Copy(Quelle, 0, Data, Data.Length - Quelle.Length, Quelle.Length)
        Form5.ProgressbarTick(1)
        Application.DoEvents()
        Exit Sub
Fehler:
        FehlerNachricht("Add_Array_Data")
    End Sub

    ''' <summary>
    ''' Builds the pause arrays anew from 4 zero bytes; Add_WaveToArray runs it at the start of each
    ''' recording (Data Nothing).
    ''' </summary>
    Private Sub PausenArraysFormatieren()
        On Error GoTo Fehler
        'Zeichen Pause erzeugen
        Dim PausenBuffer(3) As Byte
        Dim i, j As Integer
        ' ReDim resets both arrays to 4 zero bytes, so a new recording does not keep growing them.
        ' The loops add 4 bytes per pass, giving 4 + 2653 * 4 = 10616 bytes for Zeichen_Pause and
        ' 4 + 6365 * 4 = 25464 bytes for Gruppen_Pause.
        ReDim Zeichen_Pause(3), Gruppen_Pause(3)
        PausenBuffer(0) = 0
        PausenBuffer(1) = 0
        PausenBuffer(2) = 0
        PausenBuffer(3) = 0
        For j = 1 To 2653
            Array.Resize(Zeichen_Pause, Zeichen_Pause.Length + PausenBuffer.Length)
            Array.Copy(PausenBuffer, 0, Zeichen_Pause, Zeichen_Pause.Length - PausenBuffer.Length, PausenBuffer.Length)
        Next j
        'Gruppen-Pause erzeugen
        For i = 1 To 6365
            Array.Resize(Gruppen_Pause, Gruppen_Pause.Length + PausenBuffer.Length)
            Array.Copy(PausenBuffer, 0, Gruppen_Pause, Gruppen_Pause.Length - PausenBuffer.Length, PausenBuffer.Length)
        Next i
        Form5.ProgressbarTick(1)
        Exit Sub
Fehler:
        FehlerNachricht("PausenArraysFormatieren")
    End Sub

    Private Sub ErsteWavToArray(ByVal FileName As String)
        On Error GoTo Fehler
        Data = Nothing
        ReDim Preserve Data(1)
        Dim AudioArray() As Byte
        Dim fs As New FileStream(FileName & ".dat", FileMode.Open)
        Dim br As New BinaryReader(fs)
        Dim Audio_Filedata_Size As Integer = 0
        ' The first 46 bytes become the header of the whole recording, and bytes 42 to 45 give the
        ' sample byte count. An unsigned value above Integer.MaxValue makes the assignment to
        ' Integer throw.
        Data = br.ReadBytes(46)
        Audio_Filedata_Size = BitConverter.ToUInt32(Data, 42)
        AudioArray = br.ReadBytes(Audio_Filedata_Size)
        Add_Array_Data(AudioArray)
        fs.Close()
        Form5.ProgressbarTick(1)
        Exit Sub
Fehler:
        ' fs is Nothing when the FileStream constructor itself failed, so it is closed only if it
        ' was opened.
        If fs IsNot Nothing Then fs.Close()
        FehlerNachricht("ErsteWavToArray")
    End Sub

    Private Sub WeiterWaveToArray(ByVal FileName As String)
        On Error GoTo Fehler
        Dim fs As New FileStream(FileName & ".dat", FileMode.Open)
        Dim br As New BinaryReader(fs)
        Dim Hilfsbuffer() As Byte
        Dim Audio_Filedata_Size As Integer = 0
        ' Later files' headers are read and dropped, so only their samples are appended, and they
        ' must have the same format as the first file, whose header is kept.
        Hilfsbuffer = br.ReadBytes(46)
        Audio_Filedata_Size = BitConverter.ToUInt32(Hilfsbuffer, 42)
        Dim AudioArray() As Byte = br.ReadBytes(Audio_Filedata_Size)
        Add_Array_Data(AudioArray)
        fs.Close()
        Form5.ProgressbarTick(1)
        Exit Sub
Fehler:
        If fs IsNot Nothing Then fs.Close()
        FehlerNachricht("WeiterWaveToArray")
    End Sub

    Public Sub Add_WaveToArray(ByVal FileName As String)
        On Error GoTo Fehler
        If Data Is Nothing Then
            PausenArraysFormatieren()
            ' FileName comes without folder or extension; the Daten folder and ".dat" are added
            ' here and in the reader.
            ErsteWavToArray(aktDatenPfad & FileName)
        Else
            WeiterWaveToArray(aktDatenPfad & FileName)
        End If
        Form5.ProgressbarTick(1)
        Exit Sub
Fehler:
        FehlerNachricht("Add_WaveToArray")
    End Sub

    Public Sub Add_ZeichenPauseToArray(ByVal Pause As Integer)
        On Error GoTo Fehler
        Dim j As Integer
        ' A Pause of 0 or less appends nothing but still advances the progress bar.
        For j = 1 To Pause
            Add_Array_Data(Zeichen_Pause)
        Next j
        Form5.ProgressbarTick(1)
        Exit Sub
Fehler:
        FehlerNachricht("Add_ZeichenPauseToArray")
    End Sub

    Public Sub Add_GruppenpauseToArray(ByVal Pause As Integer)
        On Error GoTo Fehler
        Dim j As Integer
        For j = 1 To Pause
            Add_Array_Data(Gruppen_Pause)
        Next j
        Form5.ProgressbarTick(1)
        Exit Sub
Fehler:
        FehlerNachricht("Add_GruppenpauseToArray")
    End Sub

    Public Function PfadPräfix(ByVal strPfadDateiName As String) As String
        On Error GoTo Fehler
        Dim j As Integer

        ' Stops at the last dot and keeps everything up to and including it: "C:\a\b.mp3" gives
        ' "C:\a\b.", to which SaveArrayToWave adds "wav". Without a dot j ends at 0 and an empty
        ' string comes back.
        For j = Len(strPfadDateiName) To 1 Step -1
            If Mid(strPfadDateiName, j, 1) = "." Then Exit For
        Next

        Return Mid(strPfadDateiName, 1, j)

Fehler:
        FehlerNachricht("PfadPräfix")

    End Function

    Public Function PfadSolo(ByVal strPfadDateiName As String) As String
        On Error GoTo Fehler
        Dim j As Integer

        ' Returns the folder without its trailing "\" or "/", e.g. "C:\a\b.mp3" gives "C:\a".
        ' Without either, j ends at 0 and Mid with length -1 throws.
        For j = Len(strPfadDateiName) To 1 Step -1
            If Mid(strPfadDateiName, j, 1) = "\" Or Mid(strPfadDateiName, j, 1) = "/" Then Exit For
        Next

        Return Mid(strPfadDateiName, 1, j - 1)

Fehler:
        FehlerNachricht("PfadSolo")

    End Function

    Public Sub SchreibeINI_MP3(ByVal strPfadDateiName As String)
        On Error GoTo Fehler

        ' File.Delete does not fail when MP3.ini is missing, so the first save also works.
        DateiLöschen(aktPfad & "\MP3.ini")
        FileOpen(6, aktPfad & "\MP3.ini", OpenMode.Output)
        WriteLine(6, "# ")
        WriteLine(6, "# INI-Datei des Programms  Master of Morse")
        WriteLine(6, "# ")
        WriteLine(6, "# Diese Datei wird vom Programm verwaltet!")
        WriteLine(6, "# Bitte nicht ändern!")
        WriteLine(6, "# ")

        ' WriteLine puts quotes around the string, so the line stored is "Mp3Pfad=C:\a" including
        ' quotes; Analyse_MP3 expects that form.
        WriteLine(6, "Mp3Pfad=" & PfadSolo(strPfadDateiName))

        Form5.ProgressbarTick(1)
        FileClose(6)

        Exit Sub

Fehler:
        FehlerNachricht("SchreibeINI_MP3")
    End Sub

    Public Function Analyse_MP3(ByRef strTextzeile) As String
        On Error GoTo Fehler

        ' The nine characters compared include the opening quote. From character 10 on, the
        ' trailing quote is trimmed, so "Mp3Pfad=C:\Musik" with its quotes gives C:\Musik. Any
        ' other line gives "".
        If (Mid(strTextzeile, 1, 9) = """Mp3Pfad=") Then
            Return Mid(strTextzeile, 10).TrimEnd(""""c)
        Else
            Return ""
        End If

Fehler:
        FehlerNachricht("Analyse_MP3")

    End Function

    Public Function LeseINI_MP3() As String
        On Error GoTo Fehler
        Dim Zeile As String
        Dim MP3Pfad As String = ""

        FileOpen(6, aktPfad & "\MP3.ini", OpenMode.Input)

        ' Each line overwrites MP3Pfad, so only the last line counts; SchreibeINI_MP3 writes the
        ' path line last, after the comment lines.
        Do While Not EOF(6)
            Zeile = LineInput(6)
            MP3Pfad = Analyse_MP3(Zeile)
        Loop
        FileClose(6)

        Form5.ProgressbarTick(1)

        Return MP3Pfad

Fehler:

        'Fehlerbehandlung
        If (Err.Number = 53 Or Err.Number = 52) Then    'File not found
            FileClose(6)
            Exit Function
        End If

        MsgBox(File.LeseLabelTexte(119) & ControlChars.CrLf & Err.Number & " - " & ErrorToString & " -  " & Zeile, _
                            MsgBoxStyle.Critical, "Master of Morse")

        MsgBox(File.LeseLabelTexte(119), MsgBoxStyle.Critical, "Master of Morse")

        Application.Exit()

    End Function

    Public Function SaveArrayToWave() As Boolean
        On Error GoTo Fehler
        Dim SaveFileDialog1 As New SaveFileDialog()
        Dim Dateiname As String
        Dim MP3_Pfad As String = LeseINI_MP3()

        With SaveFileDialog1
            If MP3_Pfad = "" Then
                .InitialDirectory = "C:\"
            Else
                .InitialDirectory = MP3_Pfad
            End If
            .Filter = "mp3 files (*.mp3)|*.mp3|All files (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dateiname = .FileName
                WAV_Name = PfadPräfix(Dateiname) & "wav"
                SchreibeINI_MP3(Dateiname)
            Else        'Dialog mit Cancel abgebrochen
                SoundOfSonder.AbbruchZeiger = True
                Return False
            End If
        End With

        Dim Value As Integer
        Dim Wert() As Byte
        ' The RIFF size at offset 4 is the total minus 8, and the data size at offset 42 is the
        ' total minus the 46-byte header. With 88200 sample bytes Data.Length is 88246, giving
        ' 88238 and 88200. BitConverter uses the machine's byte order, little-endian on x86 as WAV
        ' needs.
        Value = Data.Length - 8
        Wert = BitConverter.GetBytes(Value)
        Data(4) = Wert(0)
        Data(5) = Wert(1)
        Data(6) = Wert(2)
        Data(7) = Wert(3)

        Value = Data.Length - 46
        Wert = BitConverter.GetBytes(Value)
        Data(42) = Wert(0)
        Data(43) = Wert(1)
        Data(44) = Wert(2)
        Data(45) = Wert(3)

        'Save Sound to file 
        Dim fs As New FileStream(WAV_Name, FileMode.Create) 'Speicherdatei erzeugen
        fs.Write(Data, 0, Data.Length) 'Datei schreiben
        fs.Close()

        Return True
Fehler:
        FehlerNachricht("SaveArrayToWave")
    End Function

    ''' <summary>
    ''' Blocks until LAME exits and returns its exit code, or -1 if it cannot be started.
    ''' </summary>
    Private Function RunLame(ByVal arg As String, ByRef OutResult As String, ByRef ErrResult As String) As Integer
        On Error GoTo Fehler
        Dim myProcess As New Process()
        ' Output is not redirected, so OutResult and ErrResult come back as the caller passed
        ' them.
        With myProcess.StartInfo
            .FileName = LAME
            .Arguments = arg
            .WindowStyle = ProcessWindowStyle.Hidden
            .CreateNoWindow = True
            .RedirectStandardOutput = False
            .RedirectStandardError = False
            .UseShellExecute = False
        End With

        ' WaitForExit blocks the calling thread, including the UI, until LAME finishes.
        myProcess.Start()
        myProcess.WaitForExit()
        RunLame = myProcess.ExitCode
        If Not myProcess.HasExited Then
            myProcess.Kill()
        Else
            myProcess.Close()
        End If
        myProcess.Dispose()
        Exit Function
Fehler:
        FehlerNachricht("RunLame")
        RunLame = -1
    End Function

    Public Sub DateiLöschen(ByVal Datei As String)
        On Error GoTo Fehler

        System.IO.File.Delete(Datei)

        Exit Sub

Fehler:
        FehlerNachricht("DateiLöschen")
    End Sub

    Public Sub SaveMP3()
        On Error GoTo Fehler

        ' Form6 is shown during conversion and hidden again afterwards, also when the dialog was
        ' cancelled.
        Form5.Visible = False
        Form6.Visible = True

        Dim Outresult As String = ""
        Dim errresult As String = ""
        Dim erg As Integer

        If SaveArrayToWave() Then
            ' The quotes keep a path with spaces as one argument; no output name is passed, so
            ' LAME picks the MP3 name from the WAV name.
            erg = RunLame("--preset medium """ + WAV_Name + """", Outresult, errresult)
            ' Only exit code 0 removes the temporary WAV. Any other code, including -1 from a
            ' failed start, keeps it and sets AbbruchZeiger.
            If erg = 0 Then
                DateiLöschen(WAV_Name)
            Else
                SoundOfSonder.AbbruchZeiger = True
            End If
        End If
        Form6.Visible = False

        Exit Sub

Fehler:
        FehlerNachricht("SaveMP3")
    End Sub

End Module
