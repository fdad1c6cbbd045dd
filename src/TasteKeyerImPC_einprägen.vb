''' <summary>
''' Keyer test of TasteAnzeige_einprägen (Button7): keys PARIS through the sidetone. Test is set
''' while it runs, so another click on Button7 does not start it again.
''' </summary>
Module TasteKeyerImPC_einprägen

    Public Test As Boolean = False

    Public Sub KeyerTest()
        On Error GoTo L0
        ' PARIS is 50 dits and counts as 5 characters, so at KeyerGeschwindigkeit characters per
        ' minute a dit lasts 60000 / (KeyerGeschwindigkeit * 10) ms, as in Referenz (60 gives 100 ms).
        Dim DitZeit As Double = 6000 / Tasten.KeyerGeschwindigkeit
        Test = True
        For Each Zeichen As Char In ".--. .- .-. .. ..."
            If Zeichen = " " Then
                SoundOfSonder._Wait(2 * DitZeit / 1000)
            Else
                TastenSound.Ton_An()
                SoundOfSonder._Wait(If(Zeichen = "."c, 1, 3) * DitZeit / 1000)
                TastenSound.Ton_AUS()
                SoundOfSonder._Wait(DitZeit / 1000)
            End If
        Next
        Test = False
        Exit Sub
L0:
        Test = False
        TastenSound.FehlerNachricht("TasteKeyerImPC_einprägen.KeyerTest")
    End Sub

End Module
