' Compile skeletons; each form is written for real in the issue that names it.
Public Class Form3
    Inherits System.Windows.Forms.Form
    Friend WithEvents TextBox1 As New TextBox
End Class
