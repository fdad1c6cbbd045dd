''' <summary>
''' Runs Morse listening drills: the radio buttons store the chosen drill as a string in
''' Akt_Funktion, and Button29 dispatches on that string to one routine between TonausgabeBeginnen
''' and TonausgabeBeenden. Most drills take a random line or file, key it with
''' MorseZeichenErstellen, wait for the learner, then show the answer in Label1, TextBox1 and
''' TextBox2 and ask whether to go on, repeat or stop. The handlers share three flags:
''' Funktion_Begonnen blocks a restart and hover help while a drill runs, PauseZeiger_Hören blocks
''' starting, and Abbrechen_Zeiger makes running loops leave at their next check. Every time the
''' form is shown, LoadOrVisible resets its texts, colours and progress, and Button0 saves settings
''' and hands control back to Prolog.
''' </summary>
Public Class Hören_Vertiefen

#Region "Definitionen"
    ''' <summary>
    ''' Set by Button28 and cleared by LoadOrVisible. Within this class it is only read by
    ''' Button29_Click, where True stops a new drill from starting.
    ''' </summary>
    Public PauseZeiger_Hören As Boolean = False
    ''' <summary>
    ''' True only while Button29_Click has a drill routine running. It keeps a second start and the
    ''' hover help from running during that time.
    ''' </summary>
    Public Funktion_Begonnen As Boolean = False
    ''' <summary>
    ''' Set by Button21 and Button0 and cleared at each start. The loops read it only at their
    ''' explicit checks, so a running drill stops at its next check rather than at once.
    ''' </summary>
    Public Abbrechen_Zeiger As Boolean = False

#End Region

#Region "Publicdeklarationen"

    ''' <summary>
    ''' Called from VisibleChanged each time the form becomes visible, so the same instance can be
    ''' hidden and shown again with fresh captions, colours and empty answer fields. All captions
    ''' come from LeseLabelTexte by number.
    ''' </summary>
    Public Sub LoadOrVisible()
        Text = LeseLabelTexte(131)
        BackColor = Hintergrund
        Label62.ForeColor = SignalFarbe

        ' GroupBox1:
        GroupBox1.Text = LeseLabelTexte(79)
        GroupBox1.ForeColor = Farbe
        GroupBox2.Text = ""
        GroupBox2.ForeColor = Farbe

        ' RadioButton:
        RadioButton1.Text = LeseLabelTexte(132)
        RadioButton1.ForeColor = Farbe
        RadioButton2.Text = LeseLabelTexte(134)
        RadioButton2.ForeColor = Farbe
        RadioButton3.Text = LeseLabelTexte(136)
        RadioButton3.ForeColor = Farbe
        RadioButton13.Text = LeseLabelTexte(174)
        RadioButton13.ForeColor = Farbe
        RadioButton4.Text = LeseLabelTexte(139)
        RadioButton4.ForeColor = Farbe
        RadioButton9.Text = LeseLabelTexte(144)
        RadioButton9.ForeColor = Farbe
        RadioButton10.Text = LeseLabelTexte(145)
        RadioButton10.ForeColor = Farbe
        RadioButton11.Text = LeseLabelTexte(146)
        RadioButton11.ForeColor = Farbe
        RadioButton12.Text = LeseLabelTexte(147)
        RadioButton12.ForeColor = Farbe

        ' Button:
        Button29.Text = LeseLabelTexte(85)
        ' Caption 86 is the unpaused text of the pause button. Button28_Click switches between 86
        ' and 111, and PauseZeiger_Hören is reset below to match.
        Button28.Text = LeseLabelTexte(86)
        Button21.Text = LeseLabelTexte(94)
        Button0.Text = LeseLabelTexte(23)

        ' Label:
        Label1.BackColor = Color.Transparent
        Label1.ForeColor = SignalFarbe
        Label1.Text = ""
        TextBox1.BackColor = Hintergrund ' Text-Box1
        TextBox1.ForeColor = Farbe
        TextBox1.Text = ""
        TextBox2.BackColor = Hintergrund ' Text-Box2
        TextBox2.ForeColor = Farbe
        TextBox2.Text = ""
        Label4.BackColor = Color.Transparent
        Label4.ForeColor = Farbe
        Label4.Text = LeseLabelTexte(68) + " " + LeseLabelTexte(69)
        Label4.Visible = True

        Label5.BackColor = Color.Transparent
        Label5.ForeColor = SignalMarker
        Label5.Text = ""

        PictureBox2.Visible = False

        ' Also switches the list box to owner drawing, so its rows are painted by
        ' ListBox1_DrawItem.
        ListBox1_ini()

        ' ProgressBar1:	
        ProgressBar1.Value = 0
        ProgressBar1.BackColor = Color.Silver
        ProgressBar1.ForeColor = SignalMarker

        PauseZeiger_Hören = False
    End Sub


#End Region

#Region "Modul: Hören"

    Private Sub Hören_Vertiefen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Hiding the form in Button0_Click and showing it again fires this event both times. The check
    ''' limits the reset to showing.
    ''' </summary>
    Private Sub Hören_Vertiefen_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Visible Then
            LoadOrVisible()
        End If
    End Sub
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        ' A start is ignored while paused or while a drill is still running. Without the second
        ' check, a click that gets processed during a running drill would start a nested run.
        If Not PauseZeiger_Hören And Not Funktion_Begonnen Then
            ' Clears an abort left over from the previous run. Otherwise every routine would leave
            ' at its first check.
            Abbrechen_Zeiger = False

            Label1.Text = ""     ' Label1 = Abkürzungen o. Q-Gruppen
            TextBox1.Text = ""   ' Ausgabe Temp-TO
            TextBox2.Text = ""   ' Antwort-TO

            _Wait(1)

            ' Each string must match exactly the one set in the RadioButton handlers. If no drill
            ' has been chosen, no routine runs and only the clean-up below happens.
            If Akt_Funktion = "Abkürzungen" Then
                Funktion_Begonnen = True
                TonausgabeBeginnen()
                Abkürzungen()
                Funktion_Begonnen = False
            End If
            If Akt_Funktion = "Q-Gruppen" Then
                Funktion_Begonnen = True
                TonausgabeBeginnen()
                Q_Gruppen()
                Funktion_Begonnen = False
            End If
            If Akt_Funktion = "Amateurtexte" Then
                Funktion_Begonnen = True
                TonausgabeBeginnen()
                Amateurtexte()
                Funktion_Begonnen = False
            End If
            If Akt_Funktion = "EigeneTexte" Then
                Funktion_Begonnen = True
                TonausgabeBeginnen()
                EigeneTexte()
                Funktion_Begonnen = False
            End If

            If Akt_Funktion = "2-Zeichen" Then
                Funktion_Begonnen = True
                TonausgabeBeginnen()
                Zeichen_2()
                Funktion_Begonnen = False
            End If
            If Akt_Funktion = "3-Zeichen" Then
                Funktion_Begonnen = True
                TonausgabeBeginnen()
                Zeichen_3()
                Funktion_Begonnen = False
            End If
            If Akt_Funktion = "4-Zeichen" Then
                Funktion_Begonnen = True
                TonausgabeBeginnen()
                Zeichen_4()
                Funktion_Begonnen = False
            End If
            If Akt_Funktion = "5-Zeichen" Then
                Funktion_Begonnen = True
                TonausgabeBeginnen()
                Zeichen_5()
                Funktion_Begonnen = False
            End If
            If Akt_Funktion = "6-Zeichen" Then
                Funktion_Begonnen = True
                TonausgabeBeginnen()
                Zeichen_6()
                Funktion_Begonnen = False
            End If

            ' Runs after whichever routine returned, including one that stopped through
            ' Abbrechen_Zeiger or Cancel, and the fields are then cleared for the next start.
            TonausgabeBeenden()

            Label1.Text = ""     ' Label1 = Abkürzungen o. Q-Gruppen
            TextBox1.Text = ""   ' Ausgabe Temp-TO
            TextBox2.Text = ""   ' Antwort-TO
        End If

    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        ' Only toggles the flag and the caption (111 while paused, 86 otherwise). A drill that is
        ' already running does not read this flag here.
        If Not PauseZeiger_Hören Then
            Button28.Text = LeseLabelTexte(111)
            PauseZeiger_Hören = True
        Else
            Button28.Text = LeseLabelTexte(86)
            PauseZeiger_Hören = False
        End If
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Only raises the flag. The drill loops notice it at their next explicit check.
        Abbrechen_Zeiger = True
    End Sub

    Private Sub Button0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button0.Click
        ' Stops tone output and saves settings before the abort flag is raised. DoEvents then lets
        ' pending events run before the form is hidden and Prolog is shown.
        TonausgabeBeenden()
        SchreibeINI_Daten()
        Abbrechen_Zeiger = True
        System.Windows.Forms.Application.DoEvents()
        Visible = False
        Prolog.Visible = True
    End Sub

    ''' <summary>
    ''' Keys every letter, digit, punctuation mark and prosign notation in turn, with _Wait pauses
    ''' between the groups, to check the character set of MorseZeichenErstellen.
    ''' </summary>
    Sub TestMitAllenZeichen()
        TonausgabeBeginnen()
        MorseZeichenErstellen("vvv= aäbc defgh ijklm noöpq rstuü vwxyz 01234 56789 ")
        _Wait(1)
        MorseZeichenErstellen(" -""),./:;?@")
        _Wait(1)
        MorseZeichenErstellen(" [Ar] [AS] [BK] [BT] [CL] [CQ] [HH] [KA] [KN] [sk]")
        MorseZeichenErstellen(" ^Ar ^AS ^BK ^BT ^CL ^CQ ^HH ^KA ^KN ^sk")
        MorseZeichenErstellen("_'")
        _Wait(1)
        TonausgabeBeenden()
    End Sub

    ''' <summary>
    ''' Counts carriage-return bytes, reading the file in blocks of 16384 bytes, and uses that count
    ''' as the line count. If opening or reading fails, MsgInfo reports it and the function returns
    ''' the Integer default 0.
    ''' </summary>
    Function FileLineCount(ByVal Filename As String) As Integer
        On Error GoTo L0

        Dim Stream As New System.IO.FileStream(Filename, IO.FileMode.Open, IO.FileAccess.Read)
        ' Read data in large block. 
        Dim bufferLength As Integer = 16384
        ' With VB array bounds this holds bufferLength + 1 bytes, indices 0 to 16384.
        Dim buffer(bufferLength) As Byte
        ' Track line count. 
        Dim lineCount As Integer
        Dim bytesRead As Integer
        Using Stream
            Do
                bytesRead = Stream.Read(buffer, 0, bufferLength)
                ' Count line endings. 
                Dim index As Integer = -1
                Do
                    ' Each search starts just after the previous hit, so each CR is counted once.
                    ' The first search starts at 0 because index begins at -1.
                    index = Array.IndexOf(buffer, CByte(Asc(vbCr)), index + 1, bytesRead - index)
                    If index >= 0 Then
                        lineCount += 1
                    End If
                Loop Until index < 0
            Loop While bytesRead <> 0
        End Using
        ' Leaves before the handler below, so MsgInfo only runs after an error.
        Return lineCount

L0:
        Prolog.MsgInfo("Hören_Vertiefen.FileLineCount", 999)
    End Function

    ''' <summary>
    ''' Returns one random line from "! &lt;Datei&gt;.TXT" in the Texte-Amateur folder under
    ''' AktPfad. It returns "" when aborted, and on an error it reports through MsgInfo and returns
    ''' the String default.
    ''' </summary>
    Function ZufallSatzAbkürzungenLaden(ByVal Datei As String) As String
        On Error GoTo L0

        If Abbrechen_Zeiger Then Return ""

        Randomize()
        ' Load a random quote from the file
        Dim Zeile, Quote As String
        Dim Pfad As String
        Pfad = AktPfad & "\Texte-Amateur\" & "! " & Datei & ".TXT"
        Dim Count, Zeilen As Integer
        Zeilen = FileLineCount(Pfad)
        Dim Zufallsgenerator As New Random
        Dim z As Integer = Zufallsgenerator.Next(1, Zeilen)
        Count = 0 : Quote = ""
        ' File number 2 is also used by the other readers in this class; it is closed again before
        ' this function returns, after an error too.
        FileOpen(2, Pfad, OpenMode.Input)
        ' Skips z lines, so the LineInput after the loop reads line z + 1. If EOF is reached
        ' first, that read fails and goes to L0.
        While Not EOF(2) And Not (Count = z)
            Count = Count + 1
            Zeile = LineInput(2)
        End While
        Quote = LineInput(2)
        FileClose(2)
        Return Quote

L0:
        FileClose(2)
        Prolog.MsgInfo("Hören_Vertiefen.ZufallSatzAbkürzungenLaden", 999)
    End Function

    Function ZufallSatzAmateurtextLaden(ByVal DateiName As String) As String
        On Error GoTo L0

        Dim Quote As String = ""
        If Abbrechen_Zeiger Then Return ""

        FileOpen(2, DateiName, OpenMode.Input) ' Öffnen der vorhandenen Datei.
        Quote = LineInput(2)
        FileClose(2)
        Return Quote

L0:
        FileClose(2)
        Prolog.MsgInfo("Hören_Vertiefen.ZufallSatzAmateurtextLaden", 999)
    End Function

    ''' <summary>
    ''' Splits a tab-separated line into at most three fields: the first goes to Label1, the second
    ''' to TextBox1 and the rest to TextBox2. For "QRL&lt;Tab&gt;busy&lt;Tab&gt;ja" that gives
    ''' "QRL", "busy" and "ja".
    ''' </summary>
    Sub ZufallssatzAnzeigen(ByVal Satz As String)
        Dim iStart As Integer = 1
        Dim iPos As Integer
        If Abbrechen_Zeiger Then
            Exit Sub
        End If

        ' Satz(iPos) is 0-based while Mid is 1-based. So a tab at index 3 gives Mid(Satz, 1, 3),
        ' the three characters before it, and iStart = 5, the 1-based position just after the tab.
        For iPos = 0 To Len(Satz) - 1
            If Satz(iPos) = vbTab Then
                Label1.Text = Mid(Satz, iStart, iPos)  ' Ausgabe im Label1
                iStart = iPos + 2
                Exit For
            End If
        Next

        ' With the tab from the example at index 8 and iStart = 5, Mid(Satz, 5, 4) is "busy".
        ' iStart then becomes 10, the first character of the third field.
        For iPos = iStart To Len(Satz) - 1
            If Satz(iPos) = vbTab Then
                TextBox1.Text = Mid(Satz, iStart, iPos - iStart + 1)  ' Ausgabe im Endetext 1
                iStart = iPos + 2
                Exit For
            End If
        Next

        ' The body only acts on the last index and takes everything from iStart to the end. A line
        ' without any tab therefore keeps iStart = 1 and puts the whole string into TextBox2.
        For iPos = iStart To Len(Satz) - 1
            If iPos = Len(Satz) - 1 Then
                TextBox2.Text = Mid(Satz, iStart, iPos - iStart + 2)  ' Ausgabe im Antwort-TO   
                Exit Sub
            End If
        Next
    End Sub

    '***************************************************************************************************************************
    Sub ZufallsatzAusgeben(ByVal satz As String)
        ' Keys only the first field of the line, the text before the first tab, or the whole line
        ' if it has no tab. In "QRL<Tab>busy<Tab>ja" only "QRL" is heard. An empty line keys an
        ' empty string.
        Dim iStart As Integer = 1
        Dim txt As String = ""
        Dim iPos As Integer
        For iPos = 0 To Len(satz) - 1
            If Abbrechen_Zeiger Then
                Exit Sub
            End If
            If satz(iPos) = vbTab Or iPos = Len(satz) - 1 Then
                ' Without a tab the last character is keyed too.
                txt = Mid(satz, iStart, If(satz(iPos) = vbTab, iPos, iPos + 1))
                iStart = iPos + 2
                Exit For
            End If
        Next
        MorseZeichenErstellen(txt)
    End Sub

    '***************************************************************************************************************************
    Sub ZufallsatzVorbereiten(ByVal DateiName As String, ByVal MsgNr As Integer)
        ' Drill loop for tab-separated files. Each outer round loads a random line. The inner
        ' round clears the answer fields, keys the line, waits on message MsgNr, shows the answer
        ' and then asks with message 143.
        Dim i As DialogResult
        Dim satz As String = ""
        ' Abbrechen_Zeiger is checked only here. Inside the inner loop, an abort only stops the
        ' keying and the display, and the loop is left only through the dialog answers.
        While True
            If Abbrechen_Zeiger Then
                Exit Sub
            End If
            satz = ZufallSatzAbkürzungenLaden(DateiName)

            While True
                Label1.Text = ""     ' Label1 = Abkürzungen o. Q-Gruppen
                TextBox1.Text = ""   ' Ausgabe Temp-TO
                TextBox2.Text = ""   ' Antwort-TO

                ZufallsatzAusgeben(satz)
                ' Blocks until the learner confirms, so the answer is shown only after the keyed
                ' text has been written down.
                MsgBox(LeseLabelTexte(MsgNr), MsgBoxStyle.OkOnly, "Master of Morse")
                ZufallssatzAnzeigen(satz)
                i = MessageBox.Show(LeseLabelTexte(143), "Master of Morse", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                ' DialogResult.Abort: Der Wert des Dialogfelds ist "Abbrechen".
                ' DialogResult.Cancel: Der Wert des Dialogfelds ist "Cancel".
                ' DialogResult.Ignore: Der Wert des Dialogfelds ist "Ignorieren".
                ' DialogResult.No: Der Wert des Dialogfelds ist "Nein".
                ' DialogResult.None: Es wird kein Wert zurückgegeben, was bedeutet, dass der Dialog weitergeführt wird.
                ' DialogResult.OK: Der Wert des Dialogfelds ist "OK".
                ' DialogResult.Retry: Der Wert des Dialogfelds ist "Wiederholen".
                ' DialogResult.Yes: Der Wert des Dialogfelds ist "Ja".

                Select Case i
                    ' Yes leaves the inner loop, advances the progress bar and loads a new line.
                    ' No repeats the same line, and Cancel, which the closing button of a
                    ' YesNoCancel box also returns, ends the drill.
                    Case DialogResult.Yes
                        System.Windows.Forms.Application.DoEvents()
                        Exit While
                    Case DialogResult.Cancel
                        System.Windows.Forms.Application.DoEvents()
                        Exit Sub
                    Case DialogResult.No
                        System.Windows.Forms.Application.DoEvents()
                End Select
            End While

            FortschrittsBalken()
        End While
    End Sub

    '******************************************* Fortschrittsbalken ******************************************
    Sub FortschrittsBalken()
        ' Counts up by one and wraps to 1 at Maximum. With Maximum 100, the value 99 becomes 100
        ' and then 1.
        If ProgressBar1.Value >= ProgressBar1.Maximum Then
            ProgressBar1.Value = 1
        Else
            ProgressBar1.Value = ProgressBar1.Value + 1
        End If
    End Sub

    '***************************************************************************************************************************
    Sub Abkürzungen()
        ' The drill reads "! Abkürzungen.TXT" and waits on message 133. Afterwards the focus goes
        ' back to the start button.
        If Abbrechen_Zeiger Then
            Exit Sub
        End If
        ZufallsatzVorbereiten("Abkürzungen", 133)
        Button29.Select()
    End Sub

    '***************************************************************************************************************************
    Sub Q_Gruppen()
        If Abbrechen_Zeiger Then
            Exit Sub
        End If
        ' Same drill as Abkürzungen, with "! Q-Gruppen.TXT" and message 135.
        ZufallsatzVorbereiten("Q-Gruppen", 135)
        Button29.Select()
    End Sub

    '***************************************************************************************************************************
    Sub EigeneTexte()
        ' Keys a user-chosen text file line by line, with no answer dialogs. Each line passes
        ' through MorseTextBereinigen first and advances the progress bar.
        On Error GoTo L0
        Dim Textstück As String = ""
        If Abbrechen_Zeiger Then
            Exit Sub
        End If

        OpenFileDialog11.Title = LeseLabelTexte(174)
        ' With an empty path no start folder is given, so the dialog picks its own.
        If Akt_EigeneTextDatei_Pfad = "" Then
            OpenFileDialog11.InitialDirectory = ""
        Else
            OpenFileDialog11.InitialDirectory = Akt_EigeneTextDatei_Pfad
        End If
        ' Restores the process working directory after the dialog closes, so relative paths used
        ' elsewhere are not affected by browsing.
        OpenFileDialog11.RestoreDirectory = True
        OpenFileDialog11.Filter = "TXT-Dateien|*.txt"
        OpenFileDialog11.FileName = ""
        OpenFileDialog11.AutoUpgradeEnabled = True
        Application.DoEvents()
        ' FileOk runs before ShowDialog returns OK, so the path and name used below have already
        ' been set by OpenFileDialog11_FileOk.
        If OpenFileDialog11.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Application.DoEvents()
            SchreibeINI_Time()
            k()
            Application.DoEvents()
            TonausgabeBeginnen()

            ' Rebuilt from the two values that OpenFileDialog11_FileOk split off, with the
            ' backslash that FileOk removed added back.
            Dim pfad As String = Akt_EigeneTextDatei_Pfad + "\" + Akt_EigeneTextDatei_FileName

            FileOpen(2, pfad, OpenMode.Input)            ' Öffnen der vorhandenen Datei.
            Label1.Text = Akt_EigeneTextDatei_FileName   ' Anzeige des Dateinamens 
            While Not EOF(2)                             ' Schleife, bis Ende der Datei.
                Textstück = LineInput(2)                 ' Zeileweises Lesen

                Textstück = MorseTextBereinigen(Textstück)

                MorseZeichenErstellen(Textstück)
                FortschrittsBalken()
            End While
            FileClose(2)
            Label1.Text = ""
            TonausgabeBeenden()
        Else
            ' A cancelled dialog only plays the question sound, and nothing is read.
            Play("!## FrageZeichen")
        End If
        Exit Sub
' Reports the error number and text. The form stays open, and Button29_Click still runs its
' clean-up after this routine returns.
L0:
        MsgBox("Modul:  " + "EigeneTexte" + vbCrLf & Err.Number & "   " & ErrorToString, MsgBoxStyle.Critical, "Master of Morse")
    End Sub


    ''' <summary>
    ''' Accepts only names whose last three characters are "txt" in any case. It then splits the
    ''' full name into folder and file name for EigeneTexte.
    ''' </summary>
    Private Sub OpenFileDialog11_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog11.FileOk
        Dim Laenge As Integer

        ' Mid from Len - 2 gives the last three characters. For "C:\x\a.TXT" (length 10) it starts
        ' at 8 and gives "TXT".
        If LCase(Mid(OpenFileDialog11.FileName, Len(OpenFileDialog11.FileName) - 2)) = "txt" Then
            Akt_EigeneTextDatei_FileName = OpenFileDialog11.SafeFileName
            ' Subtracting the file name and one more character drops the final backslash. In the
            ' example, 10 - 5 - 1 = 4 gives "C:\x".
            Laenge = Len(OpenFileDialog11.FileName) - Len(OpenFileDialog11.SafeFileName) - 1
            Akt_EigeneTextDatei_Pfad = Mid(OpenFileDialog11.FileName, 1, Laenge)
        Else
            ' The dialog stays open, so no other file is read.
            e.Cancel = True
            Play("!## FrageZeichen")
        End If
    End Sub


#End Region

#Region "Zeichen_n"

    ''' <summary>
    ''' The Zeichen_n routines differ only in the file "! RENBENIX - n Zeichen.TXT". All of them use
    ''' message 148.
    ''' </summary>
    Sub Zeichen_2()
        If Abbrechen_Zeiger Then
            Exit Sub
        End If
        ZufallsatzVorbereiten("RENBENIX - 2 Zeichen", 148)
        Button29.Select()
    End Sub

    Sub Zeichen_3()
        If Abbrechen_Zeiger Then
            Exit Sub
        End If
        ZufallsatzVorbereiten("RENBENIX - 3 Zeichen", 148)
        Button29.Select()
    End Sub

    Sub Zeichen_4()
        If Abbrechen_Zeiger Then
            Exit Sub
        End If
        ZufallsatzVorbereiten("RENBENIX - 4 Zeichen", 148)
        Button29.Select()
    End Sub

    Sub Zeichen_5()
        If Abbrechen_Zeiger Then
            Exit Sub
        End If
        ZufallsatzVorbereiten("RENBENIX - 5 Zeichen", 148)
        Button29.Select()
    End Sub

    Sub Zeichen_6()
        If Abbrechen_Zeiger Then
            Exit Sub
        End If
        ZufallsatzVorbereiten("RENBENIX - 6 Zeichen", 148)
        ' Only this variant advances the progress bar once more after the drill returns.
        FortschrittsBalken()
        Button29.Select()
    End Sub

#End Region

#Region "Amateurtexte"

    ''' <summary>
    ''' Copies the text without its double-quote characters, one character at a time. For example,
    ''' He said "hi" becomes He said hi.
    ''' </summary>
    Function OhneHochkommas(ByVal Text As String) As String
        Dim i As Integer
        Dim t As String = ""
        For i = 0 To Len(Text) - 1
            If Text(i) <> """" Then
                t = t + Text(i)
            End If
        Next
        Return t
    End Function


    ''' <summary>
    ''' Each outer round picks one of 59 numbered files and reads all of its lines into one string,
    ''' each line followed by a space. The inner round keys it until the learner answers Yes (new
    ''' file) or Cancel (end). No repeats the same text.
    ''' </summary>
    Sub Amateurtexte()
        Dim Text As String = ""
        Dim i As DialogResult
        While True
            Randomize()
            If Abbrechen_Zeiger Then
                Exit Sub
            End If
            Dim Text2 As String = ""
            Dim dateiName As String
            Dim cr As New Random
            ' Next(1, 60) yields 1 to 59. Numbers below 10 get a leading zero, so 7 selects
            ' IXVETRO-07.txt, which matches Format(zahl, "00") below.
            Dim zahl As Integer = cr.Next(1, 60)

            If zahl < 10 Then
                ' The file name and the tag shown in TextBox2 use the same two-digit number, so
                ' the tag names the file that was read.
                dateiName = AktPfad & "\Texte-Amateur\IXVETRO-0" & CStr(zahl) & ".txt"
            Else
                dateiName = AktPfad & "\Texte-Amateur\IXVETRO-" & CStr(zahl) & ".txt"
            End If

            If Abbrechen_Zeiger Then
                Exit Sub
            End If
            Label1.Text = ""    ' Zeigt Text abkürzungen.txt an
            TextBox1.Text = ""  ' Ausgabe TO
            TextBox2.Text = ""  ' Antwort TO
            ' No error handler covers this routine, so a missing or unreadable file raises an
            ' exception out of Button29_Click.
            FileOpen(2, dateiName, OpenMode.Input)            ' öffnen der vorhandenen Datei.
            TextBox2.Text = "IXVETRO-" + Format(zahl, "00")
            While Not EOF(2)  ' Schleife, bis Ende der Datei.
                Text2 = Text2 + LineInput(2) + " "   ' Zeileweises Lesen
            End While
            FileClose(2)
            While True

                ' Text2 is rebuilt for each file, so repeating after No keys exactly the same text
                ' again.
                Text = OhneHochkommas(Text2)
                MorseZeichenErstellen(Text)
                If Abbrechen_Zeiger Then
                    Exit Sub
                End If
                MsgBox(LeseLabelTexte(137), MsgBoxStyle.OkOnly, "Master of Morse")
                ' Sets the tag again before the answer is shown. If the text holds no tab,
                ' ZufallssatzAnzeigen then replaces it in TextBox2 with the whole text.
                TextBox2.Text = "IXVETRO-" + Format(zahl, "00")
                ZufallssatzAnzeigen(Text)
                ' DialogResult.Abort: Der Wert des Dialogfelds ist "Abbrechen".
                ' DialogResult.Cancel: Der Wert des Dialogfelds ist "Cancel".
                ' DialogResult.Ignore: Der Wert des Dialogfelds ist "Ignorieren".
                ' DialogResult.No: Der Wert des Dialogfelds ist "Nein".
                ' DialogResult.None: Es wird kein Wert zurückgegeben, was bedeutet, dass der Dialog weitergeführt wird.
                ' DialogResult.OK: Der Wert des Dialogfelds ist "OK".
                ' DialogResult.Retry: Der Wert des Dialogfelds ist "Wiederholen".
                ' DialogResult.Yes: Der Wert des Dialogfelds ist "Ja".
                If Abbrechen_Zeiger Then
                    Exit Sub
                End If
                i = MessageBox.Show(LeseLabelTexte(143), "Master of Morse", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                Select Case i
                    Case DialogResult.Yes
                        System.Windows.Forms.Application.DoEvents()
                        Exit While
                    Case DialogResult.Cancel
                        System.Windows.Forms.Application.DoEvents()
                        Exit Sub
                    Case DialogResult.No
                        System.Windows.Forms.Application.DoEvents()
                End Select
            End While
        End While
    End Sub


#End Region

#Region "RadioButtons"
    'RadioButtons
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Each handler stores a fixed drill name that Button29_Click compares by exact string and
        ' marks its button with SignalMarker. The button that loses the check goes back to Farbe
        ' through its own event.
        If RadioButton1.Checked Then
            Akt_Funktion = "Abkürzungen"
            RadioButton1.ForeColor = SignalMarker
        Else
            RadioButton1.ForeColor = Farbe
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            Akt_Funktion = "Q-Gruppen"
            RadioButton2.ForeColor = SignalMarker
        Else
            RadioButton2.ForeColor = Farbe
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            Akt_Funktion = "Amateurtexte"
            RadioButton3.ForeColor = SignalMarker
        Else
            RadioButton3.ForeColor = Farbe
        End If
    End Sub
    Private Sub RadioButton13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        If RadioButton13.Checked Then
            Akt_Funktion = "EigeneTexte"
            RadioButton13.ForeColor = SignalMarker
        Else
            RadioButton13.ForeColor = Farbe
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            Akt_Funktion = "2-Zeichen"
            RadioButton4.ForeColor = SignalMarker
        Else
            RadioButton4.ForeColor = Farbe
        End If
    End Sub

    Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        If RadioButton9.Checked Then
            Akt_Funktion = "3-Zeichen"
            RadioButton9.ForeColor = SignalMarker
        Else
            RadioButton9.ForeColor = Farbe
        End If
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        If RadioButton10.Checked Then
            Akt_Funktion = "4-Zeichen"
            RadioButton10.ForeColor = SignalMarker
        Else
            RadioButton10.ForeColor = Farbe
        End If
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If RadioButton11.Checked Then
            Akt_Funktion = "5-Zeichen"
            RadioButton11.ForeColor = SignalMarker
        Else
            RadioButton11.ForeColor = Farbe
        End If
    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        If RadioButton12.Checked Then
            Akt_Funktion = "6-Zeichen"
            RadioButton12.ForeColor = SignalMarker
        Else
            RadioButton12.ForeColor = Farbe
        End If
    End Sub

    ''' <summary>
    ''' Closing the form itself, unlike hiding it in Button0_Click, is passed on to
    ''' Prolog.FormAbbruch.
    ''' </summary>
    Private Sub Hören_Vertiefen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Prolog.FormAbbruch()
    End Sub

    ''' <summary>
    ''' Hover help shows the explanatory caption in Form3, waits with _Wait(2) and returns focus to
    ''' the start button. It is skipped while a drill runs so that Form3 does not appear over it.
    ''' </summary>
    Private Sub RadioButton1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.MouseHover
        If Not Funktion_Begonnen Then
            Form3.TextBox1.Text = vbNewLine + LeseLabelTexte(151)
            Form3.Visible = True
            _Wait(2)
            Button29.Select()
        End If
    End Sub

    Private Sub RadioButton2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.MouseHover
        If Not Funktion_Begonnen Then
            Form3.TextBox1.Text = vbNewLine + LeseLabelTexte(152)
            Form3.Visible = True
            _Wait(2)
            Button29.Select()
        End If
    End Sub

    Private Sub RadioButton3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.MouseHover
        If Not Funktion_Begonnen Then
            Form3.TextBox1.Text = vbNewLine + LeseLabelTexte(153)
            Form3.Visible = True
            _Wait(2)
            Button29.Select()
        End If
    End Sub

    Private Sub RadioButton4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.MouseHover
        If Not Funktion_Begonnen Then
            Form3.TextBox1.Text = vbNewLine + LeseLabelTexte(154)
            Form3.Visible = True
            _Wait(2)
            Button29.Select()
        End If
    End Sub

    Private Sub RadioButton9_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.MouseHover
        If Not Funktion_Begonnen Then
            Form3.TextBox1.Text = vbNewLine + LeseLabelTexte(155)
            Form3.Visible = True
            _Wait(2)
            Button29.Select()
        End If
    End Sub

    Private Sub RadioButton10_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton10.MouseHover
        If Not Funktion_Begonnen Then
            Form3.TextBox1.Text = vbNewLine + LeseLabelTexte(156)
            Form3.Visible = True
            _Wait(2)
            Button29.Select()
        End If
    End Sub

    Private Sub RadioButton11_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton11.MouseHover
        If Not Funktion_Begonnen Then
            Form3.TextBox1.Text = vbNewLine + LeseLabelTexte(157)
            Form3.Visible = True
            _Wait(2)
            Button29.Select()
        End If
    End Sub

    Private Sub RadioButton12_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton12.MouseHover
        If Not Funktion_Begonnen Then
            Form3.TextBox1.Text = vbNewLine + LeseLabelTexte(158)
            Form3.Visible = True
            _Wait(2)
            Button29.Select()
        End If
    End Sub

    Private Sub RadioButton13_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton13.MouseHover
        If Not Funktion_Begonnen Then
            Form3.TextBox1.Text = vbNewLine + LeseLabelTexte(175)
            Form3.Visible = True
            _Wait(2)
            Button29.Select()
        End If
    End Sub

    ''' <summary>
    ''' The matching MouseLeave handlers hide Form3 again, whether or not the hover showed it.
    ''' </summary>
    Private Sub RadioButton1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.MouseLeave
        Form3.Visible = False
        Button29.Select()
    End Sub

    Private Sub RadioButton2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.MouseLeave
        Form3.Visible = False
        Button29.Select()
    End Sub

    Private Sub RadioButton3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.MouseLeave
        Form3.Visible = False
        Button29.Select()
    End Sub
    Private Sub RadioButton4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.MouseLeave
        Form3.Visible = False
        Button29.Select()
    End Sub
    Private Sub RadioButton9_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.MouseLeave
        Form3.Visible = False
        Button29.Select()
    End Sub
    Private Sub RadioButton10_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton10.MouseLeave
        Form3.Visible = False
        Button29.Select()
    End Sub
    Private Sub RadioButton11_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton11.MouseLeave
        Form3.Visible = False
        Button29.Select()
    End Sub
    Private Sub RadioButton12_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton12.MouseLeave
        Form3.Visible = False
        Button29.Select()
    End Sub
    Private Sub RadioButton13_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton13.MouseLeave
        Form3.Visible = False
        Button29.Select()
    End Sub

#End Region

#Region "ListBox1_ini"

    ''' <summary>
    ''' Owner drawing hands all row painting to ListBox1_DrawItem. Single selection means
    ''' SelectedItem is the one chosen value.
    ''' </summary>
    Sub ListBox1_ini()
        ListBox1.BackColor = Color.Silver
        ListBox1.ForeColor = Farbe
        ' Selects the "Random" entry if the list holds it, which also raises SelectedIndexChanged
        ' and clears BpM_perHand.
        ListBox1.SelectedItem = "Random" ' eigener Text in Zeile 0

        ListBox1.DrawMode = DrawMode.OwnerDrawFixed
        ListBox1.SelectionMode = SelectionMode.One
    End Sub

    ''' <summary>
    ''' "Random" turns BpM_perHand off. Any other entry is assigned to BpM through an implicit
    ''' conversion of the selected item and turns BpM_perHand on.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem = "Random" Then
            BpM_perHand = False
        Else
            BpM_perHand = True
            BpM = ListBox1.SelectedItem
        End If
    End Sub

    ''' <summary>
    ''' e.Index is used without a check for -1, so the list must not be empty. Both states draw
    ''' black text, and the selected row sits on a SignalMarker background.
    ''' </summary>
    Private Sub ListBox1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ListBox1.DrawItem
        Dim SelectForeColor As Color = Color.Black
        Dim NormalForeColor As Color = Color.Black
        Dim SelectBackColor As Color = SignalMarker

        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            e.Graphics.FillRectangle(New SolidBrush(SelectBackColor), e.Bounds)
            e.Graphics.DrawString(ListBox1.Items(e.Index), e.Font, New SolidBrush(SelectForeColor), e.Bounds)
        Else
            ' Unselected rows get the control's own background, the Silver set in ListBox1_ini.
            e.DrawBackground()
            e.Graphics.DrawString(ListBox1.Items(e.Index), e.Font, New SolidBrush(NormalForeColor), e.Bounds)
        End If
    End Sub

#End Region

#Region "MouseHover"
    ''' <summary>
    ''' Giving focus on hover lets Enter or Space trigger the button under the mouse. Button0 does
    ''' the same through MouseMove.
    ''' </summary>
    Private Sub Button29_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button29.MouseHover
        Button29.Select()
    End Sub

    Private Sub Button28_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button28.MouseHover
        Button28.Select()
    End Sub

    Private Sub Button21_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.MouseHover
        Button21.Select()
    End Sub

    Private Sub Button0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button0.MouseMove
        Button0.Select()
    End Sub

#End Region

End Class
