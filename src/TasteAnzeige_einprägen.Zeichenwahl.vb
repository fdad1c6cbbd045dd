' Lets the user choose which letters, digits, punctuation marks and bracketed two-letter tags take
' part in an exercise, and turns that choice into random groups of five items. Every character
' check box feeds CheckBox_Geändert. It rebuilds the four selection strings on Tasten, then either
' shows an info message when nothing at all is selected or regenerates the characters and resizes
' the font of TX_Zeile. ErmittelnZufallszeichen reads the same check boxes directly rather than
' the strings on Tasten. Three preset boxes (44, 45 and 47) replace the whole selection with a
' fixed set, and the five radio buttons store a group count on Tasten before regenerating.
Partial Public Class TasteAnzeige_einprägen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ZufallsZeichen with exactly five items picked at random from the checked boxes. Each
    ''' pass draws one number from 1 to 68. Any number matches at most one entry, so a pass adds
    ''' zero or one item, and Zz counts the items up to five. Numbers with no entry (37, 43, 53, 56,
    ''' 57, 60, 61), or whose box is unchecked, just cause another pass, so every checked item has
    ''' the same 1-in-68 chance on each pass.
    ''' </summary>
    Public Sub ErmittelnZufallszeichen()
        ' Zkorrekt holds the raw draw, and only in the letter branch is it shifted into a
        ' character code.
        Dim Zkorrekt As Integer
        Dim Zz As Integer

        Zz = 0

        ' Reset here, so the result never carries items from an earlier call. Bracketed tags add
        ' four characters each, so the string can be longer than five characters while still
        ' holding five items.
        ZufallsZeichen = ""

        cont:
        ' Without an argument, Randomize reseeds from the system timer, and here that happens on
        ' every pass of the loop.
        Randomize()
        ' Rnd returns a value from 0 up to but not including 1, so this lies between 1 and 68. For
        ' example, Rnd() = 0.5 gives Int(35) = 35, which is the entry for the digit 8.
        Zkorrekt = Int((68 * Rnd()) + 1)
        ' Draws 1 to 26 are letters. Adding 64 turns them into the character codes 65 to 90, 'A'
        ' to 'Z', so a draw of 3 becomes 67 and yields "C" when CheckBox3 is checked.
        If Zkorrekt > 0 And Zkorrekt < 27 Then
            Zkorrekt += 64
            If CheckBox1.Checked And Zkorrekt = 65 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox2.Checked And Zkorrekt = 66 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox3.Checked And Zkorrekt = 67 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox4.Checked And Zkorrekt = 68 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox5.Checked And Zkorrekt = 69 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox6.Checked And Zkorrekt = 70 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox7.Checked And Zkorrekt = 71 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox8.Checked And Zkorrekt = 72 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox9.Checked And Zkorrekt = 73 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox10.Checked And Zkorrekt = 74 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox11.Checked And Zkorrekt = 75 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox12.Checked And Zkorrekt = 76 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox13.Checked And Zkorrekt = 77 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox14.Checked And Zkorrekt = 78 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox15.Checked And Zkorrekt = 79 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox16.Checked And Zkorrekt = 80 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox17.Checked And Zkorrekt = 81 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox18.Checked And Zkorrekt = 82 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox19.Checked And Zkorrekt = 83 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox20.Checked And Zkorrekt = 84 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox21.Checked And Zkorrekt = 85 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox22.Checked And Zkorrekt = 86 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox23.Checked And Zkorrekt = 87 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox24.Checked And Zkorrekt = 88 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox25.Checked And Zkorrekt = 89 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
            If CheckBox26.Checked And Zkorrekt = 90 Then ZufallsZeichen &= Chr(Zkorrekt) : Zz += 1
        Else
            ' Draws 27 to 68 are compared unshifted, so 67 and 68 below mean the quote and colon
            ' entries, not the letters C and D of the branch above. Draws 27 to 36 are the digits,
            ' with 27 appended as "Ø".
            If CheckBox27.Checked And Zkorrekt = 27 Then ZufallsZeichen &= "Ø" : Zz += 1
            If CheckBox28.Checked And Zkorrekt = 28 Then ZufallsZeichen &= "1" : Zz += 1
            If CheckBox29.Checked And Zkorrekt = 29 Then ZufallsZeichen &= "2" : Zz += 1
            If CheckBox30.Checked And Zkorrekt = 30 Then ZufallsZeichen &= "3" : Zz += 1
            If CheckBox31.Checked And Zkorrekt = 31 Then ZufallsZeichen &= "4" : Zz += 1
            If CheckBox32.Checked And Zkorrekt = 32 Then ZufallsZeichen &= "5" : Zz += 1
            If CheckBox33.Checked And Zkorrekt = 33 Then ZufallsZeichen &= "6" : Zz += 1
            If CheckBox34.Checked And Zkorrekt = 34 Then ZufallsZeichen &= "7" : Zz += 1
            If CheckBox35.Checked And Zkorrekt = 35 Then ZufallsZeichen &= "8" : Zz += 1
            If CheckBox36.Checked And Zkorrekt = 36 Then ZufallsZeichen &= "9" : Zz += 1

            ' The quote and colon use draws 67 and 68, while 37 and 43 have no entry at all and
            ' are always redrawn.
            If CheckBox50.Checked And Zkorrekt = 67 Then ZufallsZeichen &= """" : Zz += 1
            If CheckBox52.Checked And Zkorrekt = 68 Then ZufallsZeichen &= ":" : Zz += 1
            If CheckBox53.Checked And Zkorrekt = 38 Then ZufallsZeichen &= "." : Zz += 1
            If CheckBox54.Checked And Zkorrekt = 39 Then ZufallsZeichen &= "?" : Zz += 1
            If CheckBox55.Checked And Zkorrekt = 40 Then ZufallsZeichen &= "," : Zz += 1
            If CheckBox56.Checked And Zkorrekt = 41 Then ZufallsZeichen &= "/" : Zz += 1
            If CheckBox57.Checked And Zkorrekt = 42 Then ZufallsZeichen &= "'" : Zz += 1
            If CheckBox59.Checked And Zkorrekt = 44 Then ZufallsZeichen &= ")" : Zz += 1
            If CheckBox60.Checked And Zkorrekt = 45 Then ZufallsZeichen &= "-" : Zz += 1
            If CheckBox61.Checked And Zkorrekt = 46 Then ZufallsZeichen &= "_" : Zz += 1
            If CheckBox62.Checked And Zkorrekt = 47 Then ZufallsZeichen &= ";" : Zz += 1
            If CheckBox38.Checked And Zkorrekt = 48 Then ZufallsZeichen &= "@" : Zz += 1


            ' Each tag is appended as one four-character item but counts only once toward the
            ' five.
            If CheckBox80.Checked And Zkorrekt = 49 Then ZufallsZeichen &= "[AR]" : Zz += 1
            If CheckBox81.Checked And Zkorrekt = 50 Then ZufallsZeichen &= "[AS]" : Zz += 1
            If CheckBox82.Checked And Zkorrekt = 51 Then ZufallsZeichen &= "[BK]" : Zz += 1
            If CheckBox83.Checked And Zkorrekt = 52 Then ZufallsZeichen &= "[BT]" : Zz += 1
            If CheckBox85.Checked And Zkorrekt = 54 Then ZufallsZeichen &= "[CL]" : Zz += 1
            If CheckBox86.Checked And Zkorrekt = 55 Then ZufallsZeichen &= "[CQ]" : Zz += 1
            If CheckBox89.Checked And Zkorrekt = 58 Then ZufallsZeichen &= "[KA]" : Zz += 1
            If CheckBox90.Checked And Zkorrekt = 59 Then ZufallsZeichen &= "[KN]" : Zz += 1
            If CheckBox93.Checked And Zkorrekt = 62 Then ZufallsZeichen &= "[SK]" : Zz += 1
            If CheckBox94.Checked And Zkorrekt = 63 Then ZufallsZeichen &= "[HH]" : Zz += 1

            ' Draws 64 to 66 give Ä, Ö and Ü. Their boxes 39 to 41 are collected with the letters
            ' by BuchstabenStellen.
            If CheckBox39.Checked And Zkorrekt = 64 Then ZufallsZeichen &= "Ä" : Zz += 1
            If CheckBox40.Checked And Zkorrekt = 65 Then ZufallsZeichen &= "Ö" : Zz += 1
            If CheckBox41.Checked And Zkorrekt = 66 Then ZufallsZeichen &= "Ü" : Zz += 1


        End If
        ' The loop only ends once five items have been collected, so at least one box listed above
        ' must be checked before this runs. CheckBox44, 45, 47, 48 and 51 contribute no entries
        ' here.
        If Zz <> 5 Then GoTo cont
    End Sub
    ''' <summary>
    ''' Picks a font size for TX_Zeile from its current character count, so it has to run after
    ''' anything that changes that text.
    ''' </summary>
    Public Sub TX_Länge_Feststellen()
        Dim Zahl As Integer
        Dim länge As Integer

        ' Len counts characters, so a bracketed tag such as [KN] in the text counts as four.
        Zahl = Len(TX_Zeile.Text)
        ' 24 characters get 42 points, up to 32 get 32 and longer text 26; shorter text gets 50
        ' points. For example, 40 characters are shown at 26 points.
        If Zahl = 24 Then
            länge = 42
        ElseIf Zahl > 24 And Zahl <= 32 Then
            länge = 32
        ElseIf Zahl > 32 Then
            länge = 26
        Else
            länge = 50
        End If
        ' A new Font object replaces the control's font on every call, even when the size is
        ' unchanged. Only the point size varies; the family stays fixed.
        TX_Zeile.Font = New Font("Microsoft Sans Serif", länge)
    End Sub

    ''' <summary>
    ''' Clears Label1 and TextBox2 but leaves Label1 visible, unlike the clearing at the end of
    ''' CheckBox_Geändert.
    ''' </summary>
    Public Sub RXZeile_löschen()
        Label1.Text = ""
        TextBox2.Text = ""
    End Sub

    ''' <summary>
    ''' The five radio button handlers differ only in the value stored, 1 to 5. CheckedChanged is
    ''' raised on unchecking as well as on checking, so switching from one button to another runs
    ''' this sequence for both buttons.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' The count is stored before regenerating, so ZufallsZeichenFestlegen runs with the new
        ' value already on Tasten.
        Tasten.Gruppen_Zahl = 1
        RXZeile_löschen()
        ZufallsZeichenFestlegen()
        ' Resizing comes after regeneration because it measures whatever TX_Zeile holds at that
        ' moment.
        TX_Länge_Feststellen()
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Same sequence as RadioButton1, storing a group count of 2.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Tasten.Gruppen_Zahl = 2
        RXZeile_löschen()
        ZufallsZeichenFestlegen()
        TX_Länge_Feststellen()
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Same sequence, storing a group count of 3.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Tasten.Gruppen_Zahl = 3
        RXZeile_löschen()
        ZufallsZeichenFestlegen()
        TX_Länge_Feststellen()
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Same sequence, storing a group count of 4.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Tasten.Gruppen_Zahl = 4
        RXZeile_löschen()
        ZufallsZeichenFestlegen()
        TX_Länge_Feststellen()
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Same sequence, storing a group count of 5.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Tasten.Gruppen_Zahl = 5
        RXZeile_löschen()
        ZufallsZeichenFestlegen()
        TX_Länge_Feststellen()
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Collects the checked letters in alphabet order, followed by Ä, Ö and Ü, and stores them on
    ''' Tasten.Buchstaben. With nothing checked the stored value is an empty string, which
    ''' CheckBox_Geändert tests for.
    ''' </summary>
    Public Sub BuchstabenStellen()
        Dim Buchstaben As String

        Buchstaben = ""
        If CheckBox1.Checked Then Buchstaben &= "A"
        If CheckBox2.Checked Then Buchstaben &= "B"
        If CheckBox3.Checked Then Buchstaben &= "C"
        If CheckBox4.Checked Then Buchstaben &= "D"
        If CheckBox5.Checked Then Buchstaben &= "E"
        If CheckBox6.Checked Then Buchstaben &= "F"
        If CheckBox7.Checked Then Buchstaben &= "G"
        If CheckBox8.Checked Then Buchstaben &= "H"
        If CheckBox9.Checked Then Buchstaben &= "I"
        If CheckBox10.Checked Then Buchstaben &= "J"
        If CheckBox11.Checked Then Buchstaben &= "K"
        If CheckBox12.Checked Then Buchstaben &= "L"
        If CheckBox13.Checked Then Buchstaben &= "M"
        If CheckBox14.Checked Then Buchstaben &= "N"
        If CheckBox15.Checked Then Buchstaben &= "O"
        If CheckBox16.Checked Then Buchstaben &= "P"
        If CheckBox17.Checked Then Buchstaben &= "Q"
        If CheckBox18.Checked Then Buchstaben &= "R"
        If CheckBox19.Checked Then Buchstaben &= "S"
        If CheckBox20.Checked Then Buchstaben &= "T"
        If CheckBox21.Checked Then Buchstaben &= "U"
        If CheckBox22.Checked Then Buchstaben &= "V"
        If CheckBox23.Checked Then Buchstaben &= "W"
        If CheckBox24.Checked Then Buchstaben &= "X"
        If CheckBox25.Checked Then Buchstaben &= "Y"
        If CheckBox26.Checked Then Buchstaben &= "Z"
        If CheckBox39.Checked Then Buchstaben &= "Ä"
        If CheckBox40.Checked Then Buchstaben &= "Ö"
        If CheckBox41.Checked Then Buchstaben &= "Ü"

        With Tasten
            .Buchstaben = Buchstaben
        End With
    End Sub
    ''' <summary>
    ''' Digits come out in ascending order. Zero is stored as "0" here, while
    ''' ErmittelnZufallszeichen appends "Ø" for the same CheckBox27.
    ''' </summary>
    Public Sub ZahlenStellen()
        Dim Ziffern As String

        Ziffern = ""
        If CheckBox27.Checked Then Ziffern &= "0"
        If CheckBox28.Checked Then Ziffern &= "1"
        If CheckBox29.Checked Then Ziffern &= "2"
        If CheckBox30.Checked Then Ziffern &= "3"
        If CheckBox31.Checked Then Ziffern &= "4"
        If CheckBox32.Checked Then Ziffern &= "5"
        If CheckBox33.Checked Then Ziffern &= "6"
        If CheckBox34.Checked Then Ziffern &= "7"
        If CheckBox35.Checked Then Ziffern &= "8"
        If CheckBox36.Checked Then Ziffern &= "9"

        With Tasten
            .Ziffern = Ziffern
        End With
    End Sub
    ''' <summary>
    ''' Order follows the box numbers except for CheckBox38's "@", which comes last. These are the
    ''' same boxes ErmittelnZufallszeichen maps to draws 38 to 48, 67 and 68.
    ''' </summary>
    Public Sub SonderzeichenStellen()
        Dim SZeichen As String

        SZeichen = ""
        If CheckBox50.Checked Then SZeichen &= """"
        If CheckBox52.Checked Then SZeichen &= ":"
        If CheckBox53.Checked Then SZeichen &= "."
        If CheckBox54.Checked Then SZeichen &= "?"
        If CheckBox55.Checked Then SZeichen &= ","
        If CheckBox56.Checked Then SZeichen &= "/"
        If CheckBox57.Checked Then SZeichen &= "'"
        If CheckBox59.Checked Then SZeichen &= ")"
        If CheckBox60.Checked Then SZeichen &= "-"
        If CheckBox61.Checked Then SZeichen &= "_"
        If CheckBox62.Checked Then SZeichen &= ";"
        If CheckBox38.Checked Then SZeichen &= "@"

        With Tasten
            .ZeichenSonder = SZeichen
        End With
    End Sub
    ''' <summary>
    ''' Tags are joined without a separator, four characters each. For example, with AR and KN
    ''' checked the stored value is "[AR][KN]", of length 8.
    ''' </summary>
    Public Sub BetriebszeichenStellen()
        Dim Betriebszeichen As String

        Betriebszeichen = ""
        If CheckBox80.Checked Then Betriebszeichen &= "[AR]"
        If CheckBox81.Checked Then Betriebszeichen &= "[AS]"
        If CheckBox82.Checked Then Betriebszeichen &= "[BK]"
        If CheckBox83.Checked Then Betriebszeichen &= "[BT]"
        If CheckBox85.Checked Then Betriebszeichen &= "[CL]"
        If CheckBox86.Checked Then Betriebszeichen &= "[CQ]"
        If CheckBox89.Checked Then Betriebszeichen &= "[KA]"
        If CheckBox90.Checked Then Betriebszeichen &= "[KN]"
        If CheckBox93.Checked Then Betriebszeichen &= "[SK]"
        If CheckBox94.Checked Then Betriebszeichen &= "[HH]"

        With Tasten
            .BetriebsZeichen = Betriebszeichen
        End With

    End Sub

    ''' <summary>
    ''' True when any of CheckBox44, 45, 47, 48 or 51 is checked. VB's Or evaluates every operand,
    ''' which is harmless here because reading Checked has no side effects.
    ''' </summary>
    Public Function EinProgrammAusgewaehlt() As Boolean
        If CheckBox44.Checked Or CheckBox45.Checked Or CheckBox47.Checked Or CheckBox48.Checked Or CheckBox51.Checked Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Common handler for every character box. The four ...Stellen calls must run first, because
    ''' the emptiness test below reads the strings they have just stored on Tasten.
    ''' </summary>
    Public Sub CheckBox_Geändert()
        BuchstabenStellen()
        ZahlenStellen()
        SonderzeichenStellen()
        BetriebszeichenStellen()
        ' A checked box from EinProgrammAusgewaehlt counts as a selection even when all four
        ' strings are empty. Only when both are absent does it show message 50 and skip
        ' regeneration, for example when the last remaining letter is unchecked with nothing else
        ' selected.
        If Tasten.BetriebsZeichen = "" And Tasten.Buchstaben = "" And Tasten.Ziffern = "" And Tasten.ZeichenSonder = "" _
              And EinProgrammAusgewaehlt() = False Then
            Prolog.MsgInfo("", 50)
        Else
            ZufallsZeichenFestlegen()
            TX_Länge_Feststellen()
        End If
        ' Whichever branch ran, Label1 is cleared and hidden, TextBox2 is emptied, and Button2
        ' takes the SignalMarker colour and the focus, so nothing shown for the old characters
        ' remains.
        Label1.Text = ""
        Label1.Visible = False
        TextBox2.Text = ""
        Button2.BackColor = SignalMarker
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Unchecks the five boxes tested by EinProgrammAusgewaehlt. Each change raises that box's
    ''' CheckedChanged, and CheckBox44, 45 and 47 react to being unchecked only by selecting
    ''' Button2.
    ''' </summary>
    Public Sub AnschlägeLöschen()
        CheckBox44.Checked = False
        CheckBox45.Checked = False
        CheckBox47.Checked = False
        CheckBox48.Checked = False
        CheckBox51.Checked = False
    End Sub

    ''' <summary>
    ''' Each character box handler only forwards to CheckBox_Geändert. CheckedChanged fires only on
    ''' an actual change, so a preset that sets several boxes regenerates once per box it changes.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox19.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox20_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox20.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox21.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox22_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox22.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox23_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox23.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox24_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox24.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox25_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox25.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox26_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox26.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox27_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox27.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox28.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox29.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox30_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox30.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox31_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox31.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox32_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox32.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox33_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox33.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox34_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox34.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox35_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox35.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox36_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox36.CheckedChanged
        CheckBox_Geändert()
    End Sub

    ''' <summary>
    ''' CheckBox38 supplies "@" and is handled like the punctuation boxes, although its number lies
    ''' outside 50 to 62.
    ''' </summary>
    Private Sub CheckBox38_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox38.CheckedChanged
        CheckBox_Geändert()
    End Sub

    ''' <summary>
    ''' The quote mark box; like every box here it is read again in full by SonderzeichenStellen
    ''' rather than updated on its own.
    ''' </summary>
    Private Sub CheckBox50_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox50.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox52_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox52.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox53_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox53.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox54_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox54.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox55_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox55.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox56_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox56.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox57_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox57.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox58_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox59_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox59.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox60_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox60.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox61_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox61.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox62_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox62.CheckedChanged
        CheckBox_Geändert()
    End Sub

    ''' <summary>
    ''' The tag boxes 80 to 94 feed BetriebszeichenStellen the same way, with the whole string
    ''' rebuilt each time.
    ''' </summary>
    Private Sub CheckBox80_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox80.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox81_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox81.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox82_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox82.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox83_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox83.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox84_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox85_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox85.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox86_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox86.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox89_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox89.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox90_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox90.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox93_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox93.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox94_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox94.CheckedChanged
        CheckBox_Geändert()
    End Sub

    ''' <summary>
    ''' Runs the keyer test only while Test is False, then returns the focus to Button2 either way.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If Test = False Then TasteKeyerImPC_einprägen.KeyerTest()
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Handles both CheckedChanged and Click, so a mouse click on this box runs the body once for
    ''' each event.
    ''' </summary>
    Private Sub CheckBox44_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox44.CheckedChanged, _
  CheckBox44.Click
        ' Nothing but the focus move happens on uncheck, so clearing the preset leaves its
        ' characters checked.
        If CheckBox44.Checked = True Then
            ' The Keine... calls run before the preset boxes are set, so whatever they change
            ' cannot undo the preset that follows.
            KeineBuchstaben()
            KeineZahlen()
            KeineSonderzeichen()
            KeineBetriebszeichen()
            ' The other preset boxes and CheckBox94 ([HH]) are unchecked, so this preset stays the
            ' only one active. Each of these changes re-enters that box's own handler, which only
            ' selects Button2 when unchecked.
            CheckBox45.Checked = False
            CheckBox47.Checked = False
            CheckBox48.Checked = False
            CheckBox51.Checked = False
            CheckBox94.Checked = False
            ' The preset is T, N, D, B and the digit 6. Each assignment that changes a box raises
            ' CheckBox_Geändert, so the characters are regenerated once per such box.
            CheckBox20.Checked = True
            CheckBox14.Checked = True
            CheckBox4.Checked = True
            CheckBox2.Checked = True
            CheckBox33.Checked = True
        End If
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Same structure as CheckBox44's handler, including the double run on a mouse click.
    ''' </summary>
    Private Sub CheckBox45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox45.CheckedChanged, _
    CheckBox45.Click
        If CheckBox45.Checked = True Then
            KeineBuchstaben()
            KeineZahlen()
            KeineSonderzeichen()
            KeineBetriebszeichen()
            CheckBox44.Checked = False
            CheckBox47.Checked = False
            CheckBox48.Checked = False
            CheckBox51.Checked = False
            CheckBox94.Checked = False
            ' Preset E, A, W, J and the digit 1, after the same clearing steps as CheckBox44.
            CheckBox5.Checked = True
            CheckBox1.Checked = True
            CheckBox23.Checked = True
            CheckBox10.Checked = True
            CheckBox28.Checked = True
        End If
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Same structure again, with the largest of the three presets.
    ''' </summary>
    Private Sub CheckBox47_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox47.CheckedChanged, _
     CheckBox47.Click
        If CheckBox47.Checked = True Then
            KeineBuchstaben()
            KeineZahlen()
            KeineSonderzeichen()
            KeineBetriebszeichen()
            CheckBox44.Checked = False
            CheckBox45.Checked = False
            CheckBox48.Checked = False
            CheckBox51.Checked = False
            CheckBox94.Checked = False
            ' Preset M, O, 0, I, S, H and the digit 5. Through CheckBox27, zero appears as "Ø" in
            ' the output of ErmittelnZufallszeichen.
            CheckBox13.Checked = True
            CheckBox15.Checked = True
            CheckBox27.Checked = True
            CheckBox9.Checked = True
            CheckBox19.Checked = True
            CheckBox8.Checked = True
            CheckBox32.Checked = True
        End If
        Button2.Select()
    End Sub

End Class
