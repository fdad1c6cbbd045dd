Module TasteKeyerImPC_einprägen

    Public Test As Boolean = False

    Public Sub KeyerTest()
    End Sub

End Module
