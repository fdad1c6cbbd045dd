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
Public Class Form5
    Inherits System.Windows.Forms.Form
    Public Sub ProgressbarTick(ByVal Schritt As Integer)
    End Sub
End Class
Public Class Form6
    Inherits System.Windows.Forms.Form
End Class
