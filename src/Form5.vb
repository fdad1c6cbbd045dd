''' <summary>
''' Shows while WAVtoMP3 records; each of its steps calls ProgressbarTick.
''' </summary>
Public Class Form5

    Public Sub ProgressbarTick(ByVal Schritt As Integer)
        If ProgressBar1.Value + Schritt > ProgressBar1.Maximum Then
            ProgressBar1.Value = ProgressBar1.Minimum
        Else : ProgressBar1.Value += Schritt
        End If
    End Sub

    Private Sub Form5_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Visible Then
            Text = LeseLabelTexte(211)
            ProgressBar1.Value = 0
        End If
    End Sub

End Class
