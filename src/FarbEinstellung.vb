Public Class FarbEinstellung

    ' ---------------------------------------------------------------------------
    ' FarbEinstellung
    ' ===============
    '
    ' Auswahl der vier Farben aus AllgemeineDaten, die MasterOfMorse.ini speichert.
    '
    ' Aufruf:     -Prolog.Button2
    ' ---------------------------------------------------------------------------

    Public Sub LoadOrVisible()
        Text = LeseLabelTexte(200)
        BackColor = Hintergrund
        Button1.Text = LeseLabelTexte(201)
        Button2.Text = LeseLabelTexte(202)
        Button2.ForeColor = Farbe
        Button3.Text = LeseLabelTexte(203)
        Button3.ForeColor = SignalFarbe
        Button4.Text = LeseLabelTexte(204)
        Button4.ForeColor = SignalMarker
        Button5.Text = LeseLabelTexte(205)
    End Sub

    Private Sub FarbEinstellung_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then LoadOrVisible()
    End Sub

    ' The colour is passed ByRef, so the chosen colour goes straight into the AllgemeineDaten field.
    Private Sub Wählen(ByRef Wert As Color)
        ColorDialog1.Color = Wert
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Wert = ColorDialog1.Color
            LoadOrVisible()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Wählen(Hintergrund)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Wählen(Farbe)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Wählen(SignalFarbe)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Wählen(SignalMarker)
    End Sub

    ' Prolog_VisibleChanged is empty, so Prolog is reloaded here, after the INI it rereads is saved.
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        SchreibeINI_Daten()
        Visible = False
        Prolog.Visible = True
        Prolog.LoadOrVisible()
    End Sub

    Private Sub FarbEinstellung_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Prolog.FormAbbruch()
    End Sub

End Class
