''' <summary>Short forms of the program's message boxes.</summary>
Public Class MyMsg

    ''' <summary>A warning with an OK button.</summary>
    Public Shared Sub W(ByVal Texto As String)
        Utils.MostraMessageBox("Aviso", Texto)
    End Sub

    ''' <summary>A yes/no question: Sim runs when the user answers yes, Nao (if given) when no.</summary>
    Public Shared Sub YN(ByVal Texto As String, ByVal Sim As Action, Optional ByVal Nao As Action = Nothing)
        Dim Pergunta As New MyYesOrNoMessageBox With {.TituloMensagem = "Confirmação", .ConteudoMensagem = Texto}
        AddHandler Pergunta.BotaoSimClicked, Sub() Sim()
        If Nao IsNot Nothing Then AddHandler Pergunta.BotaoNaoClicked, Sub() Nao()
        Pergunta.ShowDialog()
    End Sub
End Class
