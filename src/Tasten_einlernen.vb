' Lets the user tick which letters, digits, punctuation marks and procedural signs to practise,
' and fills TX_Zeile with a line built from ZufallsZeichen, which ErmittelnZufallszeichen supplies
' once per pass. AnKlicken restores the ticks from the character strings held in Tasten, while the
' Keine routines and the two button handlers clear or set whole groups of boxes and then rebuild
' the line through ZufallsZeichenFestlegen. The pass count comes from five radio buttons:
' Durchlaufzahl_Einlesen sets them, and DurchLaufZahl reads them and also writes the count back to
' Tasten.Gruppen_Zahl. Umwandeln_der_Zeichen collapses procedural signs written as [XX] or ^XX
' into single characters before the line goes to WoerterAusgabe, which happens only while
' Gehörlesen_Ausgabe is set.
Partial Public Class TasteAnzeige_einprägen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One-shot flag: when True, the next ZufallsZeichenFestlegen run with CheckBox49 ticked waits,
    ''' hands the converted line to WoerterAusgabe and then resets this to False, so each True
    ''' causes a single spoken output.
    ''' </summary>
    Public Gehörlesen_Ausgabe As Boolean

    ''' <summary>
    ''' AnKlicken fixes the box numbering: CheckBox1 to CheckBox26 stand for A to Z and CheckBox27
    ''' to CheckBox36 for 0 to 9; the punctuation and procedural-sign boxes follow no numeric order,
    ''' so look them up in AnKlicken before changing any group routine.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox34 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox33 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox32 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox31 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox30 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox29 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox28 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox93 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox90 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox89 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox81 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox80 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox41 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox40 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox39 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox52 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox50 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Ticks all ten digit boxes (0 to 9), then calls KeineBoxen, so whatever KeineBoxen changes is
    ''' applied after the digits are set.
    ''' </summary>
    Private Sub AlleZahlenChecked()
        CheckBox27.Checked = True
        CheckBox28.Checked = True
        CheckBox29.Checked = True
        CheckBox30.Checked = True
        CheckBox31.Checked = True
        CheckBox32.Checked = True
        CheckBox33.Checked = True
        CheckBox34.Checked = True
        CheckBox35.Checked = True
        CheckBox36.Checked = True

        KeineBoxen()
        ' Lets the message loop process the pending check changes before focus is moved, so their
        ' handlers and repainting are done first.
        System.Windows.Forms.Application.DoEvents()
        Button2.Select()  'Focus auf Button2 setzen, weil sonst wird RadioButton1 gewählt, dann sind alle Boxen ausgefüllt
    End Sub
    ''' <summary>
    ''' Ticks every digit and rebuilds the practice line so it can draw on the new selection
    ''' straight away.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Call AlleZahlenChecked()

        ZufallsZeichenFestlegen()

        Button2.Select()  'Focus auf Button2 setzen, weil sonst wird RadioButton1 gewählt, dann sind alle Boxen ausgefüllt
    End Sub

    ''' <summary>
    ''' Unticks the ten digit boxes; unlike AlleZahlenChecked it does not call KeineBoxen or move
    ''' focus itself.
    ''' </summary>
    Sub KeineZahlen()
        CheckBox27.Checked = False
        CheckBox28.Checked = False
        CheckBox29.Checked = False
        CheckBox30.Checked = False
        CheckBox31.Checked = False
        CheckBox32.Checked = False
        CheckBox33.Checked = False
        CheckBox34.Checked = False
        CheckBox35.Checked = False
        CheckBox36.Checked = False
    End Sub
    ''' <summary>
    ''' Unticks the ten boxes that AnKlicken maps to [AR], [AS], [BK], [BT], [CL], [CQ], [HH], [KA],
    ''' [KN] and [SK].
    ''' </summary>
    Sub KeineBetriebszeichen()
        CheckBox80.Checked = False
        CheckBox81.Checked = False
        CheckBox82.Checked = False
        CheckBox83.Checked = False
        CheckBox85.Checked = False
        CheckBox86.Checked = False
        CheckBox94.Checked = False
        CheckBox89.Checked = False
        CheckBox90.Checked = False
        CheckBox93.Checked = False
    End Sub
    ''' <summary>
    ''' Unticks the ten punctuation boxes that AnKlicken sets (. ? , / ' ) + - ; @); CheckBox50 and
    ''' CheckBox52, which EineZahlAusgewaehlt also counts, are left as they are.
    ''' </summary>
    Sub KeineSonderzeichen()
        CheckBox53.Checked = False
        CheckBox54.Checked = False
        CheckBox55.Checked = False
        CheckBox56.Checked = False
        CheckBox57.Checked = False
        CheckBox59.Checked = False
        CheckBox60.Checked = False
        CheckBox61.Checked = False
        CheckBox62.Checked = False
        CheckBox38.Checked = False

        Button2.Select()  'Focus auf Button2 setzen, weil sonst wird RadioButton1 gewählt, dann sind alle Boxen ausgefüllt
    End Sub
    ''' <summary>
    ''' Unticks the letter boxes A to Z; CheckBox39 to CheckBox41, which EinBuchstabeAusgewaehlt
    ''' also counts, stay unchanged.
    ''' </summary>
    Sub KeineBuchstaben()
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        CheckBox8.Checked = False
        CheckBox9.Checked = False
        CheckBox10.Checked = False
        CheckBox11.Checked = False
        CheckBox12.Checked = False
        CheckBox13.Checked = False
        CheckBox14.Checked = False
        CheckBox15.Checked = False
        CheckBox16.Checked = False
        CheckBox17.Checked = False
        CheckBox18.Checked = False
        CheckBox19.Checked = False
        CheckBox20.Checked = False
        CheckBox21.Checked = False
        CheckBox22.Checked = False
        CheckBox23.Checked = False
        CheckBox24.Checked = False
        CheckBox25.Checked = False
        CheckBox26.Checked = False
    End Sub
    ''' <summary>
    ''' Removes every digit from the selection and rebuilds the line; if nothing else is ticked,
    ''' ZufallsZeichenFestlegen leaves the previous text in place.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call KeineZahlen()
        ZufallsZeichenFestlegen()

        Button2.Select()  'Focus auf Button2 setzen, weil sonst wird RadioButton1 gewählt, dann sind alle Boxen ausgefüllt
    End Sub
    ''' <summary>
    ''' Only ever sets boxes to ticked, never clears them, so a box whose character is missing from
    ''' the Tasten strings keeps its current state; characters without a matching Case are ignored.
    ''' </summary>
    Public Sub AnKlicken()
        ' Any runtime error, such as a null string from Tasten, jumps to the handler, which
        ' reports through TastenSound.FehlerNachricht instead of raising the error.
        On Error GoTo Error_AnKlicken
        Dim Buchstaben, Zahlen, Ch, Sonderzeichen As String
        Dim i, j As Integer

        Buchstaben = Tasten.Buchstaben
        Zahlen = Tasten.Ziffern
        Sonderzeichen = Tasten.ZeichenSonder
        Ch = Tasten.BetriebsZeichen
        ' Chars is zero-based, so the loop runs from 0 to length minus 1; an empty string skips
        ' the loop.
        For i = 0 To Len(Buchstaben) - 1
            Select Case Buchstaben.Chars(i)
                Case "A"
                    CheckBox1.Checked = True
                Case "B"
                    CheckBox2.Checked = True
                Case "C"
                    CheckBox3.Checked = True
                Case "D"
                    CheckBox4.Checked = True
                Case "E"
                    CheckBox5.Checked = True
                Case "F"
                    CheckBox6.Checked = True
                Case "G"
                    CheckBox7.Checked = True
                Case "H"
                    CheckBox8.Checked = True
                Case "I"
                    CheckBox9.Checked = True
                Case "J"
                    CheckBox10.Checked = True
                Case "K"
                    CheckBox11.Checked = True
                Case "L"
                    CheckBox12.Checked = True
                Case "M"
                    CheckBox13.Checked = True
                Case "N"
                    CheckBox14.Checked = True
                Case "O"
                    CheckBox15.Checked = True
                Case "P"
                    CheckBox16.Checked = True
                Case "Q"
                    CheckBox17.Checked = True
                Case "R"
                    CheckBox18.Checked = True
                Case "S"
                    CheckBox19.Checked = True
                Case "T"
                    CheckBox20.Checked = True
                Case "U"
                    CheckBox21.Checked = True
                Case "V"
                    CheckBox22.Checked = True
                Case "W"
                    CheckBox23.Checked = True
                Case "X"
                    CheckBox24.Checked = True
                Case "Y"
                    CheckBox25.Checked = True
                Case "Z"
                    CheckBox26.Checked = True
            End Select  'Buchstaben
        Next 'Buchstaben
        System.Windows.Forms.Application.DoEvents()

        For j = 0 To Len(Zahlen) - 1
            Select Case Zahlen.Chars(j)
                Case "0"
                    CheckBox27.Checked = True
                Case "1"
                    CheckBox28.Checked = True
                Case "2"
                    CheckBox29.Checked = True
                Case "3"
                    CheckBox30.Checked = True
                Case "4"
                    CheckBox31.Checked = True
                Case "5"
                    CheckBox32.Checked = True
                Case "6"
                    CheckBox33.Checked = True
                Case "7"
                    CheckBox34.Checked = True
                Case "8"
                    CheckBox35.Checked = True
                Case "9"
                    CheckBox36.Checked = True
            End Select  'Zahlen
        Next 'Zahlen
        System.Windows.Forms.Application.DoEvents()

        For j = 0 To Len(Sonderzeichen) - 1
            Select Case Sonderzeichen.Chars(j)
                Case "."
                    CheckBox53.Checked = True
                Case "?"
                    CheckBox54.Checked = True
                Case ","
                    CheckBox55.Checked = True
                Case "/"
                    CheckBox56.Checked = True
                Case "'"
                    CheckBox57.Checked = True
                Case ")"
                    CheckBox59.Checked = True
                Case "+"
                    CheckBox60.Checked = True
                Case "-"
                    CheckBox61.Checked = True
                Case ";"
                    CheckBox62.Checked = True
                Case "@"
                    CheckBox38.Checked = True
            End Select  'Sonderzeichen
        Next 'Sonderzeichen
        System.Windows.Forms.Application.DoEvents()

        ' Mid is one-based and slides a four-character window over every position, so a sign is
        ' found wherever it sits, with or without separators; for "[KN][SK]" the windows at 1 and
        ' 5 match and tick CheckBox90 and CheckBox93.
        For j = 1 To Len(Ch)
            Select Case Mid(Ch, j, 4)
                Case "[AR]"
                    CheckBox80.Checked = True
                Case "[AS]"
                    CheckBox81.Checked = True
                Case "[BK]"
                    CheckBox82.Checked = True
                Case "[BT]"
                    CheckBox83.Checked = True
                Case "[CL]"
                    CheckBox85.Checked = True
                Case "[CQ]"
                    CheckBox86.Checked = True
                Case "[KA]"
                    CheckBox89.Checked = True
                Case "[KN]"
                    CheckBox90.Checked = True
                Case "[SK]"
                    CheckBox93.Checked = True
                Case "[HH]"
                    CheckBox94.Checked = True
            End Select  'Betriebszeichen
        Next 'Betriebszeichen
        Exit Sub
Error_AnKlicken:
        Call TastenSound.FehlerNachricht("RS232OhneKeyer_Anzeige - AnKlicken")
    End Sub

    ''' <summary>
    ''' Walks the string once, turning each known procedural sign into one substitute character and
    ''' copying everything else unchanged; for example "CQ [KN]" gives "CQ !" and "^SK" gives "ß".
    ''' </summary>
    Function Umwandeln_der_Zeichen(ByRef ZeichenKette As String) As String
        'ruft aus der Zeichenkette die wiederzugebenden Zeichen aus
        'und formt diese um auf die Töne und gibt zurück
        Dim NeueZeichenKette As String = "", Zeichen4Stellen As String, Zeichen3Stellen As String
        Dim Index As Integer
        For Index = 0 To Len(ZeichenKette) - 1
            ' An opening bracket or caret is never copied itself: if the following letters match
            ' no known sign it is dropped and the loop carries on with the next character, so
            ' "[XY]" becomes "XY]".
            If ZeichenKette.Chars(Index) = "[" Then
                ' Index is zero-based but Mid is one-based, hence Index + 1; near the end Mid
                ' returns fewer than four characters, which then matches nothing.
                Zeichen4Stellen = Mid(ZeichenKette, Index + 1, 4)
                If Zeichen4Stellen = "[AR]" Then
                    NeueZeichenKette = NeueZeichenKette & "µ"
                    ' Adding 3 here plus the loop's own step of 1 skips all four characters of the
                    ' bracketed sign; the caret forms below add 2 to skip three.
                    Index = Index + 3
                ElseIf Zeichen4Stellen = "[AS]" Then
                    NeueZeichenKette = NeueZeichenKette & "%"
                    Index = Index + 3
                ElseIf Zeichen4Stellen = "[BK]" Then
                    NeueZeichenKette = NeueZeichenKette & "&"
                    Index = Index + 3
                ElseIf Zeichen4Stellen = "[BT]" Then
                    NeueZeichenKette = NeueZeichenKette & "#"
                    Index = Index + 3
                ElseIf Zeichen4Stellen = "[CL]" Then
                    NeueZeichenKette = NeueZeichenKette & "<"
                    Index = Index + 3
                ElseIf Zeichen4Stellen = "[CQ]" Then
                    NeueZeichenKette = NeueZeichenKette & ">"
                    Index = Index + 3
                ElseIf Zeichen4Stellen = "[HH]" Then
                    NeueZeichenKette = NeueZeichenKette & "|"
                    Index = Index + 3
                ElseIf Zeichen4Stellen = "[KA]" Then
                    NeueZeichenKette = NeueZeichenKette & "°"
                    Index = Index + 3
                ElseIf Zeichen4Stellen = "[KN]" Then
                    NeueZeichenKette = NeueZeichenKette & "!"
                    Index = Index + 3
                ElseIf Zeichen4Stellen = "[SK]" Then
                    NeueZeichenKette = NeueZeichenKette & "ß"
                    Index = Index + 3
                End If
            ElseIf ZeichenKette.Chars(Index) = "^" Then
                Zeichen3Stellen = Mid(ZeichenKette, Index + 1, 3)
                If Zeichen3Stellen = "^AR" Then
                    NeueZeichenKette = NeueZeichenKette & "µ"
                    Index = Index + 2
                ElseIf Zeichen3Stellen = "^AS" Then
                    NeueZeichenKette = NeueZeichenKette & "%"
                    Index = Index + 2
                ElseIf Zeichen3Stellen = "^BK" Then
                    NeueZeichenKette = NeueZeichenKette & "&"
                    Index = Index + 2
                ElseIf Zeichen3Stellen = "^BT" Then
                    NeueZeichenKette = NeueZeichenKette & "#"
                    Index = Index + 2
                ElseIf Zeichen3Stellen = "^CL" Then
                    NeueZeichenKette = NeueZeichenKette & "<"
                    Index = Index + 2
                ElseIf Zeichen3Stellen = "^CQ" Then
                    NeueZeichenKette = NeueZeichenKette & ">"
                    Index = Index + 2
                ElseIf Zeichen3Stellen = "^HH" Then
                    NeueZeichenKette = NeueZeichenKette & "|"
                    Index = Index + 2
                ElseIf Zeichen3Stellen = "^KA" Then
                    NeueZeichenKette = NeueZeichenKette & "°"
                    Index = Index + 2
                ElseIf Zeichen3Stellen = "^KN" Then
                    NeueZeichenKette = NeueZeichenKette & "!"
                    Index = Index + 2
                ElseIf Zeichen3Stellen = "^SK" Then
                    NeueZeichenKette = NeueZeichenKette & "ß"
                    Index = Index + 2
                End If
            Else
                NeueZeichenKette = NeueZeichenKette & ZeichenKette.Chars(Index)
            End If
        Next Index
        Return NeueZeichenKette
    End Function

#Region "Zufallszeichen Ermittel und Abspeichern"
    ''' <summary>
    ''' Rebuilds TX_Zeile only when at least one box is ticked, running DurchLaufZahl passes (0 when
    ''' no radio button is set, which leaves the line empty).
    ''' </summary>
    Public Sub ZufallsZeichenFestlegen()
        Dim t As Integer = 1
        Dim vv As Integer
        ' EineZahlAusgewaehlt also counts the punctuation boxes and EinBuchstabeAusgewaehlt also
        ' counts the procedural-sign boxes, so selecting only those still builds groups. With
        ' nothing selected TX_Zeile keeps its old text.
        If EineZahlAusgewaehlt() Or EinBuchstabeAusgewaehlt() Then

            TX_Zeile.Text = ""

            ' With CheckBox49 ticked, each pass takes a single item from ZufallsZeichen at
            ' position t instead of the whole string, and the line gets one trailing " * " at the
            ' end.
            If CheckBox49.Checked = True Then
                For vv = 1 To DurchLaufZahl()
                    Call ErmittelnZufallszeichen()
                    ' Chars(t - 1) and Mid(..., t, ...) address the same position because Chars
                    ' counts from 0 and Mid from 1; on a "[" the four-character sign is copied
                    ' whole and t moves past it, e.g. from 1 to 5.
                    If Mid(ZufallsZeichen.Chars(t - 1), 1, 1) = "[" Then
                        TX_Zeile.Text = TX_Zeile.Text & Mid(ZufallsZeichen, t, 4)
                        t = t + 4
                    Else
                        ' Spaces and asterisks are skipped and not copied, but t still advances by
                        ' one.
                        If ZufallsZeichen.Chars(t - 1) <> " " And ZufallsZeichen.Chars(t - 1) <> "*" Then
                            TX_Zeile.Text = TX_Zeile.Text & ZufallsZeichen.Chars(t - 1)
                        End If
                        t = t + 1
                    End If
                    ' Stops early once t has passed the end of ZufallsZeichen, so fewer items than
                    ' DurchLaufZahl may be taken.
                    If t > Len(ZufallsZeichen) Then Exit For
                Next vv

                ' The spoken output uses the line before " * " is appended, converted by
                ' Umwandeln_der_Zeichen so procedural signs reach WoerterAusgabe as single
                ' characters.
                If Gehörlesen_Ausgabe = True Then
                    Call _Wait(1)
                    WoerterAusgabe(Umwandeln_der_Zeichen(TX_Zeile.Text))
                    Gehörlesen_Ausgabe = False
                End If

                TX_Zeile.Text = TX_Zeile.Text & " * "

            Else
                ' Without CheckBox49 each pass appends the whole ZufallsZeichen followed by " * ",
                ' so three passes give "G1 * G2 * G3 * ".
                For vv = 1 To DurchLaufZahl()
                    Call ErmittelnZufallszeichen()
                    If TX_Zeile.Text = "" Then
                        TX_Zeile.Text = ZufallsZeichen & " * "
                    Else
                        TX_Zeile.Text = TX_Zeile.Text & ZufallsZeichen & " * "
                    End If
                Next vv
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Clearing all five buttons first means a value outside 1 to 5 leaves none ticked, and
    ''' DurchLaufZahl then returns 0.
    ''' </summary>
    Public Sub Durchlaufzahl_Einlesen(ByVal Gruppen_Zahl As Integer)

        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        RadioButton5.Checked = False
        Select Case Gruppen_Zahl
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True
            Case 5
                RadioButton5.Checked = True
        End Select
    End Sub
    ''' <summary>
    ''' Checks the buttons in order, so if several were ticked the highest one wins; with none
    ''' ticked it returns 0. The result is also stored in Tasten.Gruppen_Zahl on every call.
    ''' </summary>
    Public Function DurchLaufZahl() As Integer
        Dim Gruppen_Zahl As Integer
        If RadioButton1.Checked Then Gruppen_Zahl = 1
        If RadioButton2.Checked Then Gruppen_Zahl = 2
        If RadioButton3.Checked Then Gruppen_Zahl = 3
        If RadioButton4.Checked Then Gruppen_Zahl = 4
        If RadioButton5.Checked Then Gruppen_Zahl = 5
        Tasten.Gruppen_Zahl = Gruppen_Zahl
        Return Gruppen_Zahl
    End Function
    ''' <summary>
    ''' True when any digit box or any of the punctuation boxes, including CheckBox50 and
    ''' CheckBox52, is ticked; ZufallsZeichenFestlegen uses it as half of its guard.
    ''' </summary>
    Public Function EineZahlAusgewaehlt() As Boolean
        If CheckBox27.Checked Or CheckBox28.Checked Or CheckBox29.Checked Or CheckBox30.Checked Or CheckBox31.Checked Or _
            CheckBox32.Checked Or CheckBox33.Checked Or CheckBox34.Checked Or CheckBox35.Checked Or CheckBox36.Checked Or _
            CheckBox61.Checked Or CheckBox50.Checked Or CheckBox59.Checked Or CheckBox55.Checked Or CheckBox53.Checked Or _
            CheckBox56.Checked Or CheckBox52.Checked Or CheckBox62.Checked Or CheckBox54.Checked Or CheckBox38.Checked Or CheckBox57.Checked Or CheckBox60.Checked Then
            Return True

        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' True when any letter box, CheckBox39 to CheckBox41, or any procedural-sign box is ticked; it
    ''' forms the other half of the guard in ZufallsZeichenFestlegen.
    ''' </summary>
    Public Function EinBuchstabeAusgewaehlt() As Boolean
        If CheckBox1.Checked Or CheckBox2.Checked Or CheckBox3.Checked Or CheckBox4.Checked Or CheckBox5.Checked Or _
            CheckBox6.Checked Or CheckBox7.Checked Or CheckBox8.Checked Or CheckBox9.Checked Or CheckBox10.Checked Or _
            CheckBox11.Checked Or CheckBox12.Checked Or CheckBox13.Checked Or CheckBox14.Checked Or CheckBox15.Checked Or _
            CheckBox16.Checked Or CheckBox17.Checked Or CheckBox18.Checked Or CheckBox19.Checked Or CheckBox20.Checked Or _
            CheckBox21.Checked Or CheckBox22.Checked Or CheckBox23.Checked Or CheckBox24.Checked Or CheckBox25.Checked Or _
            CheckBox26.Checked Or CheckBox39.Checked Or CheckBox40.Checked Or CheckBox41.Checked Or _
            CheckBox80.Checked Or CheckBox81.Checked Or CheckBox82.Checked Or CheckBox83.Checked Or CheckBox85.Checked Or _
            CheckBox86.Checked Or CheckBox94.Checked Or _
            CheckBox89.Checked Or CheckBox90.Checked Or CheckBox93.Checked Then
            Return True

        Else
            Return False
        End If
    End Function
End Class
