' Decodes Morse hand keying from a key wired to a serial port's CTS or DSR line by polling that
' line in a loop. Schleife drives everything. A closed line starts the hold timer and ends the
' pause timer, and Pause_Ermitteln then classifies the pause as a letter or word gap. An open line
' ends the hold timer, and Zeichen_Ermitteln classifies the element as dit or dah against the
' previous one. Each element feeds Referenz, whose running dit value sets the gap thresholds and
' the shown speed. TimerInit must set mFreq before any timer is read.
Imports System.Runtime.InteropServices
Module TasteMitZweiDrähten_einprägen
    Private Declare Function QueryPerformanceFrequency Lib "kernel32" (ByRef F As Long) As Integer
    Private Declare Function QueryPerformanceCounter Lib "kernel32" (ByRef Cntr As Long) As Integer

    Private Const Int_Max As Integer = 2147483646
    Private Const mClassName As String = "HiPerformanceTimer"

    ''' <summary>
    ''' Holds "Dit" or "Dah", the kind given to the previous element; an element that matches the
    ''' previous length within tolerance repeats this kind.
    ''' </summary>
    Dim letztesBit As String = ""
    ''' <summary>
    ''' 0 until the first element after start, which Zeichen_Ermitteln compares with a dit at the
    ''' stored hand speed instead.
    ''' </summary>
    Dim letzteZeit As Double = 0

    Public Sub TimerInit()
        ' All timer readings divide by mFreq, so a zero frequency is rejected here rather than
        ' producing infinite or undefined times later.
        If QueryPerformanceFrequency(mFreq) = 0 Then
            Throw New System.Exception("HiPerformanceTimer_New" & vbNewLine _
                     & "High performance counter not available!")
        End If
    End Sub

#Region " Open Private Methods & Property "
    ''' <summary>
    ''' Counter ticks per second. Elapsed ticks / mFreq * 10000 gives every hold and pause time in
    ''' tenths of a millisecond.
    ''' </summary>
    Private mFreq As Long
    Private HalteStartValue As Long
    Private HalteStoppValue As Long
    Private PauseStartValue As Long
    Private PauseStoppValue As Long
    Private Halte_Zeit As Double
    Private Pause_Zeit As Double
    ''' <summary>
    ''' The tolerance Prozent applies: 39 percent of a time, e.g. 1000 gives 390.
    ''' </summary>
    Private ProzentSatz As Double = 39
    Private Referenz_Dit As Double
    Private MittelWert As Double
    ''' <summary>
    ''' Replaced by seven reference dits on every IstPauseZuLang call, so this starting value is not
    ''' used there.
    ''' </summary>
    Private Ende_Zeit As Double = 600
    Dim PauseZeiger As Boolean = False
    Dim SuperLangePause As Boolean = False
    ''' <summary>
    ''' True while the key is released and a pause is being timed. Super_Pausen_Zeiger records that
    ''' this pause has already been emitted as a word gap.
    ''' </summary>
    Private Pausen_Zeiger As Boolean = False
    Private Super_Pausen_Zeiger As Boolean = False
    Private HalteRunning As Boolean = False
    Private PauseRunning As Boolean = False

    Public Sub Halte_Timer_Start()
        If Not HalteRunning Then
            QueryPerformanceCounter(HalteStartValue)
            Halte_Zeit = 0
            HalteRunning = True
        End If
    End Sub

    ''' <summary>
    ''' Acts only while running and rounds to whole units. Repeated calls from the loop leave
    ''' Halte_Zeit alone until the caller clears it.
    ''' </summary>
    Public Sub Halte_Timer_Stop()
        If HalteRunning Then
            QueryPerformanceCounter(HalteStoppValue)
            Halte_Zeit = Math.Round((HalteStoppValue - HalteStartValue) / _
              mFreq * 10000.0, 0)
            HalteRunning = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the elapsed time so far without stopping the timer and without rounding.
    ''' </summary>
    Public Sub Halte_Timer_Abfrage()
        If HalteRunning Then
            QueryPerformanceCounter(HalteStoppValue)
            Halte_Zeit = (HalteStoppValue - HalteStartValue) / _
              mFreq * 10000.0
        End If
    End Sub

    Public Sub Pause_Timer_Start()
        If Not PauseRunning Then
            QueryPerformanceCounter(PauseStartValue)
            Pause_Zeit = 0
            PauseRunning = True
        End If
    End Sub

    Public Sub Pause_Timer_Stop()
        If PauseRunning Then
            QueryPerformanceCounter(PauseStoppValue)
            Pause_Zeit = Math.Round((PauseStoppValue - PauseStartValue) / _
              mFreq * 10000.0, 0)
            PauseRunning = False
        End If
    End Sub

    Public Sub Pause_Timer_Abfrage()
        If PauseRunning Then
            QueryPerformanceCounter(PauseStoppValue)
            Pause_Zeit = (PauseStoppValue - PauseStartValue) / _
              mFreq * 10000.0
        End If
    End Sub

    ''' <summary>
    ''' On a full match of received and target text, counts the success, advances the progress bar
    ''' and picks a new random character. Otherwise it may clear the received text.
    ''' </summary>
    Public Sub IstAllesRichtig()
        On Error GoTo PROC_ERR
        If AllgemeineDaten.RX_Zeile.Text = AllgemeineDaten.TX_Zeile.Text _
            And Not AllgemeineDaten.TX_Zeile.Text = "" Then
            AllgemeineDaten.Grafik_Zeile.Text = ""
            AllgemeineDaten.RX_Zeile.Text = ""
            AllgemeineDaten.Fortschritt.Value += 1
            AllgemeineDaten.Zähler.Text = CInt(AllgemeineDaten.Zähler.Text) + 1
            ' When the value reaches Maximum it is reset to Minimum, so the bar starts over.
            If AllgemeineDaten.Fortschritt.Value > _
                                AllgemeineDaten.Fortschritt.Maximum - 1 Then
                AllgemeineDaten.Fortschritt.Value = AllgemeineDaten.Fortschritt.Minimum 'Dadurch mit dem letzten 100% schritt endet die Prograssbar
            End If


            If Tasten.FB_Ein = "EIN" Then Sende.FB()
            TasteAnzeige_einprägen.EulenZählen()
            If TasteAnzeige_einprägen.CheckBox49.Checked = True Then TasteAnzeige_einprägen.Gehörlesen_Ausgabe = True
            TasteAnzeige_einprägen.ZufallsZeichenFestlegen()

        Else
            If Len(AllgemeineDaten.RX_Zeile.Text) > 7 Then
                ' Mid starts at Len-6 and takes four characters, so "[HH]" must end three
                ' characters before the end of the text.
                If Mid(AllgemeineDaten.RX_Zeile.Text, _
                       Len(AllgemeineDaten.RX_Zeile.Text) - 6, 4) = "[HH]" And _
                      TasteAnzeige_einprägen.CheckBox94.Checked = False _
                      Then TasteAnzeige_einprägen.EmpfangeneZeichenLöschen()
            End If
        End If
        Exit Sub
PROC_ERR:
        TastenSound.FehlerNachricht("TasteMitZweiDrähten.IstAllesRichtig")
    End Sub

    Public Sub Super_Pause(ByVal Zeit As Double)
        On Error GoTo PROC_ERR

        AllgemeineDaten.Grafik_Zeile.Text = AllgemeineDaten.Grafik_Zeile.Text & " ; "
        AllgemeineDaten.RX_Zeile.Text = AllgemeineDaten.RX_Zeile.Text & MorseDecoder.Decoder("/")
        Exit Sub
PROC_ERR:
        TastenSound.FehlerNachricht("TasteMitZweiDrähten.Super_Pause")
    End Sub

    Public Sub Pause_Ermitteln(ByVal Zeit As Double)
        On Error GoTo PROC_ERR
        ' Gaps are lengthened by the tolerance before comparison. With Referenz_Dit 500, a pause
        ' of 900 gives 1251, which is at least 1250 and counts as a letter gap. A word gap needs
        ' 3500, i.e. a pause of about 2518 or more.
        If Zeit + Prozent(Zeit) >= Referenz_Dit * 2.5 Then
            If Zeit + Prozent(Zeit) >= Referenz_Dit * 7 Then
                AllgemeineDaten.Grafik_Zeile.Text = AllgemeineDaten.Grafik_Zeile.Text & " ; "
                AllgemeineDaten.RX_Zeile.Text = AllgemeineDaten.RX_Zeile.Text & MorseDecoder.Decoder("/")
            Else
                AllgemeineDaten.Grafik_Zeile.Text = AllgemeineDaten.Grafik_Zeile.Text & "   "
                AllgemeineDaten.RX_Zeile.Text = AllgemeineDaten.RX_Zeile.Text & MorseDecoder.Decoder("*")
            End If
        End If
        Exit Sub
PROC_ERR:
        TastenSound.FehlerNachricht("TasteMitZweiDrähten.Pause_Ermitteln")
    End Sub

    Public Sub IstPauseZuLang()
        Pause_Timer_Abfrage()
        Ende_Zeit = Referenz_Dit * 7
        ' Fires once per pause while the key is still up, so a long gap is shown before the next
        ' press. Super_Pausen_Zeiger blocks repeats.
        If Pause_Zeit > Ende_Zeit And Not Super_Pausen_Zeiger And Pausen_Zeiger Then
            Super_Pausen_Zeiger = True
            Super_Pause(Pause_Zeit)
        End If
    End Sub

    Public Sub Dit()
        AllgemeineDaten.Grafik_Zeile.Text = AllgemeineDaten.Grafik_Zeile.Text & "●"
        AllgemeineDaten.RX_Zeile.Text = AllgemeineDaten.RX_Zeile.Text & MorseDecoder.Decoder(".")
    End Sub

    Public Sub Dah()
        AllgemeineDaten.Grafik_Zeile.Text = AllgemeineDaten.Grafik_Zeile.Text & "="
        AllgemeineDaten.RX_Zeile.Text = AllgemeineDaten.RX_Zeile.Text & MorseDecoder.Decoder("-")
    End Sub

    Public Function Prozent(ByVal Zahl As Double) As Double 'Berechnet die Prozentzahl
        Prozent = ((Zahl / 100) * ProzentSatz)
    End Function

    Public Sub Referenz(ByVal Zeit As Double)
        ' Half-weight running average: an old value of 600 and a new time of 500 give 550. The
        ' first value starts it.
        If MittelWert = 0 Then MittelWert = Zeit
        ' The result also sets Referenz_Dit, and with it the gap thresholds in Pause_Ermitteln and
        ' IstPauseZuLang.
        MittelWert = Math.Round((MittelWert + Zeit) / 2, 2)
        Referenz_Dit = MittelWert
        ' Speed is 60000 / MittelWert. A MittelWert of 600 shows 100.
        AllgemeineDaten.Gesch.Text = Math.Round(60000 / MittelWert, 0)


        Tasten.HandGeschwindigkeit = Math.Round(60000 / MittelWert, 0)
        AllgemeineDaten.AnzeigeGeschwindigkeit.Text = Math.Round(Tasten.HandGeschwindigkeit, 0)

    End Sub

    Public Sub Zeichen_Ermitteln(ByVal aktZeit As Double)
        On Error GoTo PROC_ERR
        ' The loop calls this on every pass while the key is up, with Halte_Zeit already reset to
        ' 0. This guard ignores those calls and any hold under 20 units.
        If aktZeit < 20 Then Exit Sub
        ' The first element: a dit at the stored hand speed (60000 / 60 = 1000) as the previous one.
        If letzteZeit = 0 Then letzteZeit = 60000 / Tasten.HandGeschwindigkeit : letztesBit = "Dit"
        ' A match within ±39 percent repeats the previous kind. With a previous time of 1000, a
        ' hold of 800 spans 488 to 1112 and matches. A hold of 3000 gives a low bound of 1830, so
        ' it is longer and becomes a dah.
        If aktZeit + Prozent(aktZeit) > letzteZeit And aktZeit - Prozent(aktZeit) < letzteZeit Then
            If letztesBit = "Dit" Then
                Dit()
                Referenz(aktZeit)
            Else
                Dah()
                ' A dah is taken as three dits, so only a third of its time goes into the dit
                ' average.
                Referenz(aktZeit / 3)
            End If
        Else
            If aktZeit > letzteZeit Then
                Dah()
                letztesBit = "Dah"
                Referenz(aktZeit / 3)
            Else
                Dit()
                letztesBit = "Dit"
                Referenz(aktZeit)
            End If
        End If
        letzteZeit = aktZeit
        Exit Sub
PROC_ERR:
        TastenSound.FehlerNachricht("TasteMitZweiDrähten.Zeichen_Ermitteln")
    End Sub

    Public Sub Schleife()
        Dim ExitFlag As Boolean

        On Error GoTo PROC_ERR
        If AllgemeineDaten.Akt_Geben = "Geben_Einprägen" Then
            AllgemeineDaten.TX_Zeile = TasteAnzeige_einprägen.Label3
            AllgemeineDaten.RX_Zeile = TasteAnzeige_einprägen.TextBox2
            TasteAnzeige_einprägen.Text = TasteAnzeige_einprägen.Text & "        (" & File.LeseLabelTexte(16) & " )"
        Else : AllgemeineDaten.RX_Zeile = TasteAnzeige_vertiefen.TextBox1
        End If

        TastenSound.TonErzeugen()
        Call TimerInit()
        ' ExitFlag is only set right before Exit Sub. The loop actually ends through Tasten_Stop,
        ' a closed port or an error.
        Do Until ExitFlag
            If Tasten.Tasten_Stop Then Application.DoEvents() : ExitFlag = True : Exit Sub
            If AllgemeineDaten.Akt_Geben = "Geben_Einprägen" Then Tasten.FesteLänge(AllgemeineDaten.Grafik_Zeile.Text, 100) : Tasten.FesteLänge(AllgemeineDaten.RX_Zeile.Text, 50) : Application.DoEvents()
            If Tasten.SerialPort1.IsOpen Then
                If Pausen_Zeiger = True Then IstPauseZuLang()
                ' Either handshake line counts as key down, which allows the key to be wired to
                ' CTS or to DSR.
                If Tasten.SerialPort1.CtsHolding Or Tasten.SerialPort1.DsrHolding Then
                    ' The start and stop calls act only on a state change, so holding the key
                    ' across many passes keeps the first start time.
                    Halte_Timer_Start() : Pause_Timer_Stop() : Pausen_Zeiger = False
                    TastenSound.Ton_An()
                    ' A pause that IstPauseZuLang already closed as a word gap is not decoded again.
                    If Pause_Zeit > 5 And Not Super_Pausen_Zeiger Then Pause_Ermitteln(Pause_Zeit)
                    Pause_Zeit = 0 : Super_Pausen_Zeiger = False
                Else
                    ' Each pass with the key up repeats these calls. Only the first stops the hold
                    ' timer and yields a nonzero Halte_Zeit.
                    Halte_Timer_Stop() : Pause_Timer_Start() : TastenSound.Ton_AUS() : Pausen_Zeiger = True
                    Zeichen_Ermitteln(Halte_Zeit)
                    Halte_Zeit = 0
                End If
            Else : TastenSound.Close_RS232_Port() : Exit Sub
            End If
            Application.DoEvents()
            If AllgemeineDaten.Akt_Geben = "Geben_Einprägen" Then Call IstAllesRichtig()
        Loop
        Exit Sub
PROC_ERR:
        TastenSound.FehlerNachricht("TasteMitZweiDrähten.Schleife")
    End Sub
#End Region

End Module
