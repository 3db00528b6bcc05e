Namespace Global.InovarServices.DALDTOs

    ''' <summary>The hours of a training action that count for one step of the career.</summary>
    Public Class DTOPessoalAcaoFormHorasEscalao
        Public Property _PKPessoalAcaoFormacaoHorasEscalao As Integer
        Public Property _Escalao As String = ""
        Public Property _Horas As Double

        Public Sub New(PKPessoalAcaoFormacaoHorasEscalao As Integer, Escalao As String, Horas As Double)
            _PKPessoalAcaoFormacaoHorasEscalao = PKPessoalAcaoFormacaoHorasEscalao : _Escalao = Escalao : _Horas = Horas
        End Sub
    End Class

End Namespace
