' Holds program-wide state shared across forms: the current lesson, language, function and
' learning method, the path and name of a user's own text file, speed, volume, group count and
' several display flags. Many fields hold references to controls on the default instances of
' TasteAnzeige_einprägen and TasteAnzeige_vertiefen. These are captured once, when the module is
' first accessed, so other code can reach those controls directly.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing

Module AllgemeineDaten

    Public Akt_Lektion As Integer = 0

    Public Sprache As String = "Deutsch"

    Public Akt_Funktion As String = ""

    Public Lernmethode As String = ""

    Public Akt_EigeneTextDatei_Pfad As String = ""
    Public Akt_EigeneTextDatei_FileName As String = ""

    ''' <summary>
    ''' These fields keep the control objects that existed when the module was initialized; if
    ''' My.Forms later recreates a disposed default form, the fields still point at the old
    ''' controls.
    ''' </summary>
    Public TX_Zeile As System.Windows.Forms.Label = My.Forms.TasteAnzeige_einprägen.Label3
    Public RX_Zeile As System.Windows.Forms.TextBox = My.Forms.TasteAnzeige_einprägen.TextBox2
    Public Grafik_Zeile As System.Windows.Forms.Label = My.Forms.TasteAnzeige_einprägen.Label1
    Public Zähler As System.Windows.Forms.Label = My.Forms.TasteAnzeige_einprägen.Label4
    Public Fortschritt As System.Windows.Forms.ProgressBar = My.Forms.TasteAnzeige_einprägen.ProgressBar1

    Public Gehörlesen As System.Windows.Forms.CheckBox = My.Forms.TasteAnzeige_einprägen.CheckBox49
    Public Quittung As System.Windows.Forms.CheckBox = My.Forms.TasteAnzeige_einprägen.CheckBox46
    Public Tonausgabe As System.Windows.Forms.CheckBox = My.Forms.TasteAnzeige_einprägen.CheckBox43
    Public RX_Ein As System.Windows.Forms.CheckBox = My.Forms.TasteAnzeige_einprägen.CheckBox42

    Public KeyerAnzeige As GroupBox = My.Forms.TasteAnzeige_einprägen.GroupBox7
    Public Gesch As System.Windows.Forms.Label = My.Forms.TasteAnzeige_einprägen.Label2
    Public Track As System.Windows.Forms.TrackBar = My.Forms.TasteAnzeige_einprägen.TrackBar1
    Public Butt As System.Windows.Forms.Button = My.Forms.TasteAnzeige_einprägen.Button7
    Public KGeschw As System.Windows.Forms.Label = My.Forms.TasteAnzeige_einprägen.Label6

    Public Akt_Vorlesen As Boolean = False
    Public Akt_MP3_speichern As Boolean = False

    Public Akt_Geben As String = ""

    ''' <summary>
    ''' Speed and group count are stored as text and start empty, not as numbers.
    ''' </summary>
    Public Geschwindigkeit As String = ""
    Public Keyer_MessMethode As String = "PARIS"

    Public Anzahl_der_Gruppen As String = ""
    Public Lautstärke As Integer = 0

    Public BeginnFlag As Boolean = False
    Public ZufallsZeichenBeginn As Boolean = False

    ''' <summary>
    ''' Each color is built from one packed, signed 32-bit ARGB integer.
    ''' </summary>
    Public Hintergrund As Color = Color.FromArgb(-2236963)
    Public Farbe As Color = Color.FromArgb(-16777216)

    Public Akt_Button As System.Windows.Forms.Button

    Public SignalFarbe As Color = Color.FromArgb(-12183025)
    Public SignalMarker As Color = Color.FromArgb(-12814592)


    Public BeginnAlleZahlenChecked As Boolean = False


    Public TasteAnzeigeVertiefen_aktiv As Boolean

    Public Betriebszeichen_anzeigen As Boolean
    Public Buffer_Betriebszeichen_anzeigen As Boolean

    Public ZufallsZeichen As String = ""

    Public AnzeigeGeschwindigkeit As Label = My.Forms.TasteAnzeige_vertiefen.Label2

End Module
