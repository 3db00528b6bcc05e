Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    Partial Public Class PenhorasService

        ''' <summary>The garnishment a deduction slip of type 9 pays (its PessoalDescontos row), for the slip's oficio and guia; Nothing when there is none.</summary>
        Public Function GetDadosPenhoraParaImprGuia(IDEscola As Integer, Ano As Integer, Mes As Integer, DescricaoGuia As String, ValorGuia As Double, FKPessoalDesconto As Integer) As DTOPessoalPenhora
            ' The row is found by the deduction key alone. The fields below are read by position,
            ' so this column order must stay as it is.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT NumeroPenhora, NomeEntidade, MoradaEntidade, CP4, CP3, CPLocalidade, IBANEntidade, NIFEntidade FROM PessoalDescontos WHERE Pk_PessoalDescontos = @d",
                           SQL.Parameter("d", FKPessoalDesconto))
            ' An unknown key returns Nothing, not an empty DTO.
            If dt.Rows.Count = 0 Then Return Nothing
            Dim r = dt.Rows(0)
            ' NumeroPenhora stays Nothing when null, while every other field goes through
            ' VencimentosService.Texto.
            Return New DTOPessoalPenhora With {._NumeroPenhora = If(IsDBNull(r(0)), Nothing, CStr(r(0))), ._NomeEntidade = VencimentosService.Texto(r(1)), ._MoradaEntidade = VencimentosService.Texto(r(2)),
                ._CP4 = VencimentosService.Texto(r(3)), ._CP3 = VencimentosService.Texto(r(4)), ._CPLocalidade = VencimentosService.Texto(r(5)), ._IBANEntidade = VencimentosService.Texto(r(6)), ._NIFEntidade = VencimentosService.Texto(r(7))}
        End Function

    End Class

End Namespace
