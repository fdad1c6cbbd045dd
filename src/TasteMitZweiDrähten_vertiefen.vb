''' <summary>
''' Appends a label text to the vertiefen window title, then runs the shared loop.
''' </summary>
Module TasteMitZweiDrähten_vertiefen

    Public Sub Schleife()
        TasteAnzeige_vertiefen.Text = TasteAnzeige_vertiefen.Text & "        " & File.LeseLabelTexte(16)
        Call TasteMitZweiDrähten_einprägen.Schleife()
    End Sub

End Module
