Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class AuxiliosServiceNew

        ''' <summary>
        ''' Sets each given training action's hours still to use to the corrected value found by
        ''' ValidadorPessoalService.Check_AccaoFormacaoHorasPorUtilizar (JValidaAccaoHorasPUtil's save).
        ''' An empty list changes nothing.
        ''' </summary>
        Public Sub UpdateAcoesFormacaoHorasPorUtilizar(Lista As List(Of DTOAccaoFormacaoHorasPUtilizar), LogUtilizadorIP As String)
            If Lista Is Nothing Then Return
            For Each a In Lista
                SQL.Q(SQL.BdItem.Pessoal, "UPDATE RegBioAccaoFormacao SET _NumHorasPorUtilizar = @h WHERE Pk_RegBioAccaoFormacao = @pk",
                      SQL.Parameter("h", a._HorasCorretas), SQL.Parameter("pk", a._PKRegBioAccaoFormacao))
                a._HorasPorUtilizar = a._HorasCorretas
            Next
        End Sub

    End Class

End Namespace
