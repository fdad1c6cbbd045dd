''' <summary>
''' Start menu of the application: it fills its captions from numbered entries read through
''' File.LeseLabelTexte and colours them from AllgemeineDaten, and LoadOrVisible repeats that work
''' whenever the language changes. Each mode button shows its target form, hides this one and calls
''' Sende.k. The two Tasten buttons share one form and tell it which mode to run through
''' AllgemeineDaten.Akt_Geben. Closing or ending goes through FormAbbruch, which raises the abort
''' flags of running parts and saves the settings before the application exits.
''' </summary>
Public Class Prolog

    ' ---------------------------------------------------------------------------
    ' Prolog
    ' ======
    '
    ' Das Formular Prolog dient zur Auswahl der primären verwendung der Anwendung
    ' und eine schnelle bedienung.
    '
    ' Aufruf:     -Prolog.Show   
    '
    ' Eingabe:    -
    '
    ' Ausgabe:    -
    '
    '  	 V1.00  	25.03.2013  Komplett überarbeitet Vers. 10.5
    '            	13.07.2015  Bugfix
    '            	28.07.2015  Übersetzungsbugfix
    '             09.04.2016  Mehrsprachig
    ' --------------------------------------------------------------------------- 

    Public Sub LoadOrVisible()
        ' Settings are read again on every call, so a call made after a language switch starts
        ' from the values that were just written.
        Call File.LeseINI_Daten()

        Me.Text = File.LeseLabelTexte(26)

        Me.BackColor = AllgemeineDaten.Hintergrund

        Call File.Version()
        Me.Label50.Text = "Version: " & File.V_Nr & " vom " & File.V_Date

        Label50.ForeColor = AllgemeineDaten.Farbe
        Label50.BackColor = AllgemeineDaten.Hintergrund

        Label1.ForeColor = AllgemeineDaten.SignalFarbe
        Label1.BackColor = AllgemeineDaten.Hintergrund
        Label1.Text = "Master of Morse"

        TextBox1.Text = File.LeseLabelTexte(1)
        TextBox1.BorderStyle = BorderStyle.None
        TextBox1.ForeColor = AllgemeineDaten.SignalFarbe
        TextBox1.BackColor = AllgemeineDaten.Hintergrund
        Application.DoEvents()

        TextBox2.Text = File.LeseLabelTexte(2)
        TextBox2.BorderStyle = BorderStyle.None
        TextBox2.ForeColor = AllgemeineDaten.Farbe
        TextBox2.BackColor = AllgemeineDaten.Hintergrund

        Button_Hören_Lernen.Text = File.LeseLabelTexte(7)

        TextBox3.Text = File.LeseLabelTexte(3)
        TextBox3.BorderStyle = BorderStyle.None
        TextBox3.ForeColor = AllgemeineDaten.SignalFarbe
        TextBox3.BackColor = AllgemeineDaten.Hintergrund

        TextBox4.Text = File.LeseLabelTexte(4)
        TextBox4.BorderStyle = BorderStyle.None
        TextBox4.ForeColor = AllgemeineDaten.Farbe
        TextBox4.BackColor = AllgemeineDaten.Hintergrund

        Button_Hören_Vertiefen.Text = File.LeseLabelTexte(8)

        TextBox5.Text = File.LeseLabelTexte(5)
        TextBox5.BorderStyle = BorderStyle.None
        TextBox5.ForeColor = AllgemeineDaten.SignalFarbe
        TextBox5.BackColor = AllgemeineDaten.Hintergrund
        Application.DoEvents()

        TextBox6.Text = File.LeseLabelTexte(6)
        TextBox6.BorderStyle = BorderStyle.None
        TextBox6.ForeColor = AllgemeineDaten.Farbe
        TextBox6.BackColor = AllgemeineDaten.Hintergrund

        Button_Tasten_Lernen.Text = File.LeseLabelTexte(9)

        ' Text numbers jump from 6 to 58 here and stay there for the second Tasten block, with 60
        ' for its button.
        TextBox7.Text = File.LeseLabelTexte(58)
        TextBox7.BorderStyle = BorderStyle.None
        TextBox7.ForeColor = AllgemeineDaten.SignalFarbe
        TextBox7.BackColor = AllgemeineDaten.Hintergrund

        TextBox8.Text = File.LeseLabelTexte(59)
        TextBox8.BorderStyle = BorderStyle.None
        TextBox8.ForeColor = AllgemeineDaten.Farbe
        TextBox8.BackColor = AllgemeineDaten.Hintergrund

        ' TextBox9 only gets colours, and its text is left as it is; clicking it shows entry 54
        ' instead.
        TextBox9.ForeColor = AllgemeineDaten.Farbe
        TextBox9.BackColor = AllgemeineDaten.Hintergrund


        Button_Tasten_Vertiefen.Text = File.LeseLabelTexte(60)

        Button_Ende.Text = File.LeseLabelTexte(10)
        ' Focus goes to the end button, so Enter on a fresh menu quits.
        Button_Ende.Select()
        Application.DoEvents()

    End Sub

    Private Sub Prolog_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call LoadOrVisible()
        ' MCP runs only after the captions and colours are set.
        Call MasterControlProgramm.MCP()

    End Sub

    Private Sub Prolog_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged

    End Sub


    Private Sub Button_Hören_Lernen_Click(sender As Object, e As EventArgs) Handles Button_Hören_Lernen.Click
        ' The target form is shown before this one is hidden, and the DoEvents calls let each
        ' visibility change be processed in turn.
        Hören_einprägen.Visible = True
        Application.DoEvents()
        Me.Visible = False
        Application.DoEvents()
        Call Sende.k()
    End Sub

    Private Sub Button_Hören_Vertiefen_Click(sender As Object, e As EventArgs) Handles Button_Hören_Vertiefen.Click

        Hören_Vertiefen.Visible = True
        Application.DoEvents()
        Me.Visible = False
        Application.DoEvents()
        Call Sende.k()
    End Sub

    Private Sub Button_Tasten_Lernen_Click(sender As Object, e As EventArgs) Handles Button_Tasten_Lernen.Click
        ' The mode must be stored before Tasten becomes visible, because both buttons open the
        ' same form and differ only in this value.
        AllgemeineDaten.Akt_Geben = "Geben_Einprägen"

        Tasten.Visible = True
        Application.DoEvents()
        Me.Visible = False
        Application.DoEvents()
        Call Sende.k()
    End Sub

    Private Sub Button_Tasten_Vertiefen_Click(sender As Object, e As EventArgs) Handles Button_Tasten_Vertiefen.Click
        AllgemeineDaten.Akt_Geben = "Geben_Vertiefen"

        Tasten.Visible = True
        Application.DoEvents()
        Me.Visible = False
        Application.DoEvents()
        Call Sende.k()
    End Sub


    Private Sub Button_Ende_Click(sender As Object, e As EventArgs) Handles Button_Ende.Click

        Call FormAbbruch()

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.DoubleClick, PictureBox1.Click

        ' The choice is written to the INI before LoadOrVisible runs, since that method begins by
        ' reading the INI back.
        AllgemeineDaten.Sprache = "Deutsch"
        Call File.SchreibeINI_Daten()

        ' The picture shrinks from 55 by 37 to 44 by 29 while the texts reload and returns to full
        ' size afterwards, which shows the click as a press.
        PictureBox1.Width = 44
        PictureBox1.Height = 29

        Call Sende.k()
        Application.DoEvents()


        LoadOrVisible()

        PictureBox1.Width = 55
        PictureBox1.Height = 37


    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.DoubleClick, PictureBox2.Click

        AllgemeineDaten.Sprache = "Englisch"
        Call File.SchreibeINI_Daten()

        PictureBox2.Width = 44
        PictureBox2.Height = 29

        Call Sende.k()
        Application.DoEvents()


        LoadOrVisible()

        PictureBox2.Width = 55
        PictureBox2.Height = 37

    End Sub

    Private Sub Prolog_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The sound is played before FormAbbruch ends the application.
        Call SoundOfSonder.Play("## 73")
        Call FormAbbruch()

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Call Sende.MasterOfMorse()
    End Sub

    ''' <summary>
    ''' With an empty module name only the text is shown; otherwise it follows a "Modul:" line and a
    ''' blank line.
    ''' </summary>
    Public Sub MsgInfo(ByVal Modul As String, ByVal TextNr As Integer)
        If Modul <> "" Then
            MsgBox("Modul:  " & Modul & vbCrLf & vbCrLf & File.LeseLabelTexte(TextNr), MsgBoxStyle.Information, "Master of Morse")
        Else
            MsgBox(File.LeseLabelTexte(TextNr), MsgBoxStyle.Information, "Master of Morse")
        End If
    End Sub

    Public Sub MsgCancel(ByVal Modul As String)
        ' Err.Number and ErrorToString report the error currently held in Err, so this is meant to
        ' be called from error handling, and the application always exits after the second
        ' message.
        MsgBox("Modul:  " & Modul & vbCrLf & Err.Number & "   " & ErrorToString(), MsgBoxStyle.Critical, "Master of Morse")
        MsgBox(File.LeseLabelTexte(118), MsgBoxStyle.Critical, "Master of Morse")
        Application.Exit()
    End Sub

    Public Sub FormAbbruch()

        ' These flags are set first, so running loops can stop before the application shuts down.
        Hören_Vertiefen.Abbrechen_Zeiger = True

        SoundOfSonder.AbbruchZeiger = True

        ' Pending events are processed here, which gives running loops a chance to see the abort
        ' flags before the settings are saved.
        Application.DoEvents()

        Call File.SchreibeINI_Daten()
        Application.DoEvents()
        ' ExitThread ends the message loop of the current thread, and Exit then closes all forms.
        Application.ExitThread()
        Application.Exit()

    End Sub

    Private Sub TextBox9_MouseClick(sender As Object, e As MouseEventArgs) Handles TextBox9.MouseClick
        Dim Text As String = File.LeseLabelTexte(54)
        MsgBox(Text, MsgBoxStyle.Information)
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Shows the same entry 54 that a click on TextBox9 shows.
        Dim Text As String = File.LeseLabelTexte(54)
        MsgBox(Text, MsgBoxStyle.Information)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The menu is hidden while the colour settings form is open.
        Me.Visible = False
        FarbEinstellung.Visible = True
    End Sub
End Class
