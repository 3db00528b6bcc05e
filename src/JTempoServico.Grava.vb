' Handles the save actions of the service-time form: the save button for the whole period, and the
' new and save buttons for its absence lines. The period save validates the fields, collecting
' every message into one dialog, then builds a DTOPessoalTempoServico from the controls and the
' absence DTOs kept in each grid row's Tag. Absence lines are held only in the grid while the
' period has no key, and are written straight to the service once it has one. Both the absence
' save and the "this school" checkbox can trigger CalculaTempoServico, which refreshes the
' counters the period save later reads.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports InovarDal
Imports InovarServices
Imports InovarServices.DALDTOs
Imports Pessoal.UserHelper
Imports InovarServices.GLOBAL_.coloresUT     'Para os Tips
Imports InovarServices.GLOBAL_
Imports InovarServices.Encriptacao
Imports InovarServices.UtilService
Imports InovarServices.Pessoal



Partial Public Class JTempoServico
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Two kinds of failure: most checks append to Mensagem and set Validar, so all errors show
    ''' together at the end; a failed ValidaDatasCaixas leaves at once without showing Mensagem.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' DataIniSTR and DataFimSTR stay empty unless their dates pass ValidaDatasCaixas; an empty
        ' DataFimSTR later means the period is still open.
        Dim DataIniSTR As String = "", DataFimSTR As String = "", Validar As Boolean = False
        Dim Mensagem As New MyOKMessageBox
        Mensagem.TituloMensagem = "Validação de Campos"

        'Aqui vamos fazer as validações
        If CmbAnoLectivo.SelectedItem Is Nothing Then
            Mensagem.ConteudoMensagem &= "Não indicou o Ano." & vbCrLf
            CmbAnoLectivo.Focus()
            Validar = True
        End If

        ' A blank code is allowed and is saved as "0". Dots and commas are rejected because
        ' IsNumeric would accept "12.5" or "12,5".
        If Trim(txtCodEscola.Text) <> "" Then
            If Not IsNumeric(txtCodEscola.Text) Or txtCodEscola.Text.Contains(".") Or txtCodEscola.Text.Contains(",") Then
                Mensagem.ConteudoMensagem &= "Código de escola inválido (tem que ser numérico)." & vbCrLf
                txtCodEscola.Focus()
                Validar = True
            End If
        End If

        If Trim(TxtEscola.Text) = "" Then
            Mensagem.ConteudoMensagem &= "Não indicou a Escola." & vbCrLf
            TxtEscola.Focus()
            Validar = True
        End If

        ' The mask literals "  -  -    " and "  -  -" count as an empty date, the same as blank
        ' text.
        If Trim(txtDataInicio.Text) = "" Or txtDataInicio.Text = "  -  -    " Or txtDataInicio.Text = "  -  -" Then
            Mensagem.ConteudoMensagem &= "Não indicou a Data de Início." & vbCrLf
            Validar = True
        ElseIf Not IsDate(txtDataInicio.Text) Then
            Mensagem.ConteudoMensagem &= "Não indicou a Data de Início." & vbCrLf
            Validar = True
        Else
            If ValidaDatasCaixas("Data de Início", txtDataInicio, True) Then
                DataIniSTR = txtDataInicio.Text
            Else
                txtDataInicio.Focus()
                Exit Sub
            End If
        End If

        ' An end date that is not a valid date is ignored without a message, so DataFimSTR stays
        ' empty.
        If Not Trim(txtDataTermo.Text) = "" And Not txtDataTermo.Text = "  -  -    " And Not txtDataTermo.Text = "  -  -" Then
            If IsDate(txtDataTermo.Text) Then
                If ValidaDatasCaixas("Data de Termo", txtDataTermo, True) Then
                    DataFimSTR = txtDataTermo.Text
                Else
                    txtDataTermo.Focus()
                    Exit Sub
                End If
            End If
        End If


        ' The year range is only checked when every earlier check passed, so CDate on
        ' txtDataInicio is applied to a date already validated.
        If Not Validar Then

            If CInt(CmbAnoLectivo.SelectedValue) > 0 Then
                ' The year is the first four characters of the combo's display text; 2000 or
                ' earlier skips the range check.
                If CInt(Mid(CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem), 1, 4)) > 2000 Then
                    Dim DataMinima As Date, DataMaxima As Date
                    ' Docentes use a school year and the rest a calendar year. For the text
                    ' "2015/2016", a docente gets 01-09-2015 to 31-08-2016, and anyone else gets
                    ' 01-01-2015 to 31-12-2015.
                    If Docente = True Then
                        DataMinima = "01-09-" & Mid(CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem), 1, 4)
                        DataMaxima = "31-08-" & CInt(Mid(CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem), 1, 4)) + 1
                    Else
                        DataMinima = "01-01-" & Mid(CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem), 1, 4)
                        DataMaxima = "31-12-" & Mid(CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem), 1, 4)
                    End If

                    If CDate(txtDataInicio.Text) < DataMinima Or CDate(txtDataInicio.Text) > DataMaxima Then
                        Mensagem.ConteudoMensagem &= "Data de início inválida." & vbCrLf
                        Validar = True
                    End If

                    ' The end date is only range-checked when it passed validation above.
                    If DataFimSTR <> "" Then
                        If CDate(txtDataTermo.Text) < DataMinima Or CDate(txtDataTermo.Text) > DataMaxima Then
                            Mensagem.ConteudoMensagem &= "Data de termo inválida." & vbCrLf
                            Validar = True
                        End If
                    End If
                End If
            End If
        End If

        'Aqui vamos verificar as horas no horário semanal, mensal e quinzenal
        Dim NovoHorario111 As Double = VerificaCamposTextoNormal(txtHorario111.Text, True)
        Dim NovoHorario242 As Double = VerificaCamposTextoNormal(txtHorario242.Text, True)
        Dim NovoHorario123 As Double = VerificaCamposTextoNormal(txtHorario123.Text, True)
        ' Held as Double, like the three partial schedules, so fractional values are compared
        ' as entered.
        Dim NovoHorarioCompleto As Double = VerificaCamposTextoNormal(txtHorarioCompleto.Text, True)
        If (NovoHorario111 + NovoHorario123 + NovoHorario242) > NovoHorarioCompleto Then
            Mensagem.ConteudoMensagem &= "O Horário Semanal não pode ser superior ao Horário Completo."
            Validar = True
        End If


        'Aqui validamos a antiguidade e a aposentação depois de profissionalizado
        Dim AntesProfissionalizacao As Integer, DepoisProfissionalizacao As Integer
        ' Only applies to non-docentes marked as AEC. Non-numeric text counts as 0, so filling
        ' both fields with nonzero values is the only case rejected.
        If Not Validar Then
            If Docente = False Then
                If chkDocenteAEC.Checked = True Then
                    AntesProfissionalizacao = 0
                    DepoisProfissionalizacao = 0

                    If IsNumeric(TxtAntesProfissionalizacao.Text) Then
                        AntesProfissionalizacao = TxtAntesProfissionalizacao.Text
                    End If
                    If IsNumeric(TxtDepoisProfissionalizacao.Text) Then
                        DepoisProfissionalizacao = TxtDepoisProfissionalizacao.Text
                    End If

                    If AntesProfissionalizacao <> 0 And DepoisProfissionalizacao <> 0 Then
                        Mensagem.ConteudoMensagem &= "Não pode indicar valores para antes de depois da profissionalização."
                        Validar = True
                    End If
                End If
            End If
        End If

        If Validar Then
            Mensagem.ShowDialog()
            Exit Sub
        End If

        ' With no end date the period is open, so every counter is reset to 0 before it is read
        ' into the DTO below.
        If DataFimSTR = "" Then
            txtDecorrido.Text = "0"
            txtDescontar.Text = "0"
            TxtAntiguidade.Text = "0"
            TxtAposentacao.Text = "0"
            TxtProgressao.Text = "0"
            TxtAntesProfissionalizacao.Text = "0"
            TxtDepoisProfissionalizacao.Text = "0"
        End If

        Dim AnoLectivo As Integer = CmbAnoLectivo.SelectedValue
        Dim AnoLectivoDesc As String = CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem)
        Dim Escola As String = TxtEscola.Text
        Dim IDCodEscola As String = "0"
        If IsNumeric(txtCodEscola.Text) Then
            IDCodEscola = txtCodEscola.Text
        End If
        Dim DataInicio As String = DataIniSTR
        Dim DataFim As String = DataFimSTR
        ' These counters are read after the reset above, so an open period always saves them as
        ' zero.
        Dim TempoDecorrido As Integer = VerificaCamposTextoNormal(txtDecorrido.Text, True)
        Dim Descontar As Integer = VerificaCamposTextoNormal(txtDescontar.Text, True)
        Dim DescontaAntiguidade As Integer = VerificaCamposTextoNormal(TxtAntiguidade.Text, True)
        Dim DescontaAposentacao As Integer = VerificaCamposTextoNormal(TxtAposentacao.Text, True)
        Dim DescontaProgressao As Integer = VerificaCamposTextoNormal(TxtProgressao.Text, True)
        Dim DescontaAntesProfi As Integer = VerificaCamposTextoNormal(TxtAntesProfissionalizacao.Text, True)
        Dim DescontaDepoisProfi As Integer = VerificaCamposTextoNormal(TxtDepoisProfissionalizacao.Text, True)
        Dim FK_Vinculo As Integer = 0
        Dim VinculoDesc As String = ""
        Dim VinculoAbrev As String = ""
        ' Each combo is optional; with no selection its key stays 0 and its description fields
        ' stay empty.
        If cmbVinculo.SelectedItem IsNot Nothing Then
            FK_Vinculo = cmbVinculo.SelectedValue
        End If 'Pode não ter, por causa dos professores
        If FK_Vinculo <> 0 Then
            Dim VinculoString As New DALPESSOAL.Me_Acesso(FK_Vinculo)
            ' The link description comes from the continent or islands column, depending on
            ' EscolaEscolaContinente.
            If EscolaEscolaContinente Then
                VinculoDesc = VinculoString.VinculoContinente
            Else
                VinculoDesc = VinculoString.VinculoIlhas
            End If

            VinculoAbrev = VinculoString.Abreviatura
        End If

        Dim FK_CategoriaProfissional As Integer = 0
        If cmbCategoriaProfissional.SelectedItem IsNot Nothing Then
            FK_CategoriaProfissional = cmbCategoriaProfissional.SelectedValue
        End If 'Pode não ter, por causa dos professores

        Dim FK_Grupo As Integer = 0
        Dim GrupoDesc As String = ""
        Dim GrupoAbrev As String = ""
        If cmbGrupo.SelectedItem IsNot Nothing Then
            'Não vai obrigar  a ter então não vai verificar nada
            FK_Grupo = cmbGrupo.SelectedValue
        End If 'Pode não ter, por causa dos professores
        If FK_Grupo <> 0 Then
            Dim Grupos As New DALPESSOAL.CodigosGrupo(FK_Grupo)
            GrupoDesc = Grupos.DescricaoGrupo
            GrupoAbrev = Grupos.CodGrupo
        End If

        Dim DataDiarioRepublica As String = ""
        ' An invalid or empty gazette date is saved as "" rather than rejected.
        If Trim(msktxtDataDiarioRepublica.Text) <> "" And msktxtDataDiarioRepublica.Text <> "  -  -" Then
            If IsDate(msktxtDataDiarioRepublica.Text) Then
                DataDiarioRepublica = msktxtDataDiarioRepublica.Text
            End If
        End If

        Dim NestaEscola As Boolean = ckbNestaEscola.Checked

        Dim FK_Avaliacao As Integer = 0
        Dim AvaliacaoNota As String = ""
        If cmbAvaliacao.SelectedItem IsNot Nothing Then
            FK_Avaliacao = cmbAvaliacao.SelectedValue
        End If
        If FK_Avaliacao <> 0 Then
            Dim TabelaAvaliacao As New DALPESSOAL.TabelaAvaliacaoDesempenho(FK_Avaliacao)
            AvaliacaoNota = TabelaAvaliacao.Nota
        End If

        Dim FeriasConcedidas As Integer = VerificaCamposTextoNormal(txtFeriasConcedidas.Text, True)
        Dim FeriasAcumuladas As Integer = VerificaCamposTextoNormal(txtFeriasAcumuladas.Text, True)
        Dim FeriasGozadas As Integer = VerificaCamposTextoNormal(txtFeriasGozadas.Text, True)
        Dim FeriasNaoGozadas As Integer = VerificaCamposTextoNormal(txtFeriasFaltas.Text, True)

        Dim Observacoes As String = txtObservacoes.Text


        ' The absence list is rebuilt from the DTO stored in each row's Tag, so each row must
        ' carry one.
        Dim ListaFaltas As New List(Of DTOPessoalTempoServFaltas)
        'Aqui vamos então agarrar nas faltas que tem associadas!
        For Each linhas As DataGridViewRow In DGFaltas.Rows
            Dim UMAFALTA As DTOPessoalTempoServFaltas = CType(linhas.Tag, DTOPessoalTempoServFaltas)

            ListaFaltas.Add(UMAFALTA)
        Next

        ''aqui cria o objeto com a informação
        Dim ServicoFuncionario As New DTOPessoalTempoServico(_PK_PessoalTempoServico, AnoLectivo, AnoLectivoDesc, Escola, DataInicio, _
                               DataFim, DescontaAposentacao, DescontaAntiguidade, DescontaProgressao, DescontaAntesProfi, _
                              DescontaDepoisProfi, Observacoes, TempoDecorrido, Descontar, NestaEscola, FK_Vinculo, _
                              VinculoAbrev, VinculoDesc, GrupoAbrev, FK_Grupo, GrupoDesc, DataDiarioRepublica, _
                              NovoHorario111, NovoHorario242, NovoHorario123, NovoHorarioCompleto, _
                             FK_Avaliacao, AvaliacaoNota, ListaFaltas, FeriasConcedidas, _
                              FeriasAcumuladas, FeriasGozadas, FeriasNaoGozadas, _
                             chkMeiaJornada.Checked, chkDocenteAEC.Checked, chkNovoPostoTrabalho.Checked, _
                             chkFaltasInjustFerias.Checked, IDCodEscola, FK_CategoriaProfissional)

        ' With no employee key nothing is written here; the DTO only travels to the listener
        ' through TempoServicoGuardado.
        If _FK_Funcionario <> 0 Then
            ' The period's absence lines are deleted under the old period key before the period is
            ' saved; the grid's lines, which the calculation left there, are then written anew under
            ' the key the save returns.
            If CalculouTempoServico Then
                'Como já calculou o tempo de serviço, vamos apagar os tempos calculados, para os guardar de seguida
                ServicoTempoServico.ApagaFaltasTempoServico(_PK_PessoalTempoServico)
                ' Zeroing the keys makes the service treat every line as new, since the lines
                ' deleted just before no longer exist.
                ListaFaltas.ForEach(Sub(f) f.PK_PessoalTempoServFaltas = 0)
            End If

            ' The key the save returns is copied into the DTO so the event listener and the
            ' calculation save see the stored record, including a new one.
            Dim PK_Tempo As Integer = ServicoPessoal.GravaPessoalTempoServico(_FK_Funcionario, ServicoFuncionario, LogUtilizadorIP)
            ServicoFuncionario.PK_PessoalTempoServico = PK_Tempo
            If CalculouTempoServico Then
                ' The start date's year is passed alongside the school year, so the calculated
                ' values are tied to the calendar year the period starts in.
                ServicoTempoServico.GravaPessoalTempoServ_CalculouTempoServ(_FK_Funcionario, Docente, PK_Tempo, AnoLectivo, CDateMinha(DataInicio).Year, ListaValoresTemposDescontar, LogUtilizadorIP)
            End If
        End If

        ' The form is closed and disposed before the event is raised; the event carries only the
        ' DTO and the two flags.
        Me.Close()
        Me.Dispose()
        RaiseEvent TempoServicoGuardado(ServicoFuncionario, NovoRegisto, CalculouTempoServico)
    End Sub


    ''' <summary>
    ''' Resets the edit state for a fresh absence. A key of 0 means insert, and a LinhaFaltaEditada
    ''' of Nothing means no grid row is replaced.
    ''' </summary>
    Private Sub btNovaFalta_Click(sender As Object, e As EventArgs) Handles btNovaFalta.Click
        'Aqui vai criar uma nova falta
        PK_PessoalTempoServFaltas = 0
        LinhaFaltaEditada = Nothing

        ' An initial discount of 0 means any nonzero days-to-discount entered later triggers the
        ' counter update in btGravarFalta_Click.
        FaltasDescontoInicial = 0

        cmbTipoFalta.SelectedItem = Nothing

        txtDiasFalta.Text = "0"
        txtTemposFalta.Text = "0"
        txtDiasDescontar.Text = "0"
        txtTemposDescontar.Text = "0"

        ' Opens the edit panel; btGravarFalta_Click collapses it again after a save.
        SplitContainer1.Panel2Collapsed = False


        ' Resets the unsaved-changes baseline so the cleared fields are not reported as changes.
        dirtyWarning.SetOriginalWarningControlTemplate()

    End Sub

    ''' <summary>
    ''' Saves one absence line, either only into the grid or straight to the service, then may
    ''' recalculate the period's counters.
    ''' </summary>
    Private Sub btGravarFalta_Click(sender As Object, e As EventArgs) Handles btGravarFalta.Click
        'Vamos começar por fazer as verificações
        'Nome da falta, tem que indicar nome!


        If cmbTipoFalta.SelectedItem Is Nothing Then
            MostraMessageBox("Gravar Faltas", "Não indicou o tipo de Falta")
            cmbTipoFalta.Focus()
            Exit Sub
        End If

        'Verificar se o dia, tempo -> falta ou a descontar está preenchido.
        Dim Dia As Integer = 0
        Dim Tempo As Double = 0
        Dim DiaDescontar As Integer = 0
        Dim TempoDescontar As Double = 0

        Dim NomeFalta As String = ""

        'Verificar se está preenchido

        If (Trim(txtDiasFalta.Text) <> "" And Not IsNumeric(txtDiasFalta.Text)) Or (Trim(txtTemposFalta.Text) <> "" And Not IsNumeric(txtTemposFalta.Text)) Or _
           (Trim(txtDiasDescontar.Text) <> "" And Not IsNumeric(txtDiasDescontar.Text)) Or (Trim(txtTemposDescontar.Text) <> "" And Not IsNumeric(txtTemposDescontar.Text)) Then
            MostraMessageBox("Gravar Faltas", "Os dias e tempos têm que ser numéricos.")
            Exit Sub
        End If

        If Trim(txtDiasFalta.Text) <> "" Then
            Dia = txtDiasFalta.Text
        End If

        If Trim(txtTemposFalta.Text) <> "" Then
            Tempo = txtTemposFalta.Text
        End If

        If Trim(txtDiasDescontar.Text) <> "" Then
            DiaDescontar = txtDiasDescontar.Text
        End If


        If Trim(txtTemposDescontar.Text) <> "" Then
            TempoDescontar = txtTemposDescontar.Text
        End If

        ' The name is the display text from the character after "»" onward; if "»" is missing,
        ' InStr gives 0 and the whole text is used.
        NomeFalta = Mid(cmbTipoFalta.GetItemText(cmbTipoFalta.SelectedItem), InStr(cmbTipoFalta.GetItemText(cmbTipoFalta.SelectedItem), "» ", CompareMethod.Text) + 1, Len((cmbTipoFalta.GetItemText(cmbTipoFalta.SelectedItem))))

        Dim Formacao As New DTOPessoalTempoServFaltas(PK_PessoalTempoServFaltas, _PK_PessoalTempoServico, cmbTipoFalta.SelectedValue, NomeFalta, _
                                                             Dia, Tempo, DiaDescontar, TempoDescontar)


        ' A period with no key has not been saved, so the line lives only in the grid until the
        ' period save sends it in ListaFaltas.
        If _PK_PessoalTempoServico = 0 Then
            'Aqui vai adicionar na DG (a linha editada dá lugar à nova)
            If LinhaFaltaEditada IsNot Nothing Then DGFaltas.Rows.Remove(LinhaFaltaEditada)
            DGFaltas.Rows.Add(NomeFalta, Dia, Tempo, DiaDescontar, TempoDescontar)
            DGFaltas.LastRow.Tag = Formacao
        Else
            'Aqui é faltas novas e vamos ter que as gravar com o update do tempo de serviço.
            'Já tem o tempo já existe, vamos fazer um update na tabela

            Dim FaltaOriginal As DTOPessoalTempoServFaltas
            ' The log compares against the Tag of the grid's current row, so that row is expected
            ' to be the one being edited.
            Dim LinhaFaltas As DataGridViewRow = DGFaltas.CurrentRow

            If LinhaFaltas IsNot Nothing Then
                ' Only existing lines, with a nonzero key, are logged as changes; new lines are
                ' saved without a log entry.
                If PK_PessoalTempoServFaltas <> 0 Then
                    FaltaOriginal = LinhaFaltas.Tag
                    Dim Fk_Acedido = 0
                    Dim Nome_Acedido = ""
                    Dim Bd_Acao = "Alterar"
                    ServicoTempoServico.SaveLogFaltasTempoServico(CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem), FaltaOriginal, _
                                                                  cmbTipoFalta.SelectedValue, NomeFalta, Dia, Tempo, DiaDescontar, Bd_Acao, _
                                                                  Fk_Acedido, Nome_Acedido, _FK_Funcionario, LogUtilizadorIP)
                End If
            End If

            ServicoPessoal.GravaPessoalTempoServicoFalta(Formacao, LogUtilizadorIP)
            ' The grid is refilled from the service, so it matches what was stored, including any
            ' key the save assigned.
            PreencheFaltas(ServicoPessoal.DaListaPessoalTempoServicoFaltas(_PK_PessoalTempoServico))

        End If

        ' Only runs when the days to discount changed and an elapsed-time value exists. The
        ' counters are recomputed from that elapsed value, not adjusted step by step.
        If FaltasDescontoInicial <> DiaDescontar And txtDecorrido.Text <> "0" And Trim(txtDecorrido.Text) <> "" Then
            'Alterou os dias a descontar, então vai verificar se tem tudo descontado.
            Dim DescontoFalta As DTOFaltaDescontoTempoServ = ServicoFaltas.VerificaTipoDescontoFalta(cmbTipoFalta.SelectedValue)

            ' Each flag chooses which counter the discount applies to. For example, 365 elapsed
            ' days with 10 to discount sets that counter to 355.
            If DescontoFalta IsNot Nothing Then
                'Aqui vai descontar!
                If DescontoFalta.Antig_30Mais = True Or DescontoFalta.Antig_Total = True Then
                    TxtAntiguidade.Text = CInt(txtDecorrido.Text) - DiaDescontar
                End If

                If DescontoFalta.Apos_Total = True Then
                    TxtAposentacao.Text = CInt(txtDecorrido.Text) - DiaDescontar
                End If

                If DescontoFalta.Prog_30Mais = True Or DescontoFalta.Prog_Total = True Then
                    TxtProgressao.Text = CInt(txtDecorrido.Text) - DiaDescontar
                End If

                ' Both professionalization fields must be visible, and only the one the calculation
                ' gives the competition days to is overwritten.
                If TxtAntesProfissionalizacao.Visible = True And TxtDepoisProfissionalizacao.Visible = True Then
                    If DescontoFalta.Conc_30Mais = True Or DescontoFalta.Conc_Total = True Then
                        If Not ConcursoDepoisProf Then
                            TxtAntesProfissionalizacao.Text = CInt(txtDecorrido.Text) - DiaDescontar
                        End If
                        If ConcursoDepoisProf Then
                            TxtDepoisProfissionalizacao.Text = CInt(txtDecorrido.Text) - DiaDescontar
                        End If
                    End If
                End If

                'Depois altera o total
                Dim TotalDescontar As Integer = 0
                For Each linhas As DataGridViewRow In DGFaltas.Rows
                    Dim UMAFALTA As DTOPessoalTempoServFaltas = CType(linhas.Tag, DTOPessoalTempoServFaltas)
                    TotalDescontar += UMAFALTA.Descontar_Dias
                Next
                txtDescontar.Text = TotalDescontar

            End If

        End If
        ' With the automatic calculation on, the counters count every line, as Recalcular gives them.
        If ckbNestaEscola.Checked Then CalculaTempoServico()

        ' Collapses the edit panel opened by btNovaFalta_Click, or by editing a row.
        SplitContainer1.Panel2Collapsed = True
    End Sub

    ''' <summary>
    ''' Inicio keeps the school from being filled, and the calculation from running, while the form
    ''' is still loading.
    ''' </summary>
    Private Sub ckbNestaEscola_CheckedChanged(sender As Object, e As EventArgs) Handles ckbNestaEscola.CheckedChanged
        If ckbNestaEscola.Checked = True And Inicio = False Then
            If Trim(TxtEscola.Text) = "" Then
                'Preenche a escola
                If Trim(EscolaNomeEscolaImpressao) = "" Then
                    TxtEscola.Text = EscolaNomeEscola
                Else
                    TxtEscola.Text = EscolaNomeEscolaImpressao
                End If
            End If
            CalculaTempoServico()
        End If

        ' Unchecking re-enables both professionalization fields for manual entry.
        If ckbNestaEscola.Checked = False Then
            TxtAntesProfissionalizacao.Enabled = True
            TxtDepoisProfissionalizacao.Enabled = True
        End If
    End Sub

End Class
