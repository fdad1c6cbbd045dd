''' <summary>
''' Holds the single DirectSound device and looping tone buffer. TonErzeugen must run before
''' Ton_An, which uses dsBuffer without a Nothing check.
''' </summary>
Module TastenSound
    Public DS As Microsoft.DirectX.DirectSound.Device
    Public dsBuffer As Microsoft.DirectX.DirectSound.SecondaryBuffer
    Public wvFormat As Microsoft.DirectX.DirectSound.WaveFormat
    Public Beschreibung As Microsoft.DirectX.DirectSound.BufferDescription

    ''' <summary>
    ''' Ton_läuft links Ton_An and Ton_AUS. It is set only after the fade-in and cleared before
    ''' Stop, so Ton_An while sounding or Ton_AUS while silent does nothing.
    ''' </summary>
    Dim Ton_läuft As Boolean
    Public HilfsBuffer(1) As Short

    Public Sub TonErzeugen()
        On Error GoTo Fehler
        Dim Amplitude As Integer
        Dim Bufferlänge As Double

        Dim Hilfsindex As Integer = 0

        Dim Tonhöhe As Integer
        Tonhöhe = Tasten.Tonhöhe
        ' Rounds to the nearest multiple of 10: 437 gives 440, and since Math.Round sends halves
        ' to even, 425 gives 420. A multiple of 10 puts a whole number of cycles into the
        ' half-second buffer (440 Hz gives 220), so the looped wave ends where it began.
        Tonhöhe = CInt(System.Math.Round(Tonhöhe / 10, 0) * 10)

        ' Each call replaces DS and dsBuffer with new objects; Ton_An and Ton_AUS work on the
        ' latest pair.
        DS = New Microsoft.DirectX.DirectSound.Device

        ' The cooperative level is tied to the Tasten form's window and set before any buffer is
        ' created on the device.
        DS.SetCooperativeLevel(Tasten, Microsoft.DirectX.DirectSound.CooperativeLevel.Normal)

        ' Format tag 1 is uncompressed PCM.
        wvFormat.FormatTag = 1
        wvFormat.BitsPerSample = 16
        ' The samples below are one mono stream.
        wvFormat.Channels = 1
        wvFormat.SamplesPerSecond = 44100
        ' Mono 16 bit gives 1 * 16 / 8 = 2 bytes per frame and 44100 * 2 = 88200 bytes per
        ' second.
        wvFormat.BlockAlign = CShort(wvFormat.Channels * wvFormat.BitsPerSample / 8)
        wvFormat.AverageBytesPerSecond = wvFormat.SamplesPerSecond * wvFormat.BlockAlign

        Beschreibung = New Microsoft.DirectX.DirectSound.BufferDescription(wvFormat)

        ' BufferBytes counts bytes, so 44100 bytes hold 22050 two-byte frames: half a second.
        Beschreibung.BufferBytes = wvFormat.SamplesPerSecond

        Beschreibung.Flags = 0

        ' ControlVolume lets Ton_An and Ton_AUS change Volume for their fades; GlobalFocus keeps
        ' the tone audible while another window has focus.
        Beschreibung.ControlVolume = True
        Beschreibung.ControlFrequency = True
        Beschreibung.GlobalFocus = True

        dsBuffer = New Microsoft.DirectX.DirectSound.SecondaryBuffer(Beschreibung, DS)

        Dim Längeinsec As Double = 0.5

        Bufferlänge = wvFormat.SamplesPerSecond * Längeinsec + 1
        ' Bufferlänge is 44100 * 0.5 + 1 = 22051, so the array gets 22052 elements. CShort caps
        ' the bound at 32767, so a Längeinsec above about 0.74 overflows here.
        ReDim HilfsBuffer(CShort(Bufferlänge))

        ' Since the sine never exceeds 1 in size, samples stay within plus or minus 10000, inside
        ' the Short range.
        Amplitude = 10000

        ' Fills indices 0 to 22050; element 22051 stays 0. At 440 Hz, index 25 gives 10000 *
        ' sin(2π * 440 * 25 / 44100), about 10000.
        For Hilfsindex = 0 To CInt(wvFormat.SamplesPerSecond * Längeinsec)
            HilfsBuffer(Hilfsindex) = CShort(Amplitude * System.Math.Sin(2 * System.Math.PI * Tonhöhe * Hilfsindex / wvFormat.SamplesPerSecond))
        Next

        ' DirectSound volume is in hundredths of a decibel: 0 is full level and negative values
        ' attenuate.
        dsBuffer.Volume = Tasten.LautstärkeTasten
        dsBuffer.Write(0, HilfsBuffer, Microsoft.DirectX.DirectSound.LockFlag.EntireBuffer)

        Exit Sub
Fehler:
        ' After a failure dsBuffer may still be Nothing, or it may hold the buffer from an earlier
        ' call.
        FehlerNachricht("TastenSound.TonErzeugen")
    End Sub

    Public Sub Ton_An()
        Dim v As Integer
        If Not Ton_läuft And Tasten.Ton_Ein = "EIN" Then
            ' Playback starts muted and is then stepped up. With LautstärkeTasten 0 and Fade_IN
            ' 10 the step is 600, giving -6000, -5400, ... 0. A Fade_IN of zero throws, and a step
            ' that rounds to 0 never ends the loop.
            dsBuffer.Volume = -6000
            ' Looping repeats the half-second buffer until Ton_AUS calls Stop.
            dsBuffer.Play(0, Microsoft.DirectX.DirectSound.BufferPlayFlags.Looping)          'Ton Anmachen
            For v = -6000 To Tasten.LautstärkeTasten Step CInt((6000 - Tasten.LautstärkeTasten) / Tasten.Fade_IN)
                dsBuffer.Volume = v
            Next
            Ton_läuft = True
        End If
    End Sub

    Public Sub Ton_AUS()
        Dim v As Integer
        ' This check lets Ton_AUS run before TonErzeugen, e.g. from FehlerNachricht.
        If dsBuffer IsNot Nothing Then
            If Ton_läuft Then
                ' This mirrors the fade-in. With LautstärkeTasten 0 and Fade_OUT 10 the step is
                ' -600, and the same zero rules hold for Fade_OUT.
                For v = Tasten.LautstärkeTasten To -6000 Step CInt((-6000 + Tasten.LautstärkeTasten) / Tasten.Fade_OUT)
                    dsBuffer.Volume = v
                Next
                Ton_läuft = False
                ' Stop runs only after the volume has been faded down to -6000.
                dsBuffer.Stop()
            End If
        End If
    End Sub

    Public Sub FehlerNachricht(ByVal Routine As String)
        ' And evaluates both sides; an error 57 while the port is closed goes to the general
        ' dialog below.
        If Err.Number = 57 And Tasten.SerialPort1.IsOpen Then
            ' Whatever the user answers, this branch raises Tasten_Stop, closes the port, fades
            ' the tone out and ends the process.
            MsgBox("Modul: " & Routine & ControlChars.CrLf & ControlChars.CrLf _
                                                  & "COM - Port - Error" & ControlChars.CrLf & ControlChars.CrLf _
                                                   & "Nr.: " & Err.Number.ToString _
                                                   & "   -   " & Err.Description _
                                                   & ControlChars.CrLf _
                                                   & "Kritischer Fehler erkannt", _
                                                   MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "Master of Morse")
            Err.Number = 0
            Tasten.Tasten_Stop = True
            Tasten.SerialPort1.Close()
            Application.DoEvents()
            Ton_AUS()
            Environment.Exit(0)
            Application.Exit()
        Else
            Dim Antwort As MsgBoxResult = MsgBox("Modul: " & Routine & ControlChars.CrLf _
                                 & "Nr.: " & Err.Number.ToString _
                                 & "   -   " & Err.Description _
                                   , MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "Master of Morse")
            ' OK returns to the caller, whose handler then leaves its routine; Cancel stops Tasten
            ' and ends the process.
            Select Case Antwort
                Case MsgBoxResult.Cancel
                    Tasten.Tasten_Stop = True
                    Ton_AUS()
                    Application.DoEvents()
                    Environment.Exit(0)
                    Application.Exit()
                Case Else
            End Select
        End If
    End Sub

    Public Sub Open_RS232_Port(ByVal PortBezeichner As String)
        On Error GoTo Fehler
        ' An open port is closed first, so both a new name and a reopen start from a closed port.
        If Tasten.SerialPort1.IsOpen Then
            Close_RS232_Port()
            Application.DoEvents()
        End If
        ' An empty name opens nothing. If Label1 shows text 12, the port list is reloaded, and
        ' when no port exists text 12 stays and the routine ends. In every other case Label1 shows
        ' text 19.
        If PortBezeichner <> "" Then
            Tasten.SerialPort1.PortName = PortBezeichner
            Tasten.SerialPort1.Handshake = System.IO.Ports.Handshake.None
            ' The line runs at 1200 baud with 8 data bits, no parity, two stop bits and no
            ' handshake.
            Tasten.SerialPort1.BaudRate = 1200
            Tasten.SerialPort1.Parity = System.IO.Ports.Parity.None
            Tasten.SerialPort1.StopBits = System.IO.Ports.StopBits.Two
            Tasten.SerialPort1.DataBits = 8
            Tasten.SerialPort1.Open()
            Tasten.Label1.Text = PortBezeichner + " " + File.LeseLabelTexte(18)
            ' DTR, the label and the button change only after Open succeeds; a failing Open jumps
            ' to Fehler first.
            Tasten.SerialPort1.DtrEnable = True
            Tasten.Button2.Visible = True
            Application.DoEvents()
        Else
            If Tasten.Label1.Text = File.LeseLabelTexte(12) Then
                Tasten.ListBox1.Items.Clear()
                Tasten.ListBox1.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
                If Tasten.ListBox1.Items.Count = 0 Then
                    Tasten.Label1.Text = File.LeseLabelTexte(12)
                    Exit Sub
                End If
            End If
            Tasten.Label1.Text = File.LeseLabelTexte(19)
        End If
        Exit Sub
Fehler:
        FehlerNachricht("TastenSound.Open_RS232_Port")
    End Sub

    Public Sub Close_RS232_Port()
        On Error GoTo Fehler
        If Tasten.SerialPort1.IsOpen Then
            Tasten.SerialPort1.Close()
            Application.DoEvents()
            Tasten.SerialPort1.Dispose()
            Application.DoEvents()
            Tasten.Label1.Text = "Bitte einen Port auswählen!"
        End If
        Exit Sub
Fehler:
        FehlerNachricht("TastenSound.Close_RS232_Port")
    End Sub


End Module
