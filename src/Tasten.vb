''' <summary>
''' Chooses the serial port of the Morse key and starts the keying practice that Prolog's keying
''' buttons picked through Akt_Geben. Also holds the keying settings kept in Tasten.ini and Time.ini.
''' </summary>
Public Class Tasten

    Public Gruppen_Zahl As Integer = 1
    Public KeyerGeschwindigkeit As Integer = 60
    Public HandGeschwindigkeit As Integer = 60
    Public LautstärkeTasten As Integer = 0
    Public Tonhöhe As Integer = 800
    Public Ton_Ein As String = "EIN"
    Public FB_Ein As String = "EIN"
    Public RX_Ein As String = "EIN"
    Public Gehörlesen As String = "AUS"
    Public Buchstaben As String = ""
    Public Ziffern As String = ""
    Public ZeichenSonder As String = ""
    Public BetriebsZeichen As String = ""
    Public RS232PortName As String = ""
    Public Paddle As String = ""
    Public CTS As String = ""
    Public Grafik As String = ""
    Public DahTime As Double = 0
    Public Anz_MerkZeichen As Integer = 0
    Public EulenZähler As Integer = 0
    Public Tasten_Stop As Boolean = False
    Public Fade_IN As Integer = 10
    Public Fade_OUT As Integer = 10

    Public Sub LoadOrVisible()
        On Error GoTo L0
        LeseINI_Tasten()
        LeseINI_Time()
        Me.Text = LeseLabelTexte(16)
        Me.BackColor = Hintergrund
        Label1.ForeColor = Farbe
        Button2.Text = LeseLabelTexte(85)
        Button2.Visible = False
        ' Open_RS232_Port fills the list only while Label1 shows text 12.
        Label1.Text = LeseLabelTexte(12)
        Open_RS232_Port("")
        If ListBox1.Items.Contains(RS232PortName) Then ListBox1.SelectedItem = RS232PortName
        Exit Sub
L0:
        TastenSound.FehlerNachricht("Tasten - Load")
    End Sub

    Private Sub Tasten_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then LoadOrVisible()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Clearing the list in Open_RS232_Port also lands here, with no item chosen.
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        RS232PortName = ListBox1.SelectedItem
        Open_RS232_Port(RS232PortName)
    End Sub

    ''' <summary>
    ''' Runs the keying loop until ExitTasten sets Tasten_Stop; the click returns only then.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Visible = False
        Tasten_Stop = False
        If Akt_Geben = "Geben_Einprägen" Then
            TasteAnzeige_einprägen.Visible = True
            TasteMitZweiDrähten_einprägen.Schleife()
        Else
            TasteAnzeige_vertiefen.Visible = True
            TasteMitZweiDrähten_vertiefen.Schleife()
        End If
    End Sub

    Public Sub ExitTasten()
        Tasten_Stop = True
        Ton_AUS()
        Close_RS232_Port()
    End Sub

    ''' <summary>Keeps the last Länge characters of Text.</summary>
    Public Sub FesteLänge(ByRef Text As String, ByVal Länge As Integer)
        If Len(Text) > Länge Then Text = Microsoft.VisualBasic.Right(Text, Länge)
    End Sub

    Private Sub Tasten_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Prolog.FormAbbruch()
    End Sub

End Class
