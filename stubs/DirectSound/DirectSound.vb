' Stand-in for Managed DirectX sound (Microsoft.DirectX.DirectSound), which no registry serves and
' which drives a sound device this machine lacks. It has only the members MasterOfMorse calls.
' A buffer keeps its data, its volume and whether it plays: a looping buffer until Stop, a once-buffer
' for its length in real time. Nothing is heard. When the environment variable MOM_SOUND_TRACE names
' a file, every Play and Stop appends one line to it:
'   <milliseconds>\tPlay|Stop\t<source file name, or "tone">\t<volume>

Namespace Microsoft.DirectX.DirectSound

    Public Enum CooperativeLevel
        Normal = 1
        Priority = 2
        WritePrimary = 3
    End Enum

    Public Enum LockFlag
        None = 0
        FromWriteCursor = 1
        EntireBuffer = 2
    End Enum

    Public Enum BufferPlayFlags
        [Default] = 0
        Looping = 1
    End Enum

    Public Structure WaveFormat
        Public FormatTag As Short
        Public Channels As Short
        Public SamplesPerSecond As Integer
        Public AverageBytesPerSecond As Integer
        Public BlockAlign As Short
        Public BitsPerSample As Short
    End Structure

    Public Class Device
        ''' <summary>
        ''' SetCooperativeLevel does nothing here, while in Managed DirectX it sets how the device
        ''' shares the sound hardware with other applications while the owner window has focus.
        ''' </summary>
        Public Sub SetCooperativeLevel(ByVal owner As System.Windows.Forms.Control, ByVal level As CooperativeLevel)
        End Sub
    End Class

    Public Class BufferDescription
        Public Format As WaveFormat
        Public BufferBytes As Integer
        Public Flags As Integer
        Public ControlVolume As Boolean
        Public ControlFrequency As Boolean
        Public GlobalFocus As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal format As WaveFormat)
            Me.Format = format
        End Sub
    End Class

    Public Class BufferStatus
        Public Playing As Boolean
        Public Looping As Boolean
    End Class

    Public Class SecondaryBuffer
        Private Shared ReadOnly TraceLock As New Object
        Private ReadOnly Quelle As String
        Private ReadOnly Format As WaveFormat
        Private Daten As Byte()
        Private Schleife As Boolean
        Private Läuft As Boolean
        Private Ende As Long

        Public Volume As Integer

        Public Sub New(ByVal description As BufferDescription, ByVal parent As Device)
            Quelle = "tone"
            Format = description.Format
            ReDim Daten(description.BufferBytes - 1)
        End Sub

        ''' <summary>Loads a PCM WAV file: its fmt chunk gives the format, its data chunk the sound.</summary>
        Public Sub New(ByVal fileName As String, ByVal parent As Device)
            Quelle = Path.GetFileName(fileName.Replace("\", "/"))
            Using br As New BinaryReader(New FileStream(fileName, FileMode.Open, FileAccess.Read))
                br.ReadBytes(12)
                Do While br.BaseStream.Position + 8 <= br.BaseStream.Length
                    Dim id As String = System.Text.Encoding.ASCII.GetString(br.ReadBytes(4))
                    Dim size As Integer = br.ReadInt32()
                    Dim chunk As Byte() = br.ReadBytes(size)
                    If id = "fmt " Then
                        Format.FormatTag = BitConverter.ToInt16(chunk, 0)
                        Format.Channels = BitConverter.ToInt16(chunk, 2)
                        Format.SamplesPerSecond = BitConverter.ToInt32(chunk, 4)
                        Format.AverageBytesPerSecond = BitConverter.ToInt32(chunk, 8)
                        Format.BlockAlign = BitConverter.ToInt16(chunk, 12)
                        Format.BitsPerSample = BitConverter.ToInt16(chunk, 14)
                    ElseIf id = "data" Then
                        Daten = chunk
                    End If
                Loop
            End Using
            If Daten Is Nothing OrElse Format.AverageBytesPerSecond = 0 Then Throw New InvalidDataException(fileName)
        End Sub

        ''' <summary>
        ''' The flags are ignored here: the copy always starts at bufferStartingLocation, while in
        ''' DirectSound FromWriteCursor starts it at the current write cursor and EntireBuffer locks
        ''' the whole buffer.
        ''' </summary>
        Public Sub Write(ByVal bufferStartingLocation As Integer, ByVal data As Array, ByVal flags As LockFlag)
            Dim n As Integer = Math.Min(Buffer.ByteLength(data), Daten.Length - bufferStartingLocation)
            Buffer.BlockCopy(data, 0, Daten, bufferStartingLocation, n)
        End Sub

        ''' <summary>
        ''' The priority is ignored here, while DirectSound uses it to allocate hardware voices for
        ''' buffers created with deferred location.
        ''' </summary>
        Public Sub Play(ByVal priority As Integer, ByVal flags As BufferPlayFlags)
            Schleife = (flags And BufferPlayFlags.Looping) <> 0
            Läuft = True
            Ende = Stopwatch.GetTimestamp() + CLng(Daten.Length / Format.AverageBytesPerSecond * Stopwatch.Frequency)
            Spur("Play")
        End Sub

        Public Sub [Stop]()
            Läuft = False
            Spur("Stop")
        End Sub

        Public ReadOnly Property Status As BufferStatus
            Get
                If Läuft And Not Schleife And Stopwatch.GetTimestamp() >= Ende Then Läuft = False
                Return New BufferStatus With {.Playing = Läuft, .Looping = Läuft And Schleife}
            End Get
        End Property

        Private Sub Spur(ByVal was As String)
            Dim datei As String = Environment.GetEnvironmentVariable("MOM_SOUND_TRACE")
            If String.IsNullOrEmpty(datei) Then Return
            Dim ms As Double = Stopwatch.GetTimestamp() * 1000.0 / Stopwatch.Frequency
            SyncLock TraceLock
                System.IO.File.AppendAllText(datei, ms.ToString("0.0", Globalization.CultureInfo.InvariantCulture) & vbTab & was & vbTab & Quelle & vbTab & Volume & vbLf)
            End SyncLock
        End Sub
    End Class

End Namespace
