Module SoundOfSonder

    ''' <summary>
    ''' The program folder: the current directory, as MasterControlProgramm and WAVtoMP3 take it.
    ''' </summary>
    Public AktPfad As String = My.Computer.FileSystem.CurrentDirectory

    Public AbbruchZeiger As Boolean = False

    Public DitZeit As Double = 0.06
    Public PunktAbstand As Double = 8
    Public ZeichenPause As Double = DitZeit * 8
    Public GruppenPause As Double = DitZeit * 8 * 2.4

    Public LautStaerke As Integer = 0
    Public INI_Datei As String = ""
    Public VariableWortLaenge As Boolean = False
    Public Fünfergruppen As String = "10"

    Public BpM As String = ""
    Public BpM_perHand As Boolean = False

    Public Sub Play(ByVal Name As String)
    End Sub

    Public Sub _Wait(ByVal Sekunden As Double)
    End Sub

    Public Sub TonausgabeBeginnen()
    End Sub

    Public Sub TonausgabeBeenden()
    End Sub

    Public Sub WoerterAusgabe(ByVal Text As String)
    End Sub

    Public Sub MorseZeichenErstellen(ByVal Text As String)
    End Sub

    Public Function MorseTextBereinigen(ByVal Text As String) As String
        Return Text
    End Function

    Public Sub LektionLaden(ByVal Datei As String)
    End Sub

End Module
