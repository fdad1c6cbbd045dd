Module Sende
    Sub MasterOfMorse()
        send("Master Of Morse")
    End Sub
    Sub k()
        send("k")
    End Sub
    Sub FB()
        send("fb")
    End Sub
    Sub send(Sendetext As String)

        Dim konstantesEndzeichen As Double = 0.2   'Pausenzeit (irgendein Wert)
        ' The word gap is 3 × 0.2 = 0.6.
        Dim Pause = 3.0 * konstantesEndzeichen   'Pausenzeit zw. 2 Worten (irgendein Wert)

        Sendetext = Sendetext.ToLower   'Text in Kleinbuchstaben umwandeln

        ' Clears any cancel left from an earlier send, so only a cancel during this call stops it.
        If SoundOfSonder.AbbruchZeiger = True Then SoundOfSonder.AbbruchZeiger = False   'Abbruch vor dem Senden zurücksetzen
        For CharZeiger = 0 To Len(Sendetext) - 1
            ' Cancel is checked only here, so it takes effect before the next character.
            If SoundOfSonder.AbbruchZeiger = True Then Exit Sub

            If Sendetext(CharZeiger) = " " Then   'wenn Character ein Leerzeichen ist,dann warte...
                SoundOfSonder._Wait(Pause)
            Else    'ansonsten sende Character
                SoundOfSonder.Play("!# " + Sendetext(CharZeiger))
                SoundOfSonder._Wait(konstantesEndzeichen)
            End If
        Next

    End Sub
End Module
