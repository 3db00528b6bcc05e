Imports InovarMais.Core
Imports InovarServices.GLOBAL_

''' <summary>The staff record's second part: the services the professional tab's school chooser (JEscolherEscola) runs on, against the MariaDB that ./test.sh loads.</summary>
Public Class Pessoal2Tests

    Private Shared Function C(Ecra As System.Windows.Forms.Control, Nome As String) As System.Windows.Forms.Control
        Return Ecra.Controls.Find(Nome, True).Single()
    End Function

    ''' <summary>JEscolherEscola: a district keeps its official code, a municipality lists its cluster ("AA") and schools by parish code, and the pick is kept.</summary>
    <Fact>
    Public Sub EscolherEscola_ListaEscolasDoConcelhoEGuardaEscolha()
        Assert.Contains(New ComboBoxService().DaListaDistritos(), Function(d) d.PK_Distrito = 13 AndAlso d.Codigo_ME = "13")
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Me_Concelho WHERE Pk_MEConcelho = 99901; INSERT INTO Me_Concelho (Pk_MEConcelho, Fk_MEDistrito, Codigo, Concelho) VALUES (99901, 13, '9998', 'Concelho Teste')")
        SQL.X(SQL.BdItem.Misi, "DELETE FROM EscolasMISI WHERE Codigo IN ('T99981', 'T99982', 'T99991'); DELETE FROM AgrupamentosMISI WHERE Codigo = 'TA9998'; " &
              "INSERT INTO AgrupamentosMISI (Codigo, Nome) VALUES ('TA9998', 'Agrupamento Teste'); INSERT INTO EscolasMISI (Codigo, Agrup_ID, Nome, Sede, Freguesia) VALUES " &
              "('T99981', 'TA9998', 'Escola Sede Teste', 'S', '999801'), ('T99982', 'TA9998', 'Escola Básica Teste', 'N', '999802'), ('T99991', 'TX', 'Escola De Fora', 'N', '999901')")
        Try
            Dim s As New EscolaService
            Dim lista = s.DaListaEscolaPeloConcelho_InovarPessoal(99901)
            Assert.Equal({"TA9998", "T99981", "T99982"}, lista.Select(Function(e) e.CodEscola).OrderBy(Function(c) c.Replace("TA", "T0")).ToArray())
            Assert.Equal("AA", lista.First(Function(e) e.CodEscola = "TA9998").Sede)
            Dim escola = lista.First(Function(e) e.CodEscola = "T99982")
            s.InsereRegistoOutrasEscolasEscolhidas_InovarPessoal(escola.PK_Escola, 0)
            s.InsereRegistoOutrasEscolasEscolhidas_InovarPessoal(escola.PK_Escola, 0)
            Assert.Equal(1, CInt(SQL.Q(SQL.BdItem.Pessoal, "SELECT COUNT(*) FROM OutrasEscolasEscolhidas WHERE Fk_EscolaMISI = @e", SQL.Parameter("e", escola.PK_Escola)).Rows(0)(0)))
            Assert.Empty(s.DaListaEscolaPeloConcelho_InovarPessoal(-1))
        Finally
            SQL.X(SQL.BdItem.Misi, "DELETE FROM EscolasMISI WHERE Codigo IN ('T99981', 'T99982', 'T99991'); DELETE FROM AgrupamentosMISI WHERE Codigo = 'TA9998'")
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Me_Concelho WHERE Pk_MEConcelho = 99901; DELETE FROM OutrasEscolasEscolhidas")
        End Try
    End Sub

    ''' <summary>TabFiscal's garnishment (type 9): edited in JDescontoPenhora it comes back changed through DescontosGuardados; once discounted from a month's pay it cannot be deleted.</summary>
    <Fact>
    Public Sub Penhora_EditaEBloqueiaApagarComVencimentos()
        Dim penhora As New InovarServices.DALDTOs.DTOPessoalDescontos With {.PK_PessoalDesconto = 99901, .FK_Desconto = 40, .Tipo_Desconto = "9", .DescricaoDesconto = "Penhora", .Valor_Percentagem = 100, .Tipo_ValorPercentagem = "V"}
        Dim j As New JDescontoPenhora
        Dim guardado As InovarServices.DALDTOs.DTOPessoalDescontos = Nothing
        Dim editado As Boolean
        AddHandler j.DescontosGuardados, Sub(d, ed)
                                             guardado = d
                                             editado = ed
                                         End Sub
        j.Show()
        j.PopulateForm(7, penhora, True)
        C(j, "txtValor").Text = "abc"
        DirectCast(C(j, "btGravar"), System.Windows.Forms.Button).PerformClick()
        Assert.Null(guardado)
        Dim aviso = System.Windows.Forms.Application.OpenForms.OfType(Of MyOKMessageBox)().Last()
        Assert.Equal("Valor inválido.", aviso.ConteudoMensagem)
        aviso.Close()
        C(j, "txtValor").Text = "150"
        C(j, "txtNumProcesso").Text = "123/24.0T8"
        DirectCast(C(j, "btGravar"), System.Windows.Forms.Button).PerformClick()
        Assert.True(editado)
        Assert.Equal(150.0, guardado.Valor_Percentagem)
        Assert.Equal("123/24.0T8", guardado.NumBeneficiario)
        Assert.Equal(99901, guardado.PK_PessoalDesconto)

        Dim s As New InovarServices.Pessoal.PenhorasService
        SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalPenhoraValoresDescontados WHERE Fk_PessoalDesconto = 99901")
        Assert.Empty(s.GetVencimentosPessoalPenhoras(99901))
        SQL.X(SQL.BdItem.Pessoal, "INSERT INTO PessoalPenhoraValoresDescontados (Fk_PessoalDesconto, Fk_Pessoal, AnoVencimento, MesVencimento, ValorDescontado) VALUES (99901, 7, 2026, 3, 150.5)")
        Try
            Assert.Single(s.GetVencimentosPessoalPenhoras(99901))
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM PessoalPenhoraValoresDescontados WHERE Fk_PessoalDesconto = 99901")
        End Try
    End Sub

End Class
