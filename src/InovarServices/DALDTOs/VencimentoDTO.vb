Namespace Global.InovarServices.DALDTOs

    ''' <summary>The salary's allowance types (TabelaRubrica.TipoAbono); each opens its own editor on the salary screen.</summary>
    Public Class VencimentoDTO

        ''' <summary>
        ''' Values run from 1 to 37 with no gaps. The explicit numbers are what match
        ''' TabelaRubrica.TipoAbono, so changing or reusing one would tie stored rows to a different
        ''' type; a new type needs the next free number.
        ''' </summary>
        Public Enum TipoAbono
            Diversos = 1
            Subsidio_Refeicao = 2
            ColaboradorTerceiros = 3
            ''' <summary>
            ''' Some members are lower-case (assistencia_a_filhos, dias_ferias_vencimento); keep the
            ''' names as they stand, because ToString returns them exactly.
            ''' </summary>
            assistencia_a_filhos = 4
            Horas_Extraordinarias = 5
            Falhas = 6
            Trab_Noct = 7
            Indemnizacao_Funcoes = 8
            Ajuda_custo_pp = 9
            Abono_Eventual = 10
            Outros_Abonos = 11
            SubsidioFamiliar = 12
            Bolsas_Estudo = 13
            Prestacoes_Familiares = 14
            Outras_Pensoes = 15
            Gratificacoes = 16
            Suplementos = 17
            dias_ferias_vencimento = 18
            AcidentesTrabalho = 19
            Subsidio_Desemprego = 20
            ''' <summary>
            ''' Ajuda_custo_pp (9), Ajudas_Custo (21) and Ajudas_Custo_Exame (22) are three distinct
            ''' types.
            ''' </summary>
            Ajudas_Custo = 21
            Ajudas_Custo_Exame = 22
            Subsidio_Residencia = 23
            Subsidio_Turno = 24
            Isencao_Horario = 25
            Representacao = 26
            OrganizacoesSociais = 27
            ColaboradorTecnico = 28
            Abono_Apoio_Extraordinario = 29
            Acrescimo_Remuneratorio = 30
            Generico = 31
            Bolsas_Estagio = 32
            AcrescimoProfOrientador = 33
            Apoio_Exterior = 34
            Contrato_EmpregoInsercao = 35
            FGA = 36
            Borla = 37
        End Enum

    End Class

End Namespace
