Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>The lists of the record's tabs that are changed one row at a time: posts, service periods and their absences, training, deductions, dependants.</summary>
    Partial Public Class PessoalService

        Friend Shared Sub Apaga(Tabela As String, ColunaChave As String, Chave As Integer)
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM `" & Tabela & "` WHERE `" & ColunaChave & "` = @chave", SQL.Parameter("chave", Chave))
        End Sub

        ''' <summary>Inserts (key 0) or updates one row of a list of the record; returns its key.</summary>
        Friend Shared Function GravaItem(Tabela As String, ColunaChave As String, PropriedadeChave As String, IDFuncionario As Integer, Item As Object) As Integer
            Dim valores As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            Junta(Item, valores)
            valores("IDFuncionario") = IDFuncionario
            valores("FK_Pessoal") = IDFuncionario
            Dim pk = Item.GetType().GetProperty(PropriedadeChave)
            pk.SetValue(Item, Grava(Tabela, ColunaChave, CInt(pk.GetValue(Item)), valores))
            Return CInt(pk.GetValue(Item))
        End Function

        Public Function DaListaPessoalCargos(IDFuncionario As Integer) As List(Of DTOPessoalCargos)
            Return LeLista(Of DTOPessoalCargos)("PessoalCargos", "PK_PessoalCargo", "PK_PessoalCargo", IDFuncionario, "Ano_Lectivo")
        End Function

        ''' <summary>The service periods, oldest first, each with the absences that discount from it.</summary>
        Public Function DaListaPessoalTempoServico(IDFuncionario As Integer, EscolaContinente As Boolean) As List(Of DTOPessoalTempoServico)
            Dim l = LeLista(Of DTOPessoalTempoServico)("PessoalTempoServico", "PK_PessoalTempoServico", "PK_PessoalTempoServico", IDFuncionario, "DataInicio")
            l.ForEach(Sub(t) t.Lista_Faltas = DaListaPessoalTempoServicoFaltas(t.PK_PessoalTempoServico))
            Return l
        End Function

        Public Function DaListaPessoalTempoServicoFaltas(PK_PessoalTempoServico As Integer) As List(Of DTOPessoalTempoServFaltas)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM PessoalTempoServicoFaltas WHERE FK_PessoalTempoServico = @ts ORDER BY PK_PessoalTempoServicoFaltas",
                           SQL.Parameter("ts", PK_PessoalTempoServico))
            Return dt.Rows.Cast(Of DataRow).Select(Function(r)
                                                       Dim f As New DTOPessoalTempoServFaltas
                                                       Le(r, f)
                                                       f.PK_PessoalTempoServFaltas = CInt(r("PK_PessoalTempoServicoFaltas"))
                                                       Return f
                                                   End Function).ToList()
        End Function

        ''' <summary>Saves a service period of the staff member (key 0: a new one) with its absences; returns its key.</summary>
        Public Function GravaPessoalTempoServico(IDFuncionario As Integer, TempoServico As DTOPessoalTempoServico, LogUtilizadorIP As String) As Integer
            Dim pk = GravaItem("PessoalTempoServico", "PK_PessoalTempoServico", "PK_PessoalTempoServico", IDFuncionario, TempoServico)
            For Each f In TempoServico.Lista_Faltas
                f.FK_PessoalTempoServico = pk
                GravaPessoalTempoServicoFalta(f, LogUtilizadorIP)
            Next
            Return pk
        End Function

        ''' <summary>Saves an absence that discounts from a service period (FK_PessoalTempoServico); returns its key.</summary>
        Public Function GravaPessoalTempoServicoFalta(Falta As DTOPessoalTempoServFaltas, LogUtilizadorIP As String) As Integer
            Dim id = SQL.Q(SQL.BdItem.Pessoal, "SELECT COALESCE(MAX(IDFuncionario), 0) FROM PessoalTempoServico WHERE PK_PessoalTempoServico = @ts",
                           SQL.Parameter("ts", Falta.FK_PessoalTempoServico)).Rows(0)(0)
            Return GravaItem("PessoalTempoServicoFaltas", "PK_PessoalTempoServicoFaltas", "PK_PessoalTempoServFaltas", CInt(id), Falta)
        End Function

        ''' <summary>Deletes a service period and the absences that discounted from it.</summary>
        Public Sub ApagaPessoalTempoServico(PK_PessoalTempoServico As Integer, LogUtilizadorIP As String)
            Apaga("PessoalTempoServicoFaltas", "FK_PessoalTempoServico", PK_PessoalTempoServico)
            Apaga("PessoalTempoServico", "PK_PessoalTempoServico", PK_PessoalTempoServico)
        End Sub

        ''' <summary>Deletes one absence of a service period (JTempoServicoIgefe's delete).</summary>
        Public Sub ApagaPessoalTempoServicoFalta(PK_PessoalTempoServFaltas As Integer, LogUtilizadorIP As String)
            Apaga("PessoalTempoServicoFaltas", "PK_PessoalTempoServicoFaltas", PK_PessoalTempoServFaltas)
        End Sub

        Public Sub ApagaPessoalCargo(PK_PessoalCargo As Integer, IDFuncionario As Integer, LogUtilizadorIP As String)
            Apaga("PessoalCargos", "PK_PessoalCargo", PK_PessoalCargo)
        End Sub

        Public Sub ApagaPessoalAccaoFormacao(PK_RegBioAccaoFormacao As Integer, IDFuncionario As Integer, LogUtilizadorIP As String)
            Apaga("RegBioAccaoFormacao", "Pk_RegBioAccaoFormacao", PK_RegBioAccaoFormacao)
        End Sub

        Public Sub ApagaPessoalDescendentes(PK_PessoalDescendentes As Integer)
            Apaga("PessoalDescendentes", "Pk_PessoalDescendentes", PK_PessoalDescendentes)
        End Sub

        Public Sub ApagaDescontoPessoal(PK_PessoalDesconto As Integer, EhPenhora As Boolean, LogUtilizadorIP As String)
            Apaga("PessoalDescontos", "Pk_PessoalDescontos", PK_PessoalDesconto)
        End Sub

        ''' <summary>True for a category of teachers of a pedagogical-zone board (QZP).</summary>
        Public Function VerificaDocentedoQZP(FKCategoriaProfissional As Integer) As Boolean
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM CategoriasProfissionais WHERE PK_Categoria = @categoria AND QZP",
                         SQL.Parameter("categoria", FKCategoriaProfissional)).Rows.Count > 0
        End Function

        ''' <summary>True when the bond is of the school's own board (for teachers, or for non-teaching staff), whose steps follow the pay table.</summary>
        Public Function VerificaPessoalDoQuadroPeloVinculo_ParaEscaloes(FKVinculo As Integer, Docente As Boolean) As Boolean
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT 1 FROM Me_Acesso WHERE Pk_Me_Acesso = @vinculo AND DoQuadro AND IF(@docente, ParaDocentes, ParaNaoDocentes)",
                         SQL.Parameter("vinculo", FKVinculo), SQL.Parameter("docente", Docente)).Rows.Count > 0
        End Function

        ''' <summary>The name of a professional category; "" for none.</summary>
        Public Function DaNomeCategoriaProfissional(ID As Integer) As String
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Categoria FROM CategoriasProfissionais WHERE PK_Categoria = @id", SQL.Parameter("id", ID))
            Return If(dt.Rows.Count = 0, "", CStr(dt.Rows(0)(0)))
        End Function

        ''' <summary>The staff member's last academic qualification (latest conclusion), as "qualification - course"; "" when none.</summary>
        Public Function DaUltimaHabilitacao(IDFuncionario As Integer) As String
            Dim h = DaListaHabilitacoesPessoal(IDFuncionario).LastOrDefault()
            If h Is Nothing Then Return ""
            Return h.Habilitacao & If(Trim(h.Curso) = "", "", " - " & h.Curso)
        End Function

    End Class

End Namespace
