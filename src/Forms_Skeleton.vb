' Compile skeletons; each form is written for real in the issue that names it.
Public Class Hören_einprägen
    Inherits System.Windows.Forms.Form
    Friend WithEvents RadioButton8, RadioButton9, RadioButton10, RadioButton11, RadioButton12, RadioButton13, RadioButton14, RadioButton15, RadioButton16, RadioButton17, RadioButton18, RadioButton19, RadioButton20 As New RadioButton
    Friend WithEvents TrackBar1 As New TrackBar
    Friend WithEvents TextBox0 As New TextBox
    Friend WithEvents Label63 As New Label
    Public Geschwindigkeit_Ausgewählt As Double
    Public Sub StartButtonSelect()
    End Sub
End Class
Public Class Tasten
    Inherits System.Windows.Forms.Form
    Friend WithEvents SerialPort1 As New System.IO.Ports.SerialPort
    Friend WithEvents Label1 As New Label
    Friend WithEvents ListBox1 As New ListBox
    Friend WithEvents Button2 As New Button
    Public Gruppen_Zahl As Integer = 1
    Public KeyerGeschwindigkeit As Integer = 60
    Public HandGeschwindigkeit As Integer = 60
    Public LautsträrkeTasten As Integer = 0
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
    Public Sub FesteLänge(ByRef Text As String, ByVal Länge As Integer)
    End Sub
    Public Sub ExitTasten()
    End Sub
End Class
Public Class Form5
    Inherits System.Windows.Forms.Form
    Public Sub ProgressbarTick(ByVal Schritt As Integer)
    End Sub
End Class
Public Class Form6
    Inherits System.Windows.Forms.Form
End Class
