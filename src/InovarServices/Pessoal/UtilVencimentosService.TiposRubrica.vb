Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosService

        ''' <summary>Whether the rubric of the code (economic classification or internal code) is an "other pensions" rubric of the month (not retroactive).</summary>
        Public Function CheckAbono_OutrasPensoes(Sigla As String) As Boolean
            Return RubricaDoTipo(Sigla, DALDTOs.VencimentoDTO.TipoAbono.Outras_Pensoes, False)
        End Function

        ''' <summary>Whether the rubric of the code is a retroactive "other pensions" rubric.</summary>
        Public Function CheckAbono_R_OutrasPensoes(Sigla As String) As Boolean
            Return RubricaDoTipo(Sigla, DALDTOs.VencimentoDTO.TipoAbono.Outras_Pensoes, True)
        End Function

        ''' <summary>Whether the rubric of the code is an employment-insertion contract rubric (not retroactive).</summary>
        Public Function CheckAbono_ContEmpregInsercao(Sigla As String) As Boolean
            Return RubricaDoTipo(Sigla, DALDTOs.VencimentoDTO.TipoAbono.Contrato_EmpregoInsercao, False)
        End Function

        ''' <summary>Whether the rubric of the code is a retroactive employment-insertion contract rubric.</summary>
        Public Function CheckAbono_R_ContEmpregInsercao(Sigla As String) As Boolean
            Return RubricaDoTipo(Sigla, DALDTOs.VencimentoDTO.TipoAbono.Contrato_EmpregoInsercao, True)
        End Function

        Private Shared Function RubricaDoTipo(Sigla As String, Tipo As DALDTOs.VencimentoDTO.TipoAbono, Retroactivo As Boolean) As Boolean
            Return CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM TabelaRubrica WHERE (ClassificacaoEconomica = @s OR CodigoInterno = @s) AND TipoAbono = @t AND IFNULL(Retroactivo, 0) = @r",
                              SQL.Parameter("s", Sigla), SQL.Parameter("t", CInt(Tipo)), SQL.Parameter("r", Retroactivo)).Rows(0)(0)) > 0
        End Function

    End Class

End Namespace
