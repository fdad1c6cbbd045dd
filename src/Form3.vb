''' <summary>
''' The help window: the MouseHover handlers of the exercise forms fill TextBox1 and show it, their
''' MouseLeave handlers hide it again. It does not take the focus from the form that shows it.
''' </summary>
Public Class Form3

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub Form3_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Visible Then Text = LeseLabelTexte(210)
    End Sub

End Class
