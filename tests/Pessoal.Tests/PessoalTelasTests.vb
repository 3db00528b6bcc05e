Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>The staff record's screens under Xvfb, as TabsPessoal joins them, against the MariaDB of db/.</summary>
Public Class PessoalTelasTests

    Private Shared Function Controlo(Of T)(Ecra As System.Windows.Forms.Control, Nome As String) As T
        Return DirectCast(CObj(Ecra.Controls.Find(Nome, True).Single()), T)
    End Function

    ''' <summary>
    ''' The professional tab's timetable (DadosHorario): the record's hours are shown with their totals, a change typed in
    ''' is returned by SaveDadosHorario, saved with the record and read back.
    ''' </summary>
    <Fact>
    Public Sub DadosHorario_HorasMostradasAlteradasGravadas()
        Dim servico As New PessoalService
        Dim ident As New DTODadosFuncIdentificacao With {.Nome = "Teste Horario " & Guid.NewGuid().ToString("N").Substring(0, 8), .Docente = "S",
                                                          .NumProc = servico.DaUltimoNumeroProcesso() + 1}
        Dim ativ As New DTODadosFuncActivProfissional With {.Horas1Ciclo = 20, .ApoioPre = 2, ._ObservacaoDoHorario = "Horário A"}
        Dim id = servico.GravaPessoal(ident, Nothing, Nothing, New DTODadosFuncSitProfissional, Nothing, ativ, Nothing, New DTODadosFuncFiscaisBancarios,
                                      Nothing, New DTODadosFuncCessacaoFuncoes, Nothing, Nothing, Nothing, New DTOPessoalSubsidioFamiliar,
                                      New DTOPessoalMaterialEscola, "teste", Nothing, New DTOPessoalTempoServRecuperacao, Nothing)
        Try
            Dim ecra As New DadosHorario
            ecra.PopulateForm(servico.LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncActivProfissional, True)
            Assert.Equal("20", Controlo(Of TextBox)(ecra, "TxtHorasLectivas1Ciclo").Text)
            Assert.Equal("20", Controlo(Of TextBox)(ecra, "TxtHorasLectivasTotal").Text)
            Assert.Equal("Horário A", Controlo(Of TextBox)(ecra, "txtObservacoes").Text)

            Controlo(Of TextBox)(ecra, "TxtHorasLectivas2Ciclo").Text = "4"
            Dim novo = ecra.SaveDadosHorario()
            Assert.Equal(4.0, novo.Horas2Ciclo)
            Assert.Equal(20.0, novo.Horas1Ciclo)

            Dim ficha = servico.LeDadosFuncionarioIdentificacao(id, 2026)
            servico.GravaPessoal(ficha.DTO_DadosFuncIdentificacao, Nothing, Nothing, ficha.DTO_DadosFuncSitProfissional, Nothing, novo, Nothing,
                                 ficha.DTO_DadosFuncFiscaisBancarios, Nothing, ficha.DTO_DadosFuncCessacaoFuncoes, Nothing, Nothing, Nothing,
                                 ficha.DTO_DadosFuncSubFamiliar, ficha._DtoMaterialEscola, "teste", Nothing, ficha._DTOPessoalTempoServRecuperacao, Nothing)
            Dim lido = servico.LeDadosFuncionarioIdentificacao(id, 2026).DTO_DadosFuncActivProfissional
            Assert.Equal(4.0, lido.Horas2Ciclo)
            Assert.Equal(2.0, lido.ApoioPre)
        Finally
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM Pessoal WHERE PK_Pessoal = @id", SQL.Parameter("id", id))
        End Try
    End Sub

End Class
