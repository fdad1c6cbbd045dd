' Settings and display logic for a Windows Forms window. Check boxes, track bars and a list box
' write their state into shared fields of Tasten, as "EIN"/"AUS" strings or numbers, and into
' ZeichenPause and GruppenPause. CheckBox48 and CheckBox51 are presets: each clears whole
' character groups, ticks its own boxes and unchecks the other. Gehörlesen switches the layout
' between two modes and then rebuilds the random characters, while EulenZählen reveals one picture
' and label per 50 calls. Most handlers end by putting focus back on Button2.
Partial Public Class TasteAnzeige_einprägen
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Its handler shows or hides TextBox2 and mirrors the state into Tasten.RX_Ein.
    ''' </summary>
    Friend WithEvents CheckBox42 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

#Region "Einstellung und Textdatei"
    ''' <summary>
    ''' Bound to both Click and CheckedChanged, and only the checked state acts. When CheckBox51
    ''' sets this box to False, this handler runs but only refocuses Button2, so the two presets
    ''' cannot undo each other.
    ''' </summary>
    Private Sub CheckBox48_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox48.Click, CheckBox48.CheckedChanged
        If CheckBox48.Checked = True Then
            KeineBuchstaben()
            KeineZahlen()
            KeineSonderzeichen()
            KeineBetriebszeichen()

            ' Unchecks the other preset boxes, including CheckBox94, which Button9 also sets.
            CheckBox44.Checked = False
            CheckBox45.Checked = False
            CheckBox47.Checked = False
            CheckBox51.Checked = False
            CheckBox94.Checked = False

            ' These six ticks come after the group-wide clears above, so they are what remains
            ' selected.
            CheckBox18.Checked = True
            CheckBox12.Checked = True
            CheckBox25.Checked = True
            CheckBox17.Checked = True
            CheckBox11.Checked = True
            CheckBox6.Checked = True
        End If
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Mirrors CheckBox48 but ticks five different boxes. Unchecking CheckBox48 here re-enters that
    ''' handler, which then only refocuses.
    ''' </summary>
    Private Sub CheckBox51_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox51.Click, CheckBox51.CheckedChanged
        If CheckBox51.Checked = True Then
            KeineBuchstaben()
            KeineZahlen()
            KeineSonderzeichen()
            KeineBetriebszeichen()

            CheckBox44.Checked = False
            CheckBox45.Checked = False
            CheckBox47.Checked = False
            CheckBox48.Checked = False
            CheckBox94.Checked = False

            CheckBox21.Checked = True
            CheckBox22.Checked = True
            CheckBox31.Checked = True
            CheckBox29.Checked = True
            CheckBox30.Checked = True
        End If
        Button2.Select()
    End Sub

    Private Sub GroupBox7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox7.Enter
        Button2.Select()
    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        ' The new pitch is stored before TastenSound.TonErzeugen() is called.
        Tasten.Tonhöhe = TrackBar2.Value
        TastenSound.TonErzeugen()
        Button2.Select()
    End Sub

    Private Sub TrackBar3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll
        ' The new volume is stored before TastenSound.TonErzeugen() is called.
        Tasten.LautstärkeTasten = TrackBar3.Value
        TastenSound.TonErzeugen()
        Button2.Select()
    End Sub

#End Region

#Region "Gehörlesen"

    ''' <summary>
    ''' The mode comes from CheckBox49 and is stored in Tasten.Gehörlesen. It swaps the colour and
    ''' texts of TextBox1, GroupBox1 and Button2, hides TX_Zeile in one mode, and shows Label12,
    ''' CheckBox37 and ListBox1 only in that mode.
    ''' </summary>
    Public Sub Gehörlesen()
        If CheckBox49.Checked = True Then
            Tasten.Gehörlesen = "EIN"
            TextBox1.BackColor = Color.DarkOrange
            TextBox1.Text = LeseLabelTexte(28)
            GroupBox1.Text = LeseLabelTexte(29)
            Button2.Text = LeseLabelTexte(48)
            TX_Zeile.Text = ""
            TX_Zeile.Visible = False
            Label12.Visible = True
            CheckBox37.Visible = True
            ListBox1.Visible = True
        Else
            Tasten.Gehörlesen = "AUS"
            ' Label8 is only ever made visible here and is not hidden in the other branch.
            Label8.Visible = True
            TextBox1.BackColor = Farbe
            TextBox1.Text = LeseLabelTexte(27)
            GroupBox1.Text = LeseLabelTexte(30)
            TX_Zeile.Text = ""
            TX_Zeile.Visible = True
            Label12.Visible = False
            CheckBox37.Visible = False
            ListBox1.Visible = False
        End If
        ' The random characters are determined first and then fixed, so each mode switch starts
        ' with a fresh set.
        ErmittelnZufallszeichen()
        ZufallsZeichenFestlegen()
    End Sub


    Private Sub CheckBox49_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox49.CheckedChanged
        ' The speed adjustment runs before the layout switch and the regeneration of characters in
        ' Gehörlesen.
        Geschwindigkeit_nach_Gehörlesen()
        Gehörlesen()
        Button2.Select()
    End Sub

    Private Sub CheckBox46_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox46.CheckedChanged
        If CheckBox46.Checked = True Then
            Tasten.FB_Ein = "EIN"
        Else
            Tasten.FB_Ein = "AUS"
        End If
        Button2.Select()
    End Sub

    Private Sub CheckBox43_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox43.CheckedChanged
        If CheckBox43.Checked = True Then
            Tasten.Ton_Ein = "EIN"
        Else
            Tasten.Ton_Ein = "AUS"
        End If
        Button2.Select()
    End Sub


    Private Sub CheckBox42_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox42.CheckedChanged
        If CheckBox42.Checked = True Then
            TextBox2.Visible = True
            Tasten.RX_Ein = "EIN"
        Else
            TextBox2.Visible = False
            Tasten.RX_Ein = "AUS"
        End If
        Button2.Select()
    End Sub


    Private Sub CheckBox37_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox37.CheckedChanged
        ' Acts only while CheckBox49 is checked. Otherwise TX_Zeile keeps the visibility that
        ' Gehörlesen gave it.
        If CheckBox37.Checked And CheckBox49.Checked Then TX_Zeile.Visible = True
        If CheckBox49.Checked And Not CheckBox37.Checked Then TX_Zeile.Visible = False

        Button2.Select()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim i As Integer
        ' A higher list index gives a shorter pause. Index 0 gives i = 15, so ZeichenPause = 15 ×
        ' DitZeit and GruppenPause = 36 × DitZeit. Index 5 gives 10 and 24 dits. If the selection
        ' is cleared, SelectedIndex is -1 and i becomes 16.
        i = 15 - ListBox1.SelectedIndex
        ZeichenPause = DitZeit * i
        ' The group pause is always 2.4 times the character pause.
        GruppenPause = ZeichenPause * 2.4

    End Sub


    Private Sub CheckBox39_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox39.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox40_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox40.CheckedChanged
        CheckBox_Geändert()
    End Sub

    Private Sub CheckBox41_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox41.CheckedChanged
        CheckBox_Geändert()
    End Sub

    ''' <summary>
    ''' Ticks the same ten boxes that Button10 clears. CheckBox94 is among them, and either preset
    ''' unchecks it.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        CheckBox80.Checked = True
        CheckBox81.Checked = True
        CheckBox82.Checked = True
        CheckBox83.Checked = True
        CheckBox85.Checked = True
        CheckBox86.Checked = True
        CheckBox94.Checked = True
        CheckBox89.Checked = True
        CheckBox90.Checked = True
        CheckBox93.Checked = True
        Button2.Select()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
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
        Button2.Select()
    End Sub

    ''' <summary>
    ''' Label6 shows the raw track bar value. The speed adjustment then runs with the new
    ''' Tasten.KeyerGeschwindigkeit.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Tasten.KeyerGeschwindigkeit = TrackBar1.Value
        Label6.Text = TrackBar1.Value
        Geschwindigkeit_nach_Gehörlesen()
        Button2.Select()
    End Sub

    Private Sub TasteAnzeige_einprägen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this window hands control to Prolog.FormAbbruch.
        Prolog.FormAbbruch()
    End Sub
#End Region

#Region "Eulen"

    ''' <summary>
    ''' Each call advances the shared counter. At every multiple of 50 up to 600, one of twelve
    ''' picture and label pairs becomes visible, and nothing here hides them again.
    ''' </summary>
    Public Sub EulenZählen()
        Tasten.EulenZähler = Tasten.EulenZähler + 1
        ' Wraps after 600: call 601 resets the counter to 0, which matches no case, so 50 more
        ' calls are needed before PictureBox1 shows again.
        If Tasten.EulenZähler > 600 Then Tasten.EulenZähler = 0
        Select Case Tasten.EulenZähler
            Case 50
                PictureBox1.Visible = True
                Label50.Visible = True
            Case 100
                PictureBox2.Visible = True
                Label51.Visible = True
            Case 150
                PictureBox3.Visible = True
                Label52.Visible = True
            Case 200
                PictureBox4.Visible = True
                Label53.Visible = True
            Case 250
                PictureBox5.Visible = True
                Label54.Visible = True
            Case 300
                PictureBox6.Visible = True
                Label55.Visible = True
            Case 350
                PictureBox7.Visible = True
                Label56.Visible = True
            Case 400
                PictureBox8.Visible = True
                Label57.Visible = True
            Case 450
                PictureBox9.Visible = True
                Label58.Visible = True
            Case 500
                PictureBox10.Visible = True
                Label59.Visible = True
            Case 550
                PictureBox11.Visible = True
                Label60.Visible = True
            Case 600
                PictureBox12.Visible = True
                Label61.Visible = True
        End Select

    End Sub

#End Region

#Region "Hilfe"
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button2.Select()
        ' The video path under AktPfad is wrapped in quote characters, so a folder name with
        ' spaces is passed to wmplayer.exe as one argument.
        System.Diagnostics.Process.Start("wmplayer.exe", """" & AktPfad & "\Literatur\The Iambic Key.mp4""""")
    End Sub
#End Region

    ''' <summary>
    ''' Position in Button11's text cycle. It starts at 0 as an Integer default and only takes the
    ''' values 0, 1 and 2.
    ''' </summary>
    Private iambicAnzeige As Integer
    ''' <summary>
    ''' Each click advances the cycle: text 173 left-aligned, then text 172 left-aligned, then text
    ''' 27 centered, then back to the start.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Button2.Select()
        If iambicAnzeige = 0 Then
            TextBox1.TextAlign = HorizontalAlignment.Left
            TextBox1.Text = LeseLabelTexte(173)
            iambicAnzeige = 1
        ElseIf iambicAnzeige = 1 Then
            TextBox1.TextAlign = HorizontalAlignment.Left
            TextBox1.Text = LeseLabelTexte(172)
            iambicAnzeige = 2
        ElseIf iambicAnzeige = 2 Then
            TextBox1.TextAlign = HorizontalAlignment.Center
            TextBox1.Text = LeseLabelTexte(27)
            iambicAnzeige = 0
        Else

        End If


    End Sub


End Class
