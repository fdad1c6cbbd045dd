''' <summary>
''' Runs a Morse keying practice window that shows keyed text, lets the user change keyer speed,
''' tone pitch and volume, and prints random code groups as a sending template. LoadOrVisible runs
''' each time the form becomes visible and copies the shared colors, label texts and Tasten settings
''' into the controls. The track bars write their values straight back into Tasten, and pitch and
''' volume changes call TastenSound.TonErzeugen. Closing the form or pressing Button1 clears the
''' shared active flag, saves settings, calls Tasten.ExitTasten and returns to the Prolog form.
''' Button3 fills GanzeSeite from ZGruppe and previews it through Seite, and the check box switches
''' TextBox1 between plain characters and bracketed prosign notation.
''' </summary>
Public Class TasteAnzeige_vertiefen

    ''' <summary>
    ''' Called from VisibleChanged rather than Load, so colors, texts and slider positions are
    ''' refreshed from the shared settings every time the form is shown again, not only when it is
    ''' first created. Each call also empties TextBox1 and RX_Zeile.
    ''' </summary>
    Public Sub LoadOrVisible()
        '*********************************************************************************************************
        Me.Text = LeseLabelTexte(58)                    ' Tasten
        '*********************************************************************************************************
        Me.BackColor = Hintergrund
        '-----------------------------------------------------
        TextBox1.BackColor = Hintergrund
        TextBox1.ForeColor = Farbe
        TextBox1.Text = ""
        '-----------------------------------------------------
        Label2.BackColor = Hintergrund
        Label2.ForeColor = SignalMarker
        Label3.BackColor = Hintergrund
        Label3.ForeColor = Farbe
        '-----------------------------------------------------
        Label1.ForeColor = SignalFarbe
        Label1.BackColor = Hintergrund
        Label1.Text = "Master of Morse"
        '-----------------------------------------------------
        Button1.Text = LeseLabelTexte(23)
        Button2.Text = LeseLabelTexte(159)
        Button2.BackColor = SignalMarker
        ' Button2 gets the marker color and the focus here, and the other handlers call
        ' Button2.Select() again so focus returns to it after any other control is used.
        Button2.Select()
        Button3.Text = LeseLabelTexte(160)
        CheckBox_Betriebszeichen.Text = LeseLabelTexte(169)
        CheckBox_Betriebszeichen.BackColor = Hintergrund
        CheckBox_Betriebszeichen.ForeColor = Farbe
        '-----------------------------------------------------------------
        RX_Zeile.BackColor = Hintergrund
        RX_Zeile.Text = ""
        RX_Zeile.ForeColor = Farbe
        LeseINI_Time()
        '-----------------------------------------------------
        Label9.BackColor = Hintergrund
        Label9.ForeColor = Farbe
        Label9.Text = LeseLabelTexte(43)              '  Tonhöhe
        TrackBar2.Value = Tasten.Tonhöhe
        '-----------------------------------------------------
        Label10.BackColor = Hintergrund
        Label10.ForeColor = Farbe
        Label10.Text = LeseLabelTexte(42)              ' Lautstärke Tasten
        TrackBar3.Value = Tasten.LautstärkeTasten
        '-----------------------------------------------------
        Label2.Text = Tasten.KeyerGeschwindigkeit
        ' Only the exact string "PARIS" selects label text 36 as the speed unit; any other value
        ' of Keyer_MessMethode, including an empty one, shows label text 62.
        If Keyer_MessMethode = "PARIS" Then
            Label3.Text = LeseLabelTexte(36)      'BpM
        Else
            Label3.Text = LeseLabelTexte(62)      'Bst/Min.
        End If
        TrackBar1.TickStyle = TickStyle.None
        ' Speeds of 100 or more are cut to 100 and written back into Tasten, so the stored value
        ' and the slider agree. For example, 120 becomes 100, and Label2, which was already set to
        ' 120 above, is set again to 100; values below 100 go to the slider unchanged.
        If Tasten.KeyerGeschwindigkeit < 100 Then
            TrackBar1.Value = Tasten.KeyerGeschwindigkeit
        Else
            Tasten.KeyerGeschwindigkeit = 100
            TrackBar1.Value = Tasten.KeyerGeschwindigkeit
            Label2.Text = Tasten.KeyerGeschwindigkeit
        End If
        ' The shared active flag becomes True only after all controls are set up, and FormClosed
        ' and Button1 set it False again. Setting Checked in code does not raise Click, so
        ' TextBox1, already emptied above, is not converted here.
        TasteAnzeigeVertiefen_aktiv = True
        '-----------------------------------------------------
        CheckBox_Betriebszeichen.Checked = Betriebszeichen_anzeigen
    End Sub

    ''' <summary>
    ''' Runs LoadOrVisible only when the form is being shown; hiding it in FormClosed or Button1
    ''' also raises this event but does nothing.
    ''' </summary>
    Private Sub TasteAnzeige_vertiefen_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            LoadOrVisible()
        End If
    End Sub


    '****************************************************************************************************************
    Private Sub TasteAnzeige_vertiefen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '****************************************************************************************************************


    End Sub


    '**********************************************************************************************************************************
    Private Sub TasteAnzeige_vertiefen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '**********************************************************************************************************************************
        TasteAnzeigeVertiefen_aktiv = False
        ' Writes the time, keying and general settings to the INI before Tasten.ExitTasten and the
        ' switch back to Prolog; Button1, by contrast, saves only the keying settings.
        SchreibeINI_Time()
        SchreibeINI_Tasten()
        SchreibeINI_Daten()
        TrackBar1.Visible = False
        '----------------------------------------------------------------------------------------------------------

        Tasten.ExitTasten()
        ' Prolog is shown before this form is hidden so that one window stays visible, and
        ' Prolog.FormAbbruch is called last.
        Prolog.Visible = True
        Me.Visible = False
        Prolog.FormAbbruch()
    End Sub

    ''' <summary>
    ''' Leaves the window without closing it: the form is only hidden, so showing it again reruns
    ''' LoadOrVisible. Unlike FormClosed it writes only the keying settings and ends with Sende.k()
    ''' instead of Prolog.FormAbbruch.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TasteAnzeigeVertiefen_aktiv = False
        TrackBar1.Visible = False
        Tasten.ExitTasten()
        SchreibeINI_Tasten()
        Prolog.Visible = True
        ' Each DoEvents lets pending window messages run, so Prolog appears and this form
        ' disappears before Sende.k() starts.
        Application.DoEvents()
        Me.Visible = False
        Application.DoEvents()
        Sende.k()
    End Sub

    ''' <summary>
    ''' Clears only RX_Zeile; TextBox1 keeps its text.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        RX_Zeile.Text = ""
        Button2.Select()
    End Sub

    ''' <summary>
    ''' The slider value is the speed in the unit chosen in LoadOrVisible, and it is stored in
    ''' Tasten immediately, with no confirmation step.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Tasten.KeyerGeschwindigkeit = TrackBar1.Value
        Label2.Text = TrackBar1.Value
        Button2.Select()
    End Sub

    Private Sub TrackBar3_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll
        Tasten.LautstärkeTasten = TrackBar3.Value
        ' The new volume is stored in Tasten before TastenSound.TonErzeugen is called.
        TastenSound.TonErzeugen()
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Follows the same order as the volume slider: the value is stored in Tasten first, then the
    ''' tone is regenerated from it.
    ''' </summary>
    Private Sub TrackBar2_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        Tasten.Tonhöhe = TrackBar2.Value
        TastenSound.TonErzeugen()
        Button2.Select()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        '------------------------------------------------------------------------
        ' Das aktuell Porti angezeigte soll auch funktionieren. 
        ' Deshalb wird der Cursor immer an das ende des Textes gesetzt.
        '------------------------------------------------------------------------
        TextBox1.SelectionStart = Len(TextBox1.Text)
        ' This handler also runs when the prosign conversion rewrites the text, so the view jumps
        ' to the end then as well, and focus goes back to Button2.
        TextBox1.ScrollToCaret()
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Holds the text for the whole printed page. Button3_Click fills it and Seite reads it, so it
    ''' must be set before the preview asks for the page.
    ''' </summary>
    Dim GanzeSeite As String
    Dim Unterschrift As String = "Master of Morse"

    ''' <summary>
    ''' PrintPage handler attached in Button3_Click. It draws Unterschrift in small type near the
    ''' top and GanzeSeite at 24 pt below it. HasMorePages is False, so everything must fit on one
    ''' page, and text beyond the 950 by 950 rectangle is not drawn. Each call creates and disposes
    ''' its own fonts and string format.
    ''' </summary>
    Sub Seite(ByVal Sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim F1 As Font = New Font("Microsoft Sans Serif", 24)
        Dim F2 As Font = New Font("Microsoft Sans Serif", 10)
        Dim rec As New Rectangle(170, 50, 950, 950)
        Dim rect As New Rectangle(500, 10, 250, 250)
        Dim OutputFormat = New StringFormat
        ' Each tab stop entry is the distance from the previous stop, so stops fall at 200, 400,
        ' 600 and 800 and line up the tab-ended groups of each line in columns.
        Dim TabPositionen() As Single = New Single() {200, 200, 200, 200}

        OutputFormat.SetTabStops(0, TabPositionen)

        e.Graphics.DrawString(Unterschrift, F2, Brushes.Black, rect)

        e.Graphics.DrawString(GanzeSeite, F1, Brushes.Black, rec, OutputFormat)
        e.HasMorePages = False
        F1.Dispose() : F2.Dispose() : OutputFormat.Dispose()
    End Sub

    ''' <summary>
    ''' Returns one five-character group plus a trailing tab, and also leaves it in the shared
    ''' ZufallsZeichen. Int(68 * Rnd() + 1) gives 1 to 68. Values 1-26 map to A-Z by adding 64 (for
    ''' example, 3 becomes 67, "C"), 27 gives ChrW(216), 28-36 give the digits 1-9, and 38-41 give .
    ''' ? , /. Values 37 and 42-68 add nothing and the loop draws again, so 40 of the 68 values are
    ''' accepted, each equally likely.
    ''' </summary>
    Public Function ZGruppe() As String
        Dim CountOfZeichen As Integer = 0
        Dim ZZ As Integer


        ZufallsZeichen = ""
        ' Only accepted draws are counted, so the loop runs until exactly five characters have
        ' been added, however many draws are rejected.
        Do While CountOfZeichen <> 5
            Randomize()
            ZZ = Int(68 * Rnd() + 1)
            If ZZ > 0 And ZZ < 27 Then
                ZZ = ZZ + 64
                If ZZ = 65 Then                                 ' A
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 66 Then                                 ' B
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 67 Then                                 ' C
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 68 Then                                 ' D
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 69 Then                                 ' E
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 70 Then                                 ' F
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 71 Then                                 ' G
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 72 Then                                 ' H
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 73 Then                                 ' I
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 74 Then                                 ' J
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 75 Then                                 ' K
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 76 Then                                 ' L
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 77 Then                                 ' M
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 78 Then                                 ' N
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 79 Then                                 ' O
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 80 Then                                 ' P
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 81 Then                                 ' Q
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 82 Then                                 ' R
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 83 Then                                 ' S
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 84 Then                                 ' T
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 85 Then                                 ' U
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 86 Then                                 ' V
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 87 Then                                 ' W
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 88 Then                                 ' X
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 89 Then                                 ' Y
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
                If ZZ = 90 Then                                 ' Z
                    ZufallsZeichen = ZufallsZeichen & Chr(ZZ)
                    CountOfZeichen += 1
                End If
            Else


                If ZZ = 27 Then                                 ' Ø
                    ZufallsZeichen = ZufallsZeichen & ChrW(216)
                    CountOfZeichen += 1
                End If
                If ZZ = 28 Then                                 ' 1
                    ZufallsZeichen = ZufallsZeichen & Chr(49)
                    CountOfZeichen += 1
                End If
                If ZZ = 29 Then                                 ' 2
                    ZufallsZeichen = ZufallsZeichen & Chr(50)
                    CountOfZeichen += 1
                End If
                If ZZ = 30 Then                                 ' 3
                    ZufallsZeichen = ZufallsZeichen & Chr(51)
                    CountOfZeichen += 1
                End If
                If ZZ = 31 Then                                 ' 4
                    ZufallsZeichen = ZufallsZeichen & Chr(52)
                    CountOfZeichen += 1
                End If
                If ZZ = 32 Then                                 ' 5
                    ZufallsZeichen = ZufallsZeichen & Chr(53)
                    CountOfZeichen += 1
                End If
                If ZZ = 33 Then                                 ' 6
                    ZufallsZeichen = ZufallsZeichen & Chr(54)
                    CountOfZeichen += 1
                End If
                If ZZ = 34 Then                                 ' 7
                    ZufallsZeichen = ZufallsZeichen & Chr(55)
                    CountOfZeichen += 1
                End If
                If ZZ = 35 Then                                 ' 8
                    ZufallsZeichen = ZufallsZeichen & Chr(56)
                    CountOfZeichen += 1
                End If
                If ZZ = 36 Then                                 ' 9
                    ZufallsZeichen = ZufallsZeichen & Chr(57)
                    CountOfZeichen += 1
                End If
                If ZZ = 38 Then                                 ' .
                    ZufallsZeichen = ZufallsZeichen & Chr(46)
                    CountOfZeichen += 1
                End If
                If ZZ = 39 Then                                 ' ?
                    ZufallsZeichen = ZufallsZeichen & Chr(63)
                    CountOfZeichen += 1
                End If
                If ZZ = 40 Then                                 ' ,
                    ZufallsZeichen = ZufallsZeichen & Chr(44)
                    CountOfZeichen += 1
                End If
                If ZZ = 41 Then                                 ' /
                    ZufallsZeichen = ZufallsZeichen & Chr(47)
                    CountOfZeichen += 1
                End If

            End If
        Loop
        Return ZufallsZeichen & vbTab
    End Function

    ''' <summary>
    ''' Builds a sending template of 10 lines with five ZGruppe groups each, 50 random groups in
    ''' all, and shows it in a print preview. The page setup dialog is never shown; it is used only
    ''' to reach the document's page settings and switch them to landscape. Any runtime error jumps
    ''' to Fehler and is reported through TastenSound.FehlerNachricht.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error GoTo Fehler
        Dim Druckvorschau As New PrintPreviewDialog
        Dim MyPageSetup As New PageSetupDialog
        Dim Dokument As New Printing.PrintDocument
        Dim i As Integer
        ' Seite must be attached before the preview renders the page; it reads GanzeSeite, which
        ' is rebuilt below.
        AddHandler Dokument.PrintPage, AddressOf Seite

        Dokument.DocumentName = "Master of Morse - Gebevorlage"

        GanzeSeite = ""

        For i = 1 To 10
            GanzeSeite += ZGruppe() & ZGruppe() & ZGruppe() & ZGruppe() & ZGruppe() & vbCrLf
        Next
        ' Assigning Document first makes the dialog's PageSettings refer to the document's default
        ' page settings, so setting Landscape changes the page that gets printed.
        MyPageSetup.Document = Dokument
        MyPageSetup.PageSettings.Landscape = True
        Dokument = MyPageSetup.Document



        Druckvorschau.Document = Dokument

        Druckvorschau.Width = 1030
        Druckvorschau.Height = 719
        Druckvorschau.Select()
        ' Show is non-modal, so the method returns while the preview is still open. Clearing the
        ' local references below does not close it, because the preview still holds the document.
        Druckvorschau.Show()

        MyPageSetup = Nothing
        Dokument = Nothing
        Button2.Select()
        Exit Sub
Fehler:
        TastenSound.FehlerNachricht("TasteAnzeige_vertiefen.Button3_Click - (Gebevorlage drucken)")
    End Sub


    ''' <summary>
    ''' Turns bracketed prosign notation back into plain characters: [AR] becomes +, [BT] becomes =,
    ''' [KN] becomes ( and " * " becomes a space. This reverses AlleBetriebsZeichenEinsetzen.
    ''' </summary>
    Private Sub AlleBetriebsZeichenEntfernen()
        Dim Text_new As String
        Dim Texte As String

        Texte = TextBox1.Text
        Text_new = ""
        Dim zz As Integer = 0
        ' Changing zz inside the loop skips the matched text. Together with the loop's own +1, zz
        ' += 3 skips four characters, so the fourth character after "[AR", "[BT" or "[KN" is
        ' dropped whatever it is, and zz += 2 skips the three characters of " * ". Mid is 1-based,
        ' hence zz + 1; near the end it returns fewer than three characters, which match nothing.
        ' Example: "A * [BT]B" keeps "A", turns index 1 into " " and jumps to 4, turns index 4
        ' into "=" and jumps to 8, then keeps "B", giving "A =B".
        For zz = 0 To Texte.Length - 1
            If Mid(Texte, zz + 1, 3) = "[AR" Then
                Text_new += "+"
                zz += 3
            ElseIf Mid(Texte, zz + 1, 3) = "[BT" Then
                Text_new += "="
                zz += 3
            ElseIf Mid(Texte, zz + 1, 3) = "[KN" Then
                Text_new += "("
                zz += 3
            ElseIf Mid(Texte, zz + 1, 3) = " * " Then
                Text_new += " "
                zz += 2
            Else
                Text_new += Texte(zz)
            End If
        Next
        TextBox1.Text = Text_new
    End Sub

    ''' <summary>
    ''' Rewrites plain text into prosign notation one character at a time: + becomes [AR], = becomes
    ''' [BT], ( becomes [KN] and every space becomes " * ", so "A =B" becomes "A * [BT]B". It
    ''' expects the plain form, because each space inside an existing " * " would be expanded again.
    ''' </summary>
    Private Sub AlleBetriebsZeichenEinsetzen()
        Dim Text_new As String
        Dim Texte As String

        Texte = TextBox1.Text
        Text_new = ""
        Dim zz As Integer = 0
        For zz = 0 To Texte.Length - 1
            Select Case Texte(zz)
                Case "+"
                    Text_new += "[AR]"
                Case "="
                    Text_new += "[BT]"
                Case "("
                    Text_new += "[KN]"
                Case " "
                    Text_new += " * "
                Case Else
                    Text_new += Texte(zz)
            End Select
        Next
        TextBox1.Text = Text_new
    End Sub

    ''' <summary>
    ''' Checked already holds the new state when Click is raised. That state is stored in the shared
    ''' Betriebszeichen_anzeigen, and the matching conversion runs once per click, keeping TextBox1
    ''' in the form the box shows.
    ''' </summary>
    Private Sub CheckBox_Betriebszeichen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Betriebszeichen.Click
        Betriebszeichen_anzeigen = CheckBox_Betriebszeichen.Checked
        If Betriebszeichen_anzeigen Then
            AlleBetriebsZeichenEinsetzen()
        Else
            AlleBetriebsZeichenEntfernen()
        End If
    End Sub
End Class
