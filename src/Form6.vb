''' <summary>
''' Shows while lame encodes the MP3 (WAVtoMP3.SaveMP3).
''' </summary>
Public Class Form6

    Private Sub Form6_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Visible Then
            Label1.Text = LeseLabelTexte(212)
            Application.DoEvents()
        End If
    End Sub

End Class
