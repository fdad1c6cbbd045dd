' Resets and redraws this Morse practice form every time it becomes visible, and handles its
' close, clear and select buttons. VisibleChanged calls LoadOrVisible, which clears the session
' flags and reads timing settings. It then clamps the group count and keyer speed, copies the
' "EIN" settings onto checkboxes, and applies the shared colours and label texts. It ends by
' matching the speed in ListBox1, clearing received characters and choosing random characters.
' Flags such as BeginnFlag, ZufallsZeichenBeginn and Betriebszeichen_anzeigen are shared with the
' rest of the program, and Button1 restores the saved display flag before returning to Prolog.
Partial Public Class TasteAnzeige_einprägen
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label50 to Label61 are all coloured with SignalMarker in LoadOrVisible.
    ''' </summary>
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button

    ''' <summary>
    ''' Runs on every show of the form, not only on first load, so each call starts a session from
    ''' scratch.
    ''' </summary>
    Public Sub LoadOrVisible()
        ' Any runtime error jumps to L0, which reports it and skips every setup step after the
        ' failing line.
        On Error GoTo L0
        Me.Text = LeseLabelTexte(5)
        ' Clearing these flags makes EmpfangeneZeichenLöschen, called at the end, take its restart
        ' branch that opens the port.
        BeginnFlag = False
        BeginnAlleZahlenChecked = False
        ZufallsZeichenBeginn = False
        Test = False
        Ton_AUS()
        LeseINI_Time()
        ' A group count outside 1 to 5 falls back to 1 before it reaches Durchlaufzahl_Einlesen,
        ' so 0 or 7 both become 1.
        If Tasten.Gruppen_Zahl < 1 Or Tasten.Gruppen_Zahl > 5 Then
            Tasten.Gruppen_Zahl = 1
        End If
        Durchlaufzahl_Einlesen(Tasten.Gruppen_Zahl)
        ' These settings are strings, and only the exact text "EIN" checks a box; any other value,
        ' including empty, unchecks it.
        If Tasten.FB_Ein = "EIN" Then
            CheckBox46.Checked = True
        Else
            CheckBox46.Checked = False
        End If
        If Tasten.Ton_Ein = "EIN" Then
            CheckBox43.Checked = True
        Else
            CheckBox43.Checked = False
        End If
        If Tasten.RX_Ein = "EIN" Then
            CheckBox42.Checked = True
        Else
            CheckBox42.Checked = False
        End If
        TrackBar1.TickStyle = TickStyle.None
        ' The empty If branch leaves speeds below 100 as they are, while 100 and above become 100
        ' before TrackBar1.Value is set. Tonhöhe and LautstärkeTasten are assigned without a
        ' clamp.
        If Tasten.KeyerGeschwindigkeit < 100 Then
        Else
            Tasten.KeyerGeschwindigkeit = 100
        End If
        TrackBar1.Value = Tasten.KeyerGeschwindigkeit
        TrackBar2.Value = Tasten.Tonhöhe
        TrackBar2.TickStyle = TickStyle.None
        TrackBar3.Value = Tasten.LautstärkeTasten
        TrackBar3.TickStyle = TickStyle.None
        ' Geschwindigkeit_nach_Gehörlesen later parses this label text, so it must hold a whole
        ' number.
        Label6.Text = CStr(Tasten.KeyerGeschwindigkeit)
        ' AlleZahlenChecked is called only when the letter, digit and special-character strings
        ' are all empty.
        If Tasten.Buchstaben = "" And Tasten.Ziffern = "" And Tasten.ZeichenSonder = "" Then
            AlleZahlenChecked()
        End If
        ' The current flag is saved before being forced to True, and Button1_Click writes it back
        ' when the form is left.
        Buffer_Betriebszeichen_anzeigen = Betriebszeichen_anzeigen
        Betriebszeichen_anzeigen = True
        AnKlicken()
        Me.BackColor = Hintergrund
        ProgressBar1.ForeColor = SignalMarker
        Label1.ForeColor = Color.Red
        TextBox2.ForeColor = Farbe
        TX_Zeile.ForeColor = SignalMarker
        Label2.ForeColor = SignalMarker
        Label2.BackColor = Hintergrund
        Label2.Text = CStr(Tasten.HandGeschwindigkeit)
        Label4.ForeColor = Farbe
        Label5.ForeColor = Farbe
        Label6.ForeColor = SignalMarker
        Label8.ForeColor = Farbe
        GroupBox1.ForeColor = Farbe
        GroupBox1.BackColor = Hintergrund
        GroupBox2.ForeColor = Farbe
        GroupBox2.BackColor = Hintergrund
        GroupBox3.ForeColor = Farbe
        GroupBox3.BackColor = Hintergrund
        GroupBox5.ForeColor = Farbe
        GroupBox5.BackColor = Hintergrund
        GroupBox6.ForeColor = Farbe
        GroupBox6.BackColor = Hintergrund
        GroupBox7.ForeColor = Farbe
        GroupBox7.BackColor = Hintergrund
        GroupBox7.Visible = False
        GroupBox8.ForeColor = Farbe
        GroupBox8.BackColor = Hintergrund
        GroupBox9.ForeColor = Farbe
        GroupBox9.BackColor = Hintergrund
        CheckBox44.ForeColor = Farbe
        CheckBox45.ForeColor = Farbe
        RadioButton1.ForeColor = Farbe
        RadioButton2.ForeColor = Farbe
        RadioButton3.ForeColor = Farbe
        RadioButton4.ForeColor = Farbe
        RadioButton5.ForeColor = Farbe
        GroupBox1.Text = LeseLabelTexte(35)
        GroupBox2.Text = LeseLabelTexte(33)
        GroupBox3.Text = LeseLabelTexte(34)
        GroupBox5.Text = LeseLabelTexte(52)
        GroupBox6.Text = LeseLabelTexte(55)
        GroupBox7.Text = LeseLabelTexte(36)
        GroupBox8.Text = LeseLabelTexte(56)
        GroupBox9.Text = LeseLabelTexte(51)
        CheckBox49.Text = LeseLabelTexte(37)
        CheckBox46.Text = LeseLabelTexte(38)
        CheckBox43.Text = LeseLabelTexte(39)
        CheckBox42.Text = LeseLabelTexte(40)
        Label9.Text = LeseLabelTexte(43)
        Label10.Text = LeseLabelTexte(42)
        Label1.Text = ""
        TextBox2.Text = ""
        TextBox2.BackColor = Hintergrund
        TextBox2.ForeColor = Farbe
        TX_Zeile.Text = ""
        Label12.Text = LeseLabelTexte(49)
        ProgressBar1.Value = 0
        Label4.Text = "0"
        TextBox1.Text = LeseLabelTexte(27)
        Button1.Text = LeseLabelTexte(23)
        Button2.Select()
        Button2.BackColor = SignalMarker
        Button2.Text = LeseLabelTexte(9)
        Button3.Text = LeseLabelTexte(45)
        Button4.Text = LeseLabelTexte(46)
        Button5.Text = LeseLabelTexte(45)
        Button6.Text = LeseLabelTexte(46)
        Button7.Text = LeseLabelTexte(44)
        Button9.Text = LeseLabelTexte(45)
        Button10.Text = LeseLabelTexte(46)
        Label12.Visible = False
        CheckBox37.Visible = False
        ListBox1.Visible = False
        Label50.ForeColor = SignalMarker
        Label51.ForeColor = SignalMarker
        Label52.ForeColor = SignalMarker
        Label53.ForeColor = SignalMarker
        Label54.ForeColor = SignalMarker
        Label55.ForeColor = SignalMarker
        Label56.ForeColor = SignalMarker
        Label57.ForeColor = SignalMarker
        Label58.ForeColor = SignalMarker
        Label59.ForeColor = SignalMarker
        Label60.ForeColor = SignalMarker
        Label61.ForeColor = SignalMarker
        ' Fixed timing: with DitZeit 0.06, ZeichenPause is 0.06 × 3 = 0.18 and GruppenPause is
        ' 0.18 × 2.4 = 0.432.
        SoundOfSonder.DitZeit = 0.06
        SoundOfSonder.ZeichenPause = SoundOfSonder.DitZeit * 3
        SoundOfSonder.GruppenPause = SoundOfSonder.ZeichenPause * 2.4
        ' This index is a default, and Geschwindigkeit_nach_Gehörlesen sets the selection again
        ' from the speed further down.
        ListBox1.SelectedIndex = 12
        ' With Gehörlesen set to "AUS", EmpfangeneZeichenLöschen takes the decoder branch instead
        ' of the spoken-word branch.
        Tasten.Gehörlesen = "AUS"
        Label8.Visible = True
        TextBox1.BackColor = Color.Silver
        TX_Zeile.Visible = True
        Label12.Visible = False
        CheckBox37.Visible = False
        ListBox1.Visible = False
        ' Order matters: Label6 already holds the speed, and received characters are cleared
        ' before new random characters are chosen.
        Geschwindigkeit_nach_Gehörlesen()
        EmpfangeneZeichenLöschen()
        ZufallsZeichenFestlegen()
        Exit Sub
L0:
        TastenSound.FehlerNachricht("RS232OhneKeyer_Anzeige - Load")
    End Sub

    ''' <summary>
    ''' Rounds the speed in Label6 to the nearest ten and selects the list item with that text. For
    ''' example, "47" gives 4.7, which rounds to 5, giving 50. Math.Round rounds midpoints to even,
    ''' so "45" gives 4.5, which rounds to 4, giving 40. Non-numeric label text makes CInt throw.
    ''' </summary>
    Public Sub Geschwindigkeit_nach_Gehörlesen()
        Dim Geschwindigkeit As Integer = CInt(Math.Round(CInt(Label6.Text) / 10, 0) * 10)
        ListBox1.SelectedItem = CStr(Geschwindigkeit)
    End Sub

    Private Sub TasteAnzeige_einprägen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Every time the form becomes visible, the full reset in LoadOrVisible runs again.
    ''' </summary>
    Private Sub TasteAnzeige_einprägen_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then LoadOrVisible()
    End Sub

    ''' <summary>
    ''' Restores the saved display flag, writes the settings and calls ExitTasten. It then shows
    ''' Prolog before hiding this form, and DoEvents lets both visibility changes take effect before
    ''' Sende.k runs.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Betriebszeichen_anzeigen = Buffer_Betriebszeichen_anzeigen
        SchreibeINI_Tasten()
        Tasten.ExitTasten()
        Prolog.Visible = True
        Application.DoEvents()
        Me.Visible = False
        System.Windows.Forms.Application.DoEvents()
        Sende.k()
    End Sub
    ''' <summary>
    ''' Always clears the received text and leaves Button2 highlighted and focused. Only when no
    ''' session or random-character run is active does it reopen the serial port and start output.
    ''' </summary>
    Sub EmpfangeneZeichenLöschen()
        Grafik_Zeile.Visible = False
        Button2.BackColor = Color.Silver
        Button2.Select()
        Label1.Text = ""
        TextBox2.Text = ""

        If BeginnFlag = False And ZufallsZeichenBeginn = False Then ' Wenn die Zufallszeichen angehalten wurden und nach Neustart weiter vergrößert werden.

            Label1.Text = ""
            TextBox2.Text = ""
            Button2.BackColor = Color.Silver
            ' The port name comes from Tasten.RS232PortName.
            Call Open_RS232_Port(Tasten.RS232PortName)
            ' In listening mode the words in TX_Zeile are converted and played. Otherwise the
            ' decoder is fed the '§' character and the tone is switched off.
            If Tasten.Gehörlesen = "EIN" Then
                Button2.Text = LeseLabelTexte(48)
                SoundOfSonder.WoerterAusgabe(Umwandeln_der_Zeichen(TX_Zeile.Text))
            Else
                MorseDecoder.Decoder("§"c)
                Call Ton_AUS()
                Button2.Text = LeseLabelTexte(47)
            End If
        End If


        ' Both branches end here, so Button2 keeps the SignalMarker colour and the focus whichever
        ' path ran.
        Button2.BackColor = SignalMarker
        Button2.Select()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        EmpfangeneZeichenLöschen()
        Button2.Select()
    End Sub
    ''' <summary>
    ''' Unchecks the five checkboxes that Button3 clears after selecting all twenty-six letter
    ''' boxes.
    ''' </summary>
    Sub KeineBoxen()
        CheckBox44.Checked = False
        CheckBox45.Checked = False
        CheckBox47.Checked = False
        CheckBox48.Checked = False
        CheckBox51.Checked = False
    End Sub
    ''' <summary>
    ''' Checks CheckBox1 to CheckBox26, unchecks the KeineBoxen group, then recomputes the random
    ''' characters from the new selection and returns focus to Button2.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = True
        CheckBox4.Checked = True
        CheckBox5.Checked = True
        CheckBox6.Checked = True
        CheckBox7.Checked = True
        CheckBox8.Checked = True
        CheckBox9.Checked = True
        CheckBox10.Checked = True
        CheckBox11.Checked = True
        CheckBox12.Checked = True
        CheckBox13.Checked = True
        CheckBox14.Checked = True
        CheckBox15.Checked = True
        CheckBox16.Checked = True
        CheckBox17.Checked = True
        CheckBox18.Checked = True
        CheckBox19.Checked = True
        CheckBox20.Checked = True
        CheckBox21.Checked = True
        CheckBox22.Checked = True
        CheckBox23.Checked = True
        CheckBox24.Checked = True
        CheckBox25.Checked = True
        CheckBox26.Checked = True

        KeineBoxen()
        ZufallsZeichenFestlegen()
        Button2.Select()

    End Sub


    ''' <summary>
    ''' Calls KeineBuchstaben, then ZufallsZeichenFestlegen, so the random character set follows the
    ''' changed selection, and returns focus to Button2.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        KeineBuchstaben()
        ZufallsZeichenFestlegen()
        Button2.Select()
    End Sub
End Class
