Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>The kinds of error the staff validator (MenuValidacaoPessoal) reports.</summary>
    Public Enum TipoErroValidacaoPessoal
        ''' <summary>
        ''' No member sets a value, so NaoRenova is 0 and each later member is one more, ending with
        ''' Validacao_horas_P_util at 39; NaoRenova is also what a new DTOValidadorPessoal's
        ''' Tipo_Erro holds until it is set.
        ''' </summary>
        NaoRenova
        ErrorDescricao
        FaltaTipoSitProf
        FaltaTipoHab
        HabErrada
        ProfErrada
        Agrupamento_Invalido_Funcionario
        Alteracao_Situacao_Pessoal_ANTESAUTILIZACAO
        Alteracao_Situacao_Pessoal_APOSAUTILIZACAO
        Campo_Informacao_Incorreto_Docente
        Dados_Docente_Invalidos_IGEFE
        Deficientes_Sem_Deficiencia
        DescontoSegSocialHabilitacoesValida
        DescontosSegSocialInvalidos
        Dia_Nascimento_Invalido
        Diferenca_Idade_Invalida
        DocentesComQuotas
        DocentesComQuotasTipo
        Estado_Validacao_Abono_Incorreto
        Formato_Codigo_Escola_Invalido_CGA
        ''' <summary>
        ''' Adding, removing or reordering a member renumbers every member after it, so an integer
        ''' already kept or compared for these kinds would then name a different kind.
        ''' </summary>
        Funcionario_Abonos_Sem_Situação
        Funcionario_Sem_Atividade
        Funcionarios_CGA_SS_Erro
        Funcionarios_Casa_cheio
        Funcionarios_Sem_Categoria_Carreira
        Funcionarios_Sem_IBAN
        Funcionarios_Sem_NIF
        Funcionarios_Sem_NISS
        Funcionarios_tempo_Servico_Invalido_no_IGEFE
        GEOForaCampoObrigatorio
        GEOSemCampoObrigatorio
        Idade_Maxima_Nao_Atingida
        Idade_Minima_Inferior
        LugaresIndevidosProf
        Mes_Invalido
        Mes_Nascimento_Invalido
        RetificarCategoriasSubFam
        SS
        Tempo_Servico_a_congelar_IGEFE
        ''' <summary>
        ''' Members added after this last one leave every existing number unchanged.
        ''' </summary>
        Validacao_horas_P_util
    End Enum

End Namespace
