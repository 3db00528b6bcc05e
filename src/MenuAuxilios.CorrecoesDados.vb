' Runs one-off data corrections on staff, salary, postal code and school-year records from a
' maintenance panel of buttons. Most buttons follow one of two shapes. In the first, a
' MyYesOrNoMessageBox has its BotaoSimClicked event wired to a method that calls a service
' synchronously between the wait and default cursors. In the second, a StartAsyncTask pair has a
' worker that fills shared fields and a result method that reads them. The workers share
' _ErroBarraProgresso: each clears it, stores ex.ToString on failure and marks the task finished
' in Finally, and the result method shows the error popup instead of the normal window or file
' whenever it is non-blank.
Imports Telerik.Reporting.Services
Imports Telerik.Reporting.Data
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting.Specifications

Imports System.Data.SqlClient
Imports System.IO

Imports InovarDal
Imports InovarMais.Core
Imports InovarMais.Core.Ext
Imports InovarMais.Core.DTOs
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarDal.DALPESSOAL
Imports InovarDal.DALPESSOAL.DALPESSOAL
Imports InovarDal.DALDTOs
Imports InovarDal.DALDTOsPESSOAL
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.DTOsPessoalUI
Imports InovarServices.GLOBAL_
Imports InovarServices.GLOBAL_.MISI
Imports InovarServices.GLOBAL_.DTOs

Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports PessoalDashboard
Imports System.Web

Partial Public Class MenuAuxilios
    Inherits UserControlBase

#Region "Variaveis"

#End Region

    ''' <summary>
    ''' Asks before stamping the CGA employer entity on staff; the change itself lives in
    ''' ColocaEntidadeCGA, which runs only when the box raises BotaoSimClicked.
    ''' </summary>
    Private Sub btCGAEntidade_Click(sender As Object, e As EventArgs) Handles btCGAEntidade.Click

        Dim YesOrNoMsgBox As MyYesOrNoMessageBox

        YesOrNoMsgBox = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Auxílios",
            .ConteudoMensagem = "Colocar Entidade Patronal CGA nos Docentes/Funcionários ?"
        }
        ' The handler is attached before ShowDialog so the confirmation can reach it; nothing
        ' handles the other answer, so declining changes no data.
        AddHandler YesOrNoMsgBox.BotaoSimClicked, AddressOf ColocaEntidadeCGA
        YesOrNoMsgBox.ShowDialog()

    End Sub
    ''' <summary>
    ''' Runs synchronously, passing UserHelper.LogUtilizadorIP, the same log value most corrections
    ''' here hand to their service; the wait cursor covers only the service call.
    ''' </summary>
    Private Sub ColocaEntidadeCGA()
        Me.Cursor = Cursors.WaitCursor
        sAuxilios.SetTaxaEntidadeCGA(UserHelper.LogUtilizadorIP)
        Me.Cursor = Cursors.Default
        Utils.MostraMessageBox("Auxilios", "Auxílio Concluido")
    End Sub

    ''' <summary>
    ''' PopulateForm runs before ShowDialog so the window's content is loaded when it appears.
    ''' </summary>
    Private Sub btApagarVencimentos_Click(sender As Object, e As EventArgs) Handles btApagarVencimentos.Click

        Dim VencForm = New JApagarVencimentos
        VencForm.PopulateForm()
        VencForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Both combos are checked before any work, each with its own message, so CheckCodigosCGA can
    ''' assume a year and a month are selected.
    ''' </summary>
    Private Sub btCodigo00CGA_Click(sender As Object, e As EventArgs) Handles btCodigo00CGA.Click

        If cmbAno.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação", "Ano inválido")
            Return
        End If
        If cmbMes.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação", "Mês inválido")
            Return
        End If
        CheckCodigosCGA()

    End Sub

    Private Sub CheckCodigosCGA()

        ' Year and month are copied into fields before the task starts because the worker
        ' ColocaCodigos00CGA reads _AnoVenc and _MesVenc, not the combos.
        _AnoVenc = CInt(cmbAno.SelectedValue)
        _MesVenc = CInt(cmbMes.SelectedValue)
        Me.StartAsyncTask(AddressOf ColocaCodigos00CGA, AddressOf AbreJanelaCodigosCGA00, 300, "", Nothing)

    End Sub
    ''' <summary>
    ''' Background worker: loads the salaries for the CGA 00 codes of _IDEscola in the chosen year
    ''' and month into _LVencCodigosCGA00; on failure the exception text goes to _ErroBarraProgresso
    ''' for AbreJanelaCodigosCGA00 to see.
    ''' </summary>
    Private Sub ColocaCodigos00CGA()

        _ErroBarraProgresso = ""

        Try
            _LVencCodigosCGA00 = sAuxilios.GetVencimentosParaCodigosCGA00(_IDEscola, _AnoVenc, _MesVenc)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Kept in Finally so the task is marked finished whether or not the service throws.
            Me.SetAsyncTaskAsFinished()
        End Try

    End Sub

    ''' <summary>
    ''' The message names January 2018 and AtualizaObservacoes uses year 2018, month 1 as literals,
    ''' so this correction ignores cmbAno and cmbMes.
    ''' </summary>
    Private Sub btObsVencJunho_Click(sender As Object, e As EventArgs) Handles btObsVencJunho.Click

        Dim YesOrNoMsgBox As MyYesOrNoMessageBox

        YesOrNoMsgBox = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Auxílios",
            .ConteudoMensagem = "Atualizar Observações Vencimentos Janeiro/2018 ?"
        }
        AddHandler YesOrNoMsgBox.BotaoSimClicked, AddressOf AbreProgressoObservacoes
        YesOrNoMsgBox.ShowDialog()

    End Sub
    Private Sub AbreProgressoObservacoes()
        ' Cleared before starting so a message left by an earlier job cannot make
        ' MostraResultadoBarraProgresso report a failure.
        _ErroBarraProgresso = ""
        Me.StartAsyncTask(AddressOf AtualizaObservacoes, AddressOf MostraResultadoBarraProgresso, 300, "", Nothing)
    End Sub
    Private Sub AtualizaObservacoes()
        _ErroBarraProgresso = ""

        Try
            sAuxilios.AtualizaObservacoesVencimentos(_IDEscola, 2018, 1, "ATUALIZAR_OBSERVACOES_JANEIRO_2018")
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            Me.SetAsyncTaskAsFinished()
        End Try

    End Sub

    Private Sub btAtivar_Click(sender As Object, e As EventArgs) Handles btAtivar.Click

        Dim VencForm = New JFuncionariosApagados
        VencForm.PopulateForm()
        VencForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Three guards run before the group is deleted: the process text must be non-blank, it must be
    ''' numeric, and the service must return a non-teaching staff name for it; only then is the
    ''' confirmation shown with that name.
    ''' </summary>
    Private Sub btGravarGrupo_Click(sender As Object, e As EventArgs) Handles btGravarGrupo.Click

        Dim Nome As String

        If Trim(txtProcessoGrupo.Text) = "" OrElse IsNumeric(txtProcessoGrupo.Text) = False Then
            Utils.MostraMessageBox("Auxilios", "Processo inválido")
            txtProcessoGrupo.Focus()
            Exit Sub
        End If

        Nome = sPessoal.GetNomePessoalNaoDocenteComGrupo(CInt(txtProcessoGrupo.Text))
        ' An empty string from the service means no matching non-teaching record; otherwise the
        ' name is used only in the confirmation text.
        If Nome = "" Then
            Utils.MostraMessageBox("Auxilios", "Não existe nenhum Não Docente com este número")
            txtProcessoGrupo.Focus()
            Exit Sub
        End If

        Dim o = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Auxílios",
            .ConteudoMensagem = "Apagar o Grupo do(a) Funcionário(a) '" & Nome & "' ?"
        }
        AddHandler o.BotaoSimClicked, AddressOf ApagaGrupo
        o.ShowDialog()

    End Sub
    ''' <summary>
    ''' txtProcessoGrupo.Text is read again when confirmed, so the number used is whatever the box
    ''' holds at that moment.
    ''' </summary>
    Private Sub ApagaGrupo()

        sAuxilios.DeleteGrupoNaoDocentes(CInt(txtProcessoGrupo.Text), UserHelper.LogUtilizadorIP)
        Utils.MostraMessageBox("Auxilios", "Grupo Apagado com Sucesso")

    End Sub

    ''' <summary>
    ''' Same guards as the group deletion plus a fourth: CheckDuplicacaoFichaAECJaExiste returning
    ''' True stops a second duplicate for the same process number.
    ''' </summary>
    Private Sub btDuplicarFicha_Click(sender As Object, e As EventArgs) Handles btDuplicarFicha.Click

        Dim Nome As String

        If Trim(txtProcessoDuplicarFicha.Text) = "" OrElse IsNumeric(txtProcessoDuplicarFicha.Text) = False Then
            Utils.MostraMessageBox("Auxilios", "Processo inválido")
            txtProcessoDuplicarFicha.Focus()
            Exit Sub
        End If

        Nome = sPessoal.GetNomePessoalDuplicarFichaAECs(CInt(txtProcessoDuplicarFicha.Text))
        If Nome = "" Then
            Utils.MostraMessageBox("Auxilios", "Não existe nenhum Docente/Funcionário com este número")
            txtProcessoDuplicarFicha.Focus()
            Exit Sub
        End If

        ' This runs before the confirmation, so the user is never asked to confirm a duplicate
        ' that already exists.
        If sAuxilios.CheckDuplicacaoFichaAECJaExiste(CInt(txtProcessoDuplicarFicha.Text)) = True Then
            Utils.MostraMessageBox("Auxilios", "Já foi criada uma Duplicação para este(a) Docente/Funcionário(a) ")
            txtProcessoDuplicarFicha.Focus()
            Exit Sub
        End If


        Dim o = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Auxílios",
            .ConteudoMensagem = "Duplicar Ficha do(a) Docente/Funcionário(a) '" & Nome & "' ?"
        }
        AddHandler o.BotaoSimClicked, AddressOf DuplicaFichaAECS
        o.ShowDialog()

    End Sub
    ''' <summary>
    ''' Creates the duplicate for the typed process number in UserHelper.AnoCivilPrograma; like
    ''' ApagaGrupo it re-reads the text box when confirmed.
    ''' </summary>
    Private Sub DuplicaFichaAECS()
        Me.Cursor = Cursors.WaitCursor
        sAuxilios.CriaFichaDuplicadaAECS(CInt(txtProcessoDuplicarFicha.Text), UserHelper.AnoCivilPrograma, UserHelper.LogUtilizadorIP)
        Me.Cursor = Cursors.Default
        Utils.MostraMessageBox("Auxílios", "Ficha duplicada com sucesso")
    End Sub

    ''' <summary>
    ''' Creates a postal code only when ValidaCodigoPostal reports none for the same four digits,
    ''' three-digit suffix and locality, all trimmed.
    ''' </summary>
    Private Sub btCodigosPostais_Click(sender As Object, e As EventArgs) Handles btCodigosPostais.Click

        Dim ret As Integer
        ret = 0

        ' Only the first part is checked, and IsNumeric does not enforce length, so "12" passes;
        ' txtCP3 goes through unchecked.
        If IsNumeric(txtCP4.Text) = False Then
            Utils.MostraMessageBox("Validação", "Os 4 primeiros dígitos não são válidos")
            txtCP4.Focus()
            Exit Sub
        End If

        If Trim(txtCPLocalidade.Text) = "" Then
            Utils.MostraMessageBox("Validação", "A localidade não é válida")
            txtCPLocalidade.Focus()
            Exit Sub
        End If

        Dim lCPs As List(Of String)

        Dim uService = New UtilService
        lCPs = uService.ValidaCodigoPostal(Trim(txtCP4.Text), Trim(txtCP3.Text), Trim(txtCPLocalidade.Text))

        ' ret stays 0 for an empty list and is also 0 when the first item converts to 0; both mean
        ' "does not exist". For example, an empty list gives 0 and leads to Upsert, while a first
        ' item "7" gives 7 and the "already exists" message. A non-numeric first item makes CInt
        ' throw.
        If lCPs.Count <> 0 Then ret = CInt(lCPs.Item(0))

        If ret = 0 Then
            Dim cpService = New CodigoPostalService
            cpService.Upsert(Trim(txtCP4.Text), Trim(txtCP3.Text), Trim(txtCPLocalidade.Text), UserHelper.LogUtilizadorIP)
            Utils.MostraMessageBox("Auxilios", "Código Postal criado com sucesso")
            ' The fields are cleared only after a creation, so when the code exists the user can
            ' still edit and retry.
            txtCP4.Text = ""
            txtCP3.Text = ""
            txtCPLocalidade.Text = ""
        Else
            Utils.MostraMessageBox("Validações", "Este Código Postal já existe")

        End If

    End Sub

    Private Sub btQUALATIA_Click(sender As Object, e As EventArgs) Handles btQUALATIA.Click
        ' The path is fixed before the task so that the worker and
        ' MostraResultadosFicheiroQUALATIA use the same _FicheiroQUALATIA.
        _FicheiroQUALATIA = Utils.GetPhysicalWebPathPastaTemporaria(Me, 0) & "\CartoesQUALATIA.txt"
        Me.StartAsyncTask(AddressOf AbreProgressFicheiroQUALATIA, AddressOf MostraResultadosFicheiroQUALATIA, 300, "", Nothing)
    End Sub

    Private Sub AbreProgressFicheiroQUALATIA()
        _ErroBarraProgresso = ""
        Try
            Dim LPessoalCartao As List(Of String) = sAuxilios.GetPessoalParaCartoesQUALATIA

            ' Writes one line per returned string with the system default encoding;
            ' File.WriteAllLines replaces any earlier file at that path.
            File.WriteAllLines(_FicheiroQUALATIA, LPessoalCartao.ToArray(), System.Text.Encoding.Default)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            Me.SetAsyncTaskAsFinished()
        End Try

    End Sub
    ''' <summary>
    ''' The file is sent for download only when the worker recorded no error; a failed run shows the
    ''' popup and sends nothing.
    ''' </summary>
    Private Sub MostraResultadosFicheiroQUALATIA()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            Me.SendFile(_FicheiroQUALATIA, "CartoesQUALATIA.txt")
        End If
    End Sub

    Private Sub btTaxaADSE_Click(sender As Object, e As EventArgs) Handles btTaxaADSE.Click

        Dim YesOrNoMsgBox As MyYesOrNoMessageBox

        YesOrNoMsgBox = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Auxílios",
            .ConteudoMensagem = "Atualizar Taxa ADSE ?"
        }
        AddHandler YesOrNoMsgBox.BotaoSimClicked, AddressOf UpdateTaxaADSE
        YesOrNoMsgBox.ShowDialog()

    End Sub
    ''' <summary>
    ''' Applies the fixed ADSE rate 3.5 to the discount codes listed in the literal text "(3, 14,
    ''' 15, 16, 17, 33)", then writes a log record for the same rate.
    ''' </summary>
    Private Sub UpdateTaxaADSE()

        Me.Cursor = Cursors.WaitCursor
        Dim Txt As String
        Txt = "AUXILIO TAXA ADSE-" & UserHelper.LogUtilizadorIP
        ' Mid keeps the first 50 characters; the prefix takes 18, so at most 32 characters of
        ' LogUtilizadorIP remain, and a 40-character value loses its last 8.
        Txt = Microsoft.VisualBasic.Mid(Txt, 1, 50)
        ActualizacoesFuncoes.UpdateValorDescontos_PessoalDesconto("(3, 14, 15, 16, 17, 33)", 3.5, Txt)

        Dim tgService = New TabelasGeraisService
        ' The log text repeats 3.5 apart from the value passed above, so a rate change has to
        ' touch both.
        tgService.SaveRegistoLOG(UserHelper.AnoCivilPrograma, "AUXILIO ALTERAR TAXA ADSE 3.5", "Alterou taxa ADSE 3.5", Nothing, UserHelper.LogUtilizadorIP)

        Me.Cursor = Cursors.Default


        Utils.MostraMessageBox("Auxilios", "Taxa atualizada com sucesso.")

    End Sub

    Private Sub btCriarAnoLetivo_Click(sender As Object, e As EventArgs) Handles btCriarAnoLetivo.Click

        ' Nothing happens when no missing year is selected; the confirmation shows the item's
        ' display text through GetItemText.
        If cmbAnoLetivoEmFalta.SelectedItem Is Nothing Then Exit Sub
        Dim YesOrNoMsgBox As MyYesOrNoMessageBox = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Auxílios",
            .ConteudoMensagem = "Criar Ano Letivo " & cmbAnoLetivoEmFalta.GetItemText(cmbAnoLetivoEmFalta.SelectedItem()) & "?"
        }
        AddHandler YesOrNoMsgBox.BotaoSimClicked, AddressOf CriaAnoLetivoEmFalta
        YesOrNoMsgBox.ShowDialog()

    End Sub
    Private Sub CriaAnoLetivoEmFalta()

        Me.Cursor = Cursors.WaitCursor

        ' Sends both the selected value as an integer and the display text. The combo is refilled
        ' afterwards so its list reflects the year just created.
        sAuxilios.CreateAnoLetivoEmFalta(CInt(cmbAnoLetivoEmFalta.SelectedValue),
                                         cmbAnoLetivoEmFalta.GetItemText(cmbAnoLetivoEmFalta.SelectedItem()),
                                         UserHelper.LogUtilizadorIP)
        PreencheComboAnosLetivosFaltam()
        Me.Cursor = Cursors.Default
        Utils.MostraMessageBox("Auxilios", "Ano Letivo criado com sucesso.")

    End Sub

    Private Sub btIBAN_Click(sender As Object, e As EventArgs) Handles btIBAN.Click

        Dim YesOrNoMsgBox As MyYesOrNoMessageBox

        YesOrNoMsgBox = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Auxílios",
            .ConteudoMensagem = "Atualizar IBAN/SWIFT ?"
        }
        AddHandler YesOrNoMsgBox.BotaoSimClicked, AddressOf AtualizaIBAN
        YesOrNoMsgBox.ShowDialog()

    End Sub
    Private Sub AtualizaIBAN()
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Default
        Utils.MostraMessageBox("Auxilios", "Atualização Concluida")
    End Sub

    Private Sub btFeriasConcedidas_Click(sender As Object, e As EventArgs) Handles btFeriasConcedidas.Click
        Dim JanelaForm As Form = New JRecalculaTempoServFerias
        DirectCast(JanelaForm, JRecalculaTempoServFerias).PopulateForm()
        JanelaForm.ShowDialog()
    End Sub

    Private Sub btCargos_Click(sender As Object, e As EventArgs) Handles btCargos.Click

        Dim YesOrNoMsgBox As MyYesOrNoMessageBox

        YesOrNoMsgBox = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Auxílios",
            .ConteudoMensagem = "Corrigir diferenças Ano Civil / Ano Letivo nos Cargos dos Docentes ?"
        }
        AddHandler YesOrNoMsgBox.BotaoSimClicked, AddressOf VerificaAnosCivisCargos
        YesOrNoMsgBox.ShowDialog()

    End Sub
    ''' <summary>
    ''' Synchronous correction of civil/school year mismatches in teachers' positions, reached only
    ''' through the confirmation.
    ''' </summary>
    Private Sub VerificaAnosCivisCargos()

        Me.Cursor = Cursors.WaitCursor
        sAuxilios.UpdateAnosCivisCargosDocentes(UserHelper.LogUtilizadorIP)
        Me.Cursor = Cursors.Default
        Utils.MostraMessageBox("Auxilios", "Atualização Concluida")

    End Sub

    Private Sub btExportaIdentificacoes_Click(sender As Object, e As EventArgs) Handles btExportaIdentificacoes.Click

        Dim JanelaForm As Form = New JEscolherFuncionariosExp
        ' The same JEscolherFuncionariosExp class serves the import in
        ' OpenFileDialogImpPessoal_FileOk; only the populate method differs.
        DirectCast(JanelaForm, JEscolherFuncionariosExp).PopulateFormParaExportacao()
        JanelaForm.ShowDialog()

    End Sub

    Private Sub btImportarIdentificacoes_Click(sender As Object, e As EventArgs) Handles btImportarIdentificacoes.Click
        ' Limits the picker to zip files; the chosen file is handled in
        ' OpenFileDialogImpPessoal_FileOk.
        OpenFileDialogImpPessoal.Filter = "Ficheiros Zip (*.zip)|*.zip"
        OpenFileDialogImpPessoal.ShowDialog()
    End Sub

    Private Sub OpenFileDialogImpPessoal_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogImpPessoal.FileOk

        Dim ofd As OpenFileDialog = CType(sender, OpenFileDialog)

        Dim FileName As String = ofd.FileName
        Dim FileNameReal As String = ""
        ' Takes the uploaded file's name from the first posted file handle, cut to its file-name
        ' part by Path.GetFileName, while FileName is the value passed on.
        FileNameReal = FileNameReal & Path.GetFileName(CType(ofd.Files(0), HttpPostedFileHandle).PostedFileName)

        ' The import window opens only when both the dialog's FileName and the posted name are
        ' non-empty.
        If FileName <> "" And FileNameReal <> "" Then
            Dim JanelaForm As Form = New JEscolherFuncionariosExp
            DirectCast(JanelaForm, JEscolherFuncionariosExp).PopulateFormParaImportacao(FileName)
            JanelaForm.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Links dirty-warning helpers to the panels whose edits they watch and, for five of them, to
    ''' the button they flag; dirtyWarningCodigo00CGA is given only its panel.
    ''' </summary>
    Private Sub MenuAuxilios_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        dirtyWarningAnoLectivo.SetWarningControl(btCriarAnoLetivo)
        dirtyWarningCodigosPostais.SetWarningControl(btCodigosPostais)
        dirtyWarningGrupo.SetWarningControl(btGravarGrupo)
        dirtyWarningGuia.SetWarningControl(btGravarGuia)
        dirtyWarningProcessos.SetWarningControl(btGravarProcessos)

        dirtyWarningAnoLectivo.SetControlsToHandlerWhenDirty(New Control() {Panel4})
        dirtyWarningCodigo00CGA.SetControlsToHandlerWhenDirty(New Control() {Panel2})
        dirtyWarningCodigosPostais.SetControlsToHandlerWhenDirty(New Control() {pnlCodigoPostal})
        dirtyWarningGrupo.SetControlsToHandlerWhenDirty(New Control() {pnlApagaGrupo})
        dirtyWarningGuia.SetControlsToHandlerWhenDirty(New Control() {pnlGuias})
        dirtyWarningProcessos.SetControlsToHandlerWhenDirty(New Control() {pnlAlterarProcessos})

    End Sub

#Region "SEGUNDO AUXILIO"

    Private Sub btApagarEntidadePatronalADSEJaneiro2015_Click(sender As Object, e As EventArgs) Handles btApagarEntidadePatronalADSEJaneiro2015.Click

        Dim YesOrNoMsgBox As MyYesOrNoMessageBox

        YesOrNoMsgBox = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Auxílios",
            .ConteudoMensagem = "Apagar Valores da Entidade Patronal ADSE dos vencimentos de Janeiro de 2015 ?"
        }
        AddHandler YesOrNoMsgBox.BotaoSimClicked, AddressOf ApagaEntidadePatronalADSEJaneiro2015
        YesOrNoMsgBox.ShowDialog()

    End Sub
    Private Sub ApagaEntidadePatronalADSEJaneiro2015()

        Me.Cursor = Cursors.WaitCursor
        ' The period is part of the service method itself; only the log value is passed.
        sAuxilios.DeleteEntidadePatronalADSEVencimentosJaneiro2015(UserHelper.LogUtilizadorIP)
        Me.Cursor = Cursors.Default

        Utils.MostraMessageBox("Auxilios", "Auxílio Concluido")

    End Sub

#End Region

#Region "TERCEIRO AUXILIO"

    Private Sub btVencJan2015_Click(sender As Object, e As EventArgs) Handles btVencJan2015.Click

        _ErroBarraProgresso = ""
        ' The error and the previous result list are reset before the job; the worker replaces the
        ' list and AbreJanelaRecalcularIRS reads it.
        _LdtoVencimentosRecalcularIRS.Clear()

        Me.StartAsyncTask(AddressOf RecalculaIRSNovasTabelas, AddressOf AbreJanelaRecalcularIRS, 6000, "", Nothing)

    End Sub

    Private Sub RecalculaIRSNovasTabelas()
        _ErroBarraProgresso = ""

        Try
            Dim LIDVencimentos As List(Of Integer)

            'APENAS PARA SELECIONAR OS IDS DOS VENCIMENTOS NOVOS, NÃO É PARA RECALCULAR NADA
            LIDVencimentos = sAuxilios.GetFKVencimentoParaRecalcularVenc(2018, 1, "Auxilio Recalculo IRS JANEIRO 2018")

            ' Nothing is passed as the progress reporter, so this run reports no progress, unlike
            ' the Jan_Fev variant.
            _LdtoVencimentosRecalcularIRS = sAuxilios.RecalculaIRS_NovasTabelasIRS(_IDEscola, 2018, 1, 1, LIDVencimentos, False, "", "", Nothing, _NIFEscola)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            Me.SetAsyncTaskAsFinished()
        End Try

    End Sub
    Private Sub AbreJanelaRecalcularIRS()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            Dim JanelaForm As Form = New JRecalculaVencNovasTabelasIRS
            ' The window gets the same fixed 2018 and month 1 period that the worker used,
            ' together with the shared result list.
            DirectCast(JanelaForm, JRecalculaVencNovasTabelasIRS).PopulateForm(2018, 1, _LdtoVencimentosRecalcularIRS)
            JanelaForm.ShowDialog()
        End If

    End Sub

#End Region

#Region "MENU CERTIFICADOS"

    ''' <summary>
    ''' Uses TaskBarEx.FrmProgressBar, named from _LogUtilizadorIP, instead of StartAsyncTask. The
    ''' completion method is registered through Terminou before RunTask starts the work, and the Try
    ''' catches only what RunTask throws back to this method.
    ''' </summary>
    Private Sub AbreProgressIRS_Jan_Fev()
        _ErroBarraProgresso = ""
        PBar = New TaskBarEx.FrmProgressBar("RECAL_IRS_MES_" & _LogUtilizadorIP, True)
        PBar.SetTitle("Recalculo IRS - calcular valores")
        PBar.Terminou(AddressOf AbreJanelaRecalcularIRS_Jan_Fev)
        Try
            PBar.RunTask(AddressOf RecalculaIRSNovasTabelas_Jan_Fev)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Has no Try or SetAsyncTaskAsFinished of its own; it writes into the same shared
    ''' _LdtoVencimentosRecalcularIRS that the other IRS and ADSE jobs use.
    ''' </summary>
    Private Sub RecalculaIRSNovasTabelas_Jan_Fev()

        Dim pr = New ProgressReporter
        ' The lambdas forward progress and min/max calls to PBar, so the service can report
        ' progress through ProgressReporter alone.
        pr.OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z)
        pr.OnSetMinMax = Sub(x, y) PBar.SetMinMaxProgressBar(x, y)
        Dim LIDVencimentos As List(Of Integer)

        'APENAS PARA SELECIONAR OS IDS DOS VENCIMENTOS NOVOS, NÃO É PARA RECALCULAR NADA
        LIDVencimentos = sAuxilios.GetFKVencimentoParaRecalcularVenc(2023, 1, "Auxilio Recalculo IRS JAN_FEV 2023")

        ' Compared with the 2018 run, the period is 2023 month 1, the fourth argument is 2 instead
        ' of 1, and pr replaces Nothing.
        _LdtoVencimentosRecalcularIRS = sAuxilios.RecalculaIRS_NovasTabelasIRS(_IDEscola, 2023, 1, 2, LIDVencimentos, False, "", "", pr, _NIFEscola)

    End Sub
    Private Sub AbreJanelaRecalcularIRS_Jan_Fev()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            Dim JanelaForm As Form = New JRecalculaIRS_Jan_Fev
            Dim titulo As String = "RECALCULAR IRS DE JANEIRO PARA APLICAR EM FEVEREIRO"
            ' The window is given month 2 while the ids were selected for month 1, matching the
            ' title's "January applied in February".
            DirectCast(JanelaForm, JRecalculaIRS_Jan_Fev).PopulateForm(2023, 2, _LdtoVencimentosRecalcularIRS,
                                                                       titulo)
            JanelaForm.ShowDialog()
        End If
    End Sub

#End Region


#Region "QUARTO AUXÍLIO"
    Private Sub btDiferencaTaxaJaneiro2015_Click(sender As Object, e As EventArgs) Handles btDiferencaTaxaJaneiro2015.Click

        ' Same reset-then-run shape as btVencJan2015_Click, reusing the shared list for the
        ' January 2015 reduction-rate differences.
        _ErroBarraProgresso = ""
        _LdtoVencimentosRecalcularIRS.Clear()

        Me.StartAsyncTask(AddressOf VerificaDiferencasTaxasReducaoJan2015, AddressOf AbreJanelaDiferencasTaxasReducaoJan2015, 6000, "", Nothing)

    End Sub
    Private Sub VerificaDiferencasTaxasReducaoJan2015()

        _ErroBarraProgresso = ""

        Try

            ' Year 2015 and month 1 are fixed; the result replaces the shared list that
            ' JTaxaReducaoJan2015 receives.
            _LdtoVencimentosRecalcularIRS = sAuxilios.GetVencimentosDiferencaTaxaReducaoJan2015(_IDEscola, 2015, 1)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            Me.SetAsyncTaskAsFinished()
        End Try

    End Sub
    Private Sub AbreJanelaDiferencasTaxasReducaoJan2015()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            Dim JanelaForm As Form = New JTaxaReducaoJan2015
            DirectCast(JanelaForm, JTaxaReducaoJan2015).PopulateForm(2015, 1, _LdtoVencimentosRecalcularIRS)
            JanelaForm.ShowDialog()
        End If

    End Sub


#End Region

    Private Sub btMunicipios_Click(sender As Object, e As EventArgs) Handles btMunicipios.Click
        Utils.MostraMessageBox("Aviso", "Esta funcionalidade passou para o Menu 'Diversos » Municípios'")
    End Sub

    Private Sub btRegistosBiograficos_Click(sender As Object, e As EventArgs) Handles btRegistosBiograficos.Click

        Dim JanelaForm As Form = New JEscolasRegistoBiografico
        DirectCast(JanelaForm, JEscolasRegistoBiografico).PopulateForm()
        JanelaForm.ShowDialog()

    End Sub

    Private Sub btRecuperarIndices_Click(sender As Object, e As EventArgs) Handles btRecuperarIndices.Click

        Dim keyPass, encPass As String
        Dim uService = New UtilService

        ' The expected password is ToMD5 of today's short date in the current culture followed by
        ' a fixed key, so it changes every day and depends on the date format.
        keyPass = Date.Now.ToShortDateString & "<CHAVE_SECRETA>"

        If Trim(txtPasswordIndices.Text) = "" Then
            Utils.MostraMessageBox("Validação", "Password inválida")
            txtPasswordIndices.Focus()
            Exit Sub
        End If

        encPass = uService.ToMD5(keyPass)
        ' Exact, case-sensitive match against the ToMD5 output, so the typed text must follow that
        ' output's format character for character.
        If encPass <> txtPasswordIndices.Text Then
            Utils.MostraMessageBox("Validação", "Password inválida")
            txtPasswordIndices.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        sAuxilios.RecuperaIndicesPessoalDocente(UserHelper.LogUtilizadorIP)

        Me.Cursor = Cursors.Default

        Utils.MostraMessageBox("Auxilios", "Auxilio Terminado")

    End Sub

#Region "IMPORT RECIBOS ZIP"
    Private Sub btImportarDoc_Click(sender As Object, e As EventArgs) Handles btImportarDoc.Click
        ' The filter set here is what OpenFileDialog1_FileOk tests before starting the import.
        OpenFileDialog1.Filter = "Ficheiros ZIP|*.zip"
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

        ' Starts only when the filter mentions "zip" in any case, which holds once
        ' btImportarDoc_Click has set it; GravaFicheirosZip runs in the background and
        ' MostraResultadosImportacao handles the outcome.
        If OpenFileDialog1.Filter.ToString.ToLower().Contains("zip") Then

            Me.StartAsyncTask(AddressOf GravaFicheirosZip, AddressOf MostraResultadosImportacao, 300, "", Nothing)

        End If

    End Sub


#End Region


End Class
