Namespace Global.Relatorios.Pessoal
    ''' <summary>The school's header and footer that the program's reports print.</summary>
    Public Class DadosCabecalho
        Public Property NomeEscola As String
        Public Property DataImpresso As String
        Public Property ImgCabecalho As Image
        Public Property IDRelatorio As String
        Public Property EmailEscola As String
        Public Property MoradaEscola As String
        Public Property TelefoneEscola As String
    End Class
End Namespace
