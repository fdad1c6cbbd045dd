Public Class PrologTest

    Public Sub New()
        Programm.Vorbereiten()
    End Sub

    <Fact>
    Public Sub LoadOrVisible_zeigt_Texte_der_Sprache_und_Version()
        AllgemeineDaten.Sprache = "Englisch"
        File.SchreibeINI_Daten()
        Dim p = Formular(Of Prolog)()
        p.LoadOrVisible()
        Assert.Equal(File.LeseLabelTexte(26), p.Text)
        Assert.Equal(File.LeseLabelTexte(7), p.Button_Hören_Lernen.Text)
        Assert.NotEqual("", p.Button_Ende.Text)
        Assert.StartsWith("Version: " & File.V_Nr & " vom ", p.Label50.Text)
    End Sub

End Class
