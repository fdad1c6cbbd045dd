''' <summary>
''' Decodes Morse input one symbol per call. Dots and dashes build up a numeric code in module-level
''' state, and a '*' or '/' terminator looks that code up and returns the letter, digit, punctuation
''' or bracketed prosign. Because links, rechts, oben and summe persist between calls, the symbols
''' for one character must reach Decoder in order. A terminator or an over-long sequence resets that
''' state. testDecoder runs Decoder over a whole string and shows the joined result.
''' </summary>
Module MorseDecoder
    Dim links As Integer = 0
    Dim rechts As Integer = 0
    Dim oben As Integer = 0
    Dim summe = 0
    Dim SternFlag As Integer = 0

    Sub testDecoder(ByVal TestZeichen As String)
        Dim puffer As String = ""
        ' Passes each zero-based Char to Decoder in order, separators included, so the shared
        ' state sees the full sequence.
        For i = 0 To Len(TestZeichen) - 1
            puffer = puffer + Decoder(TestZeichen(i))
        Next
        MsgBox(puffer)
    End Sub

    ''' <summary>
    ''' Returns text only for a terminator, or '§' for that symbol; a dot or dash returns an empty
    ''' string and only updates the shared state.
    ''' </summary>
    Public Function Decoder(ByVal Zeichen As Char) As String
        ' Any other character is rejected before the state is touched, so a partial sequence
        ' already in progress survives the message.
        If Not (Zeichen = "." Or Zeichen = "-" Or Zeichen = "*" Or Zeichen = "/" Or Zeichen = "§") Then
            MsgBox("Modul: MorseDecoder.Decoder" + vbNewLine + "   . -  * " _
                   + File.LeseLabelTexte(114), MsgBoxStyle.Information, "Master of Morse")
            Return ""
        End If
        ' oben = 0 means no sequence is in progress. The weights start at 1 for a dot and 64 for a
        ' dash in the first position, and they double with each position.
        If oben = 0 Then
            summe = 0
            oben = 1 'zum ersten Mal
            links = 1
            rechts = 64
        End If
        ' After nine positions the weights have doubled past 256 and 16384 at the same time. A
        ' tenth call in that sequence therefore abandons it, shows the graphic row and returns the
        ' marker.
        If links > 256 Then oben = 0 : Grafik_Zeile.Visible = True : Return "¿"
        If rechts > 16384 Then oben = 0 : Grafik_Zeile.Visible = True : Return "¿"
        ' The code is 1 plus the weight of each element. For '.-' the dot gives 1+1=2, then the
        ' dash gives 2+128=130, which the table maps to A.
        If Zeichen = "." Then summe = oben + links 'link.
        If Zeichen = "-" Then summe = oben + rechts 'rechts.
        Decoder = ""
        links = links * 2
        rechts = rechts * 2

        oben = summe
        ' '§' clears summe but oben keeps the partial code, so further elements continue from it.
        ' A terminator straight after it finds summe 0 and yields nothing.
        If Zeichen = "§" Then summe = 0 : Return "§"
        ' A terminator with summe 0, such as a leading '*', returns an empty string and leaves
        ' oben 0, so the decoder stays reset.
        If (Zeichen = "*" Or Zeichen = "/") And summe > 0 Then
            oben = 0
            Select Case summe
                Case 2 : Decoder = Decoder + "E"
                Case 65 : Decoder = Decoder + "T"
                Case 4 : Decoder = Decoder + "I"
                Case 130 : Decoder = Decoder + "A"
                Case 67 : Decoder = Decoder + "N"
                Case 193 : Decoder = Decoder + "M"
                Case 8 : Decoder = Decoder + "S"
                Case 260 : Decoder = Decoder + "U"
                Case 134 : Decoder = Decoder + "R"
                Case 386 : Decoder = Decoder + "W"
                Case 71 : Decoder = Decoder + "D"
                Case 323 : Decoder = Decoder + "K"
                Case 197 : Decoder = Decoder + "G"
                Case 449 : Decoder = Decoder + "O"
                Case 16 : Decoder = Decoder + "H"
                Case 520 : Decoder = Decoder + "V"
                Case 268 : Decoder = Decoder + "F"
                Case 772 : Decoder = Decoder + "Ü"
                Case 142 : Decoder = Decoder + "L"
                Case 646 : Decoder = Decoder + "Ä"
                Case 394 : Decoder = Decoder + "P"
                Case 898 : Decoder = Decoder + "J"
                ' When TasteAnzeigeVertiefen_aktiv is set and Betriebszeichen_anzeigen is not,
                ' this code is shown as plain punctuation, otherwise in bracket form. Codes 1103
                ' and 662 follow the same rule.
                Case 851 : If TasteAnzeigeVertiefen_aktiv And Not Betriebszeichen_anzeigen Then Decoder = Decoder + "(" Else Decoder = Decoder + "[KN]"
                Case 79 : Decoder = Decoder + "B"
                Case 583 : Decoder = Decoder + "X"
                Case 331 : Decoder = Decoder + "C"
                Case 835 : Decoder = Decoder + "Y"
                Case 205 : Decoder = Decoder + "Z"
                Case 709 : Decoder = Decoder + "Q"
                Case 457 : Decoder = Decoder + "Ö"
                Case 961 : Decoder = Decoder + "ch"
                Case 1985 : Decoder = Decoder + "Ø"
                Case 977 : Decoder = Decoder + "9"
                Case 473 : Decoder = Decoder + "8"
                Case 221 : Decoder = Decoder + "7"
                Case 599 : Decoder = Decoder + "/"
                Case 1103 : If TasteAnzeigeVertiefen_aktiv And Not Betriebszeichen_anzeigen Then Decoder = Decoder + "=" Else Decoder = Decoder + "[BT]"
                Case 95 : Decoder = Decoder + "6"
                Case 1922 : Decoder = Decoder + "1"
                Case 1796 : Decoder = Decoder + "2"
                Case 1544 : Decoder = Decoder + "3"
                Case 1040 : Decoder = Decoder + "4"
                Case 32 : Decoder = Decoder + "5"
                Case 505 : Decoder = Decoder + ":"
                Case 3277 : Decoder = Decoder + ","
                Case 1387 : Decoder = Decoder + ";"
                Case 1954 : Decoder = Decoder + "'"
                Case 1450 : Decoder = Decoder + "@"
                Case 2710 : Decoder = Decoder + "."
                Case 1198 : Decoder = Decoder + """"
                Case 2836 : Decoder = Decoder + "_"
                Case 820 : Decoder = Decoder + "?"
                Case 1355 : Decoder = Decoder + "[KA]"
                Case 662 : If TasteAnzeigeVertiefen_aktiv And Not Betriebszeichen_anzeigen Then Decoder = Decoder + "+" Else Decoder = Decoder + "[AR]"
                Case 158 : Decoder = Decoder + "[AS]"
                Case 2584 : Decoder = Decoder + "[SK]"
                Case 256 : Decoder = Decoder + "[HH]"
                Case 11659 : Decoder = Decoder + "[CQ]"
                Case 5231 : Decoder = Decoder + "[BK]"
                Case 2587 : Decoder = Decoder + "[CL]"
                Case 2143 : Decoder = Decoder + "-"
                Case 2899 : Decoder = Decoder + ")"

                ' An unknown code returns at once, so no word separator is added even when the
                ' terminator was '/'.
                Case Else : Grafik_Zeile.Visible = True : Return " ¿ "
            End Select
            ' '/' ends both the character and the word, adding a plain space or ' * ' under the
            ' same flag rule as the prosigns.
            If Zeichen = "/" Then
                If TasteAnzeigeVertiefen_aktiv And Not Betriebszeichen_anzeigen Then
                    Decoder = Decoder + " "
                Else
                    Decoder = Decoder + " * "
                End If
            End If
            Return Decoder
        End If
        Return ""
    End Function

End Module
