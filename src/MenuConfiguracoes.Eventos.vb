' Event handlers and helpers for a school's settings screen: uploading and deleting the school
' logo, editing the grid of civil and school years, validating and saving every setting, managing
' the Edubox key, and closing biographical records. PreencheAnosCivis builds DSAnos, the grid
' binds to it, and btGravar_Click reads it back into DTOs when saving. Destructive or long actions
' first show a MyYesOrNoMessageBox, and its BotaoSimClicked event calls the method that does the
' work. Option handlers do nothing while Inicio is True, so filling the controls does not change
' panel visibility. Closing records runs as an async task that shares _AnoEncerrarRegBio,
' _TotalRegistosEncerrados and _ErroBarraProgresso with its completion callback.
Imports System.ComponentModel
Imports System.IO
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALIMAGENS
Imports InovarDal.TiposDAL
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.EMAIL
Imports InovarServices.GLOBAL_

Partial Public Class MenuConfiguracoes
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

#Region "Imagens"

    ''' <summary>
    ''' Runs after a file is picked. It rejects files over the size limit (1 MB, going by the
    ''' message), then stores the file through SaveFileToDB while the wait cursor shows.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim ofd = DirectCast(sender, OpenFileDialog)
        Dim NomeFicheiro As String = ""
        Dim TNomeFicheiro As String = ""
        NomeFicheiro = ofd.FileName
        ' The posted file's name is used only to check that the upload carries a name; the local
        ' FileName is what gets saved.
        TNomeFicheiro = Path.GetFileName(DirectCast(ofd.Files(0), HttpPostedFileHandle).PostedFileName)

        ' The first argument is the limit passed to the size check, and the content length is the
        ' uploaded byte count; the method returns before anything is saved.
        If CheckFicheiroUltrapassaTamanhoMaximo(1, ofd.Files(0).ContentLength) Then
            MostraMessageBox("Logotipos", "Não pode anexar logotipos com tamanho superior a 1MB")
            Return
        End If

        ' Both names must be non-empty before the database write runs.
        If NomeFicheiro <> "" And TNomeFicheiro <> "" Then
            Me.Cursor = Cursors.WaitCursor
            SaveFileToDB(NomeFicheiro)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Loads the logo record for the current school by its school foreign key, sets the right-hand
    ''' logo flag, saves it, then reloads the cached report logos so reports use the new setting.
    ''' </summary>
    Private Sub AlteraConfiguracaoLogotipoEscola()
        Dim l As LogotiposRelatoriosPessoal = New LogotiposRelatoriosPessoal(LogotiposRelatoriosPessoal.Columns.Fk_Escola, UserHelper.IDDaEscola)
        l.LogotipoEscolaDireita = True
        l.Save()

        Vars.Variaveis.CarregaLogotiposRelatorios(UserHelper.IDDaEscola)
    End Sub

    ''' <summary>
    ''' Shows the stored school logo when one exists, otherwise the placeholder image.
    ''' </summary>
    Private Sub PreencheLogotipos()
        Dim LogoUnidadeOrganica__ As Byte() = ServicoImagens.DaLogotiposRelatorios(UserHelper.IDDaEscola).Logotipo_Escola
        If LogoUnidadeOrganica__ IsNot Nothing Then
            ' The picture is served by a resource handle keyed by school id rather than by the
            ' byte array just read; the bytes only decide which branch runs.
            Me.pictLogotipoEscola.BackgroundImage = New DBFileResourceHandleLogotipoEscola(UserHelper.IDDaEscola)
        Else
            Me.pictLogotipoEscola.BackgroundImage = MyResources.GetImage(MyResourcesImages.sem_foto)
        End If
        ' Forces a repaint so the new background image appears at once.
        Me.pictLogotipoEscola.Update()

    End Sub

#End Region


    ''' <summary>
    ''' Builds an in-memory table of civil and school years from the service list and binds the year
    ''' grid to it. btGravar_Click later reads the same columns by name.
    ''' </summary>
    Private Sub PreencheAnosCivis()
        Dim dt As New DataTable()

        dt.Columns.Add("PK_VencimentosAnosCivis", GetType(Integer))
        dt.Columns.Add("AnoCivil", GetType(Integer))
        dt.Columns.Add("AnoActivo", GetType(Boolean))
        dt.Columns.Add("AnoLectivo", GetType(String))
        dt.Columns.Add("AnoLectivoActivo", GetType(Boolean))
        ' Each AcceptChanges call leaves the rows Unchanged, so grid edits are the only pending
        ' changes.
        dt.AcceptChanges()

        For Each r As DTOAnoLectivoAnoCivil In ServicoComboBox.DaListaAnosCivisLectivos
            dt.Rows.Add(r.PK_AnoCivilVencimentos, r.AnoCivil, r.AnoCivil_Activo, r.AnoLectivo, r.AnoLectivo_Activo)
            dt.AcceptChanges()
        Next

        DSAnos = New DataSet
        DSAnos.Tables.Add(dt)

        Me.DGAno.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DGAno.RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Me.DGAno.AutoGenerateColumns = False
        Me.DGAno.DataSource = DSAnos.Tables(0)

        ' Selecting the first row as the current cell needs at least one row, so an empty year
        ' list skips this step.
        If Me.DGAno.Rows.Count <> 0 Then
            Me.DGAno.CurrentCell = DGAno.Rows(DGAno.Rows.GetFirstRow(DataGridViewElementStates.None)).Cells(0)
        End If
    End Sub

    ''' <summary>
    ''' Validates the form in a fixed order and stops at the first failure, restoring the cursor and
    ''' warning. It then saves the years, the general settings and the Edubox state, reloads
    ''' globals, and raises GravouDados.
    ''' </summary>
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Dim ResponsavelVenc As Integer
        Dim Total As Integer

        Me.Cursor = Cursors.WaitCursor

        ' Commits pending grid edits so the Select filters below see the current check-box values.
        DSAnos.Tables(0).AcceptChanges()

        ' A count of zero means no row has its civil year marked active. One active civil year and
        ' one active school year are both required.
        Total = DSAnos.Tables(0).Select("AnoActivo = 1").Length
        If Total = 0 Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Validação de Dados", "Não activou o Ano Civil.")
            Exit Sub
        End If

        Total = DSAnos.Tables(0).Select("AnoLectivoActivo = 1").Length
        If Total = 0 Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Validação de Dados", "Não activou o Ano Lectivo.")
            Exit Sub
        End If

        Dim VenculoGestao As Boolean = Me.optGestaoVencSim.Checked
        ResponsavelVenc = 0

        ' A responsible employee is needed only when management is on but salary management is not
        ' linked. In every other case ResponsavelVenc stays 0.
        If Me.optGestaoSim.Checked = True And Me.optGestaoVencNao.Checked = True Then
            If Me.cmbFuncResponsavel.SelectedItem Is Nothing Then
                Me.Cursor = Cursors.Default
                MostraMessageBox("Validação de Dados", "Não indicou o(a) Funcionário(a) responsável pelos vencimentos.")
                Exit Sub
            Else
                ResponsavelVenc = Me.cmbFuncResponsavel.SelectedValue
            End If
        End If

        ' Allowing a manager or supervisor to receive absence notices requires at least one user
        ' already set up to dispatch absences.
        If chkComunFaltaGestorSupervisor.Checked Then
            If ServicoConfiguracoes.GetUtilizadoresDespachoFaltas(UserHelper.IDDaEscola).Count = 0 Then
                Me.Cursor = Cursors.Default
                MyMsg.W("Não indicou o(s) utilizador(es) que podem despachar as faltas." & vbNewLine &
                    "Botão 'Despacho final'")
                Exit Sub
            End If
        End If

        Dim Hora As String = ""
        If chkConfigHorasEmailAniversario.Checked Then
            If cmbHoraEnvioEmailsAniversario.SelectedItem Is Nothing Then
                Me.Cursor = Cursors.Default
                MyMsg.W("Não indicou a hora a partir da qual devem ser enviados os emails de aniversário.")
                Exit Sub
            Else
                Hora = cmbHoraEnvioEmailsAniversario.SelectedValue
            End If
        End If

        ' A combo with no selection leaves the value at 0, and 0 is treated as not chosen. The
        ' same rule applies to TemposDias below.
        Dim TipoTaxas As Integer = 0
        If cmbTipoTaxaIRS.SelectedItem IsNot Nothing Then TipoTaxas = cmbTipoTaxaIRS.SelectedValue

        If TipoTaxas = 0 Then
            Me.Cursor = Cursors.Default
            MyMsg.W("Não indicou o tipo de taxa de IRS para efeitos de retroativos de meses.")
            Exit Sub
        End If

        Dim TemposDias As Integer = 0
        If cmbTemposDias.SelectedItem IsNot Nothing Then TemposDias = cmbTemposDias.SelectedValue

        If TemposDias = 0 Then
            Me.Cursor = Cursors.Default
            MyMsg.W("Não indicou a configuração de tempos em dias.")
            Exit Sub
        End If

        'Se alterou email nome amigavel ver se é email
        Dim Util As UtilService = New UtilService()
        ' The friendly name must not itself be a valid email address, while the reply-to address,
        ' when filled, must be one.
        If Trim(txtEmailNomeAmigavel.Text) <> "" Then
            If Util.EmailValido(txtEmailNomeAmigavel.Text) Then
                Me.Cursor = Cursors.Default
                MyMsg.W("Não pode colocar um email no campo 'Nome amigável'.")
                Exit Sub
            End If
        End If
        If Trim(txtEmailResponderPara.Text) <> "" Then
            If Util.EmailValido(txtEmailResponderPara.Text) = False Then
                Me.Cursor = Cursors.Default
                MyMsg.W("O valor do campo 'Responder para' não é um email válido.")
                Exit Sub
            End If
        End If

        'Se servidor smtp preenchido, email responder para tb tem de estar
        If Len(Trim(txtServidorSMTP.Text)) > 0 Then
            ' When an SMTP server is given, both fields need at least five characters after
            ' trimming. For example, a reply-to of "a@b" (3 characters) is rejected.
            If Len(Trim(txtEmailResponderPara.Text)) < 5 Then
                Me.Cursor = Cursors.Default
                MyMsg.W("O campo 'Responder para' é obrigatório.")
                Exit Sub
            End If
            If Len(Trim(txtEmailNomeAmigavel.Text)) < 5 Then
                Me.Cursor = Cursors.Default
                MyMsg.W("O campo 'Nome amigável' é obrigatório.")
                Exit Sub
            End If
        End If

        ' This setting is saved before the year and configuration saves, so it is kept even if a
        ' later save throws.
        ServicoUtil.GravaConfigAutorizacaoFaltasExecutivo(Me.rdbtAutorizacaoPreviaSim.Checked)

        Dim listaAC As New List(Of DTOAnoLectivoAnoCivil)
        Dim Linha As DataRow
        ' Rebuilds DTOs from the table and falls back to 0, False or an empty string when a cell
        ' cannot be read as the expected type.
        For Each Linha In DSAnos.Tables(0).Rows 'Percorre linhas
            listaAC.Add(New DTOAnoLectivoAnoCivil(DataRows.Try(Of Integer)(Linha, "PK_VencimentosAnosCivis", 0),
                                                      DataRows.Try(Of Integer)(Linha, "AnoCivil", 0),
                                                      DataRows.Try(Of Boolean)(Linha, "AnoActivo", False),
                                                      DataRows.Try(Of String)(Linha, "AnoLectivo", ""),
                                                      DataRows.Try(Of Boolean)(Linha, "AnoLectivoActivo", False)))
        Next

        'Grava Anos Civis e Lectivos
        ServicoAnoLectivo.GravaDadosAnosCivisLectivos(listaAC, UserHelper.LogUtilizadorIP)

        'Grava configurações é feito com todos os valores a mais que está na base de dados
        ServicoConfiguracoes.GravaConfiguracoes(1, txtServidorSMTP.Text, txtLoginSMTP.Text, txtPasswordSMTP.Text, txtPortaSMTP.Text, _
                        chkSSL.Checked, optGestaoSim.Checked, VenculoGestao, ResponsavelVenc, Trim(txtWebService.Text), UserHelper.LogUtilizadorIP, _
                        txtEmailComunicacaoFaltas.Text, optSSSim.Checked, txtEmailNomeAmigavel.Text, txtPortalUnicard.Text, txtAniversario_BCC.Text, _
                        txtAniversario_Assunto.Text, txtAniversario_Texto.Text, txtAnexoEmail.Text, chkUsarEmailInstitucional.Checked, _
                        chkEduboxFaltas.Checked, txtEduboxFaltasEndpoint.Text, txtEduboxFaltasLogin.Text, txtEduboxFaltasPassw.Text, chkComunFaltaGestorSupervisor.Checked, _
                        chkConfigHorasEmailAniversario.Checked, Hora, TipoTaxas, txtEmailResponderPara.Text, TemposDias)

        'grava Edubox
        SaveEdubox(False)

        'FECHA CONEXAO AO SIGE
        If Trim(UserHelper.WebServiceSIGE3) <> Trim(Me.txtWebService.Text) Then
            ' A changed web service address closes the existing SIGE3 connection before globals
            ' reload, so the next use does not keep the old connection.
            Dim sige3 As SIGE3WebServiceConn.Sige3Connection = New SIGE3WebServiceConn.Sige3Connection()
            sige3.CloseConnection()
        End If
        Vars.Variaveis.CarregaVariaveisGlobais()
        ' Records the Edubox state just saved, so the next SaveEdubox call compares against it and
        ' writes only when the check box changes again.
        _PermissaoEdubox = chkEdubox.Checked

        RaiseEvent GravouDados()

        Me.Cursor = Cursors.Default
        MostraMessageBox("Configurações", "Dados gravados com sucesso")
    End Sub

    ''' <summary>
    ''' Writes the Edubox configuration only when the check box differs from the last saved state,
    ''' or when a new key was generated.
    ''' </summary>
    Private Sub SaveEdubox(GerouNovaKey As Boolean)
        ''GRAVAR SENHA EDUBOX
        If _PermissaoEdubox <> chkEdubox.Checked OrElse GerouNovaKey Then ' SÓ VOU GRAVAR SE MUDOU PARA ONDE VOU
            ' The stored configuration supplies the current active flag and key. When nothing is
            ' stored, the flag stays False and the text box key is used.
            Dim EduboxCfg As Edubox.PermissaoEdubox.EduboxConfig = Edubox.PermissaoEdubox.GetConfig(UserHelper.LogUtilizadorIP, UserHelper.LogIPAdress)
            Dim EduboxAtivo As Boolean = False
            Dim EduboxNewKey As String = txtSenhaEdubox.Text ' GERO NOVA KEY PARA GARANTIR QUE ALTERO A CHAVE SE DESATIVAR E DEPOIS ATIVAR NOVAMENTE
            If EduboxCfg IsNot Nothing Then
                EduboxAtivo = EduboxCfg.Ativo
                If Not chkEdubox.Checked Then ' Só vou alterar o estado da chave para desativar, nunca desativo
                    If EduboxAtivo Then
                        EduboxNewKey = EduboxCfg.ApiKey 'se está activo reponho a chave anterior. Se já estava disativada deixo atualizar a chave.
                    End If
                End If
            End If
            ' The stored active flag is passed unchanged, and the requested state goes separately
            ' as the last argument.
            Edubox.PermissaoEdubox.SetConfig(EduboxAtivo, EduboxNewKey, UserHelper.LogUtilizadorIP, UserHelper.LogIPAdress, chkEdubox.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Offers to create the year after the last existing civil year. Users who are not program
    ''' users cannot go past 2026; for example, a last year of 2026 gives 2027 and is refused.
    ''' </summary>
    Private Sub cmdNovoAno_Click(sender As Object, e As EventArgs) Handles cmdNovoAno.Click
        UltimoAnocivil = ServicoAnoLectivo.DaUltimoAnoCivil()
        If (UltimoAnocivil + 1) > 2026 AndAlso Not UserHelper.TipoUtilizadorProgramaInovar Then
            MostraMessageBox("Aviso", "Ainda não é possivel criar o Ano " & (UltimoAnocivil + 1))
            Return
        End If

        Dim MessageBox As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Criar Novo Ano",
            .ConteudoMensagem = "Criar o Ano Civil de " & (UltimoAnocivil + 1) & "?"
        }
        AddHandler MessageBox.BotaoSimClicked, AddressOf CriaNovoAno

        ' CriaNovoAno runs only if the user confirms.
        MessageBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Columns 1 and 3 behave like radio buttons: the clicked column is cleared in every row and
    ''' then the clicked cell is toggled.
    ''' </summary>
    Private Sub DGAno_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAno.CellClick
        If e.RowIndex = -1 Then Exit Sub
        Select Case e.ColumnIndex
            Case 1, 3
                For Each R As DataGridViewRow In Me.DGAno.Rows
                    R.Cells(e.ColumnIndex).Value = False
                Next
                ' The clicked cell was just cleared, so Not CBool(False) always sets it to True.
                ' Clicking an already active cell leaves it active, never empty.
                Me.DGAno.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Not CBool(Me.DGAno.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
        End Select
    End Sub

    Private Sub pictLogotipoEscola_DuploClick() Handles pictLogotipoEscola.DoubleClick
        AlteraImagemLogotipo()
    End Sub

    ''' <summary>
    ''' Asks for confirmation before ApagaLogotipoEscola removes the logo.
    ''' </summary>
    Private Sub cmdApagarEscola_Click(sender As Object, e As EventArgs) Handles cmdApagarEscola.Click
        Dim MessageBox As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Apagar Logotipo",
            .ConteudoMensagem = "Apagar Logotipo da Escola?"
        }

        AddHandler MessageBox.BotaoSimClicked, AddressOf ApagaLogotipoEscola
        MessageBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the logo bytes only when a record already exists for the school. With no record there
    ''' is nothing to delete, and only the cursor is reset.
    ''' </summary>
    Private Sub ApagaLogotipoEscola()

        Me.Cursor = Cursors.WaitCursor

        Dim l As LogotiposRelatoriosPessoal = New LogotiposRelatoriosPessoal(LogotiposRelatoriosPessoal.Columns.Fk_Escola, UserHelper.IDDaEscola)
        If Not l.IsNew Then
            l.LogotipoEscola = Nothing

            l.Save(UserHelper.LogUtilizadorIP)

            pictLogotipoEscola.BackgroundImage = MyResources.GetImage(MyResourcesImages.sem_foto)
            pictLogotipoEscola.Update()

            ' Reloads the cached report logos so reports stop using the deleted image.
            Vars.Variaveis.CarregaLogotiposRelatorios(UserHelper.IDDaEscola)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each handler of these option pairs acts only for the option that became checked, because
    ''' CheckedChanged also fires for the option being unchecked.
    ''' </summary>
    Private Sub optGestaoSim_CheckedChanged(sender As Object, e As EventArgs) Handles optGestaoSim.CheckedChanged
        If Not Inicio Then
            If optGestaoSim.Checked Then
                Me.paGestaoVencimentos.Visible = True
            End If
        End If
    End Sub

    Private Sub optGestaoNao_CheckedChanged(sender As Object, e As EventArgs) Handles optGestaoNao.CheckedChanged
        If Not Inicio Then
            If optGestaoNao.Checked Then
                Me.paGestaoVencimentos.Visible = False
            End If
        End If
    End Sub

    Private Sub optGestaoVencSim_CheckedChanged(sender As Object, e As EventArgs) Handles optGestaoVencSim.CheckedChanged
        If Not Inicio Then
            If optGestaoVencSim.Checked Then
                Me.paFuncResponsavelVenc.Visible = False
            End If
        End If
    End Sub

    Private Sub optGestaoVencNao_CheckedChanged(sender As Object, e As EventArgs) Handles optGestaoVencNao.CheckedChanged
        If Not Inicio Then
            If optGestaoVencNao.Checked Then
                Me.paFuncResponsavelVenc.Visible = True
            End If
        End If
    End Sub

#Region "CONTROLO DE ACESSOS**************************************************"

    ''' <summary>
    ''' Program users keep every control. Other users are matched to their access profile by menu
    ''' group and descriptive name.
    ''' </summary>
    Private Sub DefineAcesso()
        If Not UserHelper.TipoUtilizadorProgramaInovar() Then
            Dim PAcesso As configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo And x.DescSubMenu = NomeDescritivo)

            ' Closing biographical records needs full access. Without it, delete, create and save
            ' follow the individual permissions, and save needs create or edit.
            Me.btEncerraTempoServDocente.Visible = PAcesso.AcessoTotal
            Me.btEncerraTempoServNaoDoc.Visible = PAcesso.AcessoTotal
            If PAcesso.AcessoTotal = False Then

                Me.cmdApagarEscola.Visible = PAcesso.PApagar
                Me.cmdNovoAno.Visible = PAcesso.PCriar
                Me.btGravar.Visible = (PAcesso.PCriar Or PAcesso.PEditar)

            End If
        End If
    End Sub
#End Region

#Region "ENCERRA DADOS BIO"
    ''' <summary>
    ''' Takes the school year from the first row whose school-year-active check is set. If no row is
    ''' checked, _AnoEncerrarRegBio keeps its previous value.
    ''' </summary>
    Private Sub btEncerraTempoServDocente_Click(sender As Object, e As EventArgs) Handles btEncerraTempoServDocente.Click
        'Selecionar ano
        For Each Linha As DataGridViewRow In DGAno.Rows
            If Linha.Cells(dgckAnoLectivoActivo.Name).Value Then
                _AnoEncerrarRegBio = Linha.Cells(dgtAnoLectivo.Name).Value
                Exit For
            End If
        Next

        Dim MessageBox As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Encerrar Registo Biográfico",
            .ConteudoMensagem = "Encerrar os Registos Biográficos do Ano Letivo " & _AnoEncerrarRegBio & "?"
        }

        AddHandler MessageBox.BotaoSimClicked, AddressOf AbrePopEncerraDocentes
        MessageBox.ShowDialog()
    End Sub
    ''' <summary>
    ''' Clears the previous error and starts the work as an async task with TerminouProgresso as its
    ''' completion callback.
    ''' </summary>
    Private Sub AbrePopEncerraDocentes()
        _ErroBarraProgresso = ""

        MyBase.StartAsyncTask(New Action(AddressOf EncerraDocentes), New Action(AddressOf TerminouProgresso), 300, "", Nothing)
    End Sub
    ''' <summary>
    ''' Passes the first four characters of the chosen year and True for teaching staff, with a log
    ''' text cut to 50 characters. For example, a year beginning "2023" sends "2023".
    ''' </summary>
    Private Sub EncerraDocentes()
        Try
            _TotalRegistosEncerrados = sTempo.EncerraRegistoBiografico(Mid(_AnoEncerrarRegBio, 1, 4), True, Mid("ENCERRA TEMPO SERVICO " & _UtilizadorLog, 1, 50))
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Placed in Finally so the async task is marked finished on both success and
            ' exception; otherwise the progress display would not end.
            MyBase.SetAsyncTaskAsFinished()
        End Try
    End Sub
    Private Sub AbrePopEncerraNaoDocentes()
        _ErroBarraProgresso = ""

        MyBase.StartAsyncTask(New Action(AddressOf EncerraNaoDocentes), New Action(AddressOf TerminouProgresso), 300, "", Nothing)
    End Sub
    Private Sub EncerraNaoDocentes()
        Try
            ' Same as EncerraDocentes but passes False, and its year comes from the active civil
            ' year chosen by the non-teaching button.
            _TotalRegistosEncerrados = sTempo.EncerraRegistoBiografico(Mid(_AnoEncerrarRegBio, 1, 4), False, Mid("ENCERRA TEMPO SERVICO " & _UtilizadorLog, 1, 50))
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            MyBase.SetAsyncTaskAsFinished()
        End Try
    End Sub
    ''' <summary>
    ''' Any captured exception text is shown in the error popup; otherwise the count returned by the
    ''' service is shown.
    ''' </summary>
    Private Sub TerminouProgresso()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            MostraMessageBox("Encerrar Registo Biográfico", "Foram Encerrados " & _TotalRegistosEncerrados & " Processos")
        End If
    End Sub

    ''' <summary>
    ''' Non-teaching staff are closed by civil year, so the first row whose civil-year-active check
    ''' is set supplies the year.
    ''' </summary>
    Private Sub btEncerraTempoServNaoDoc_Click(sender As Object, e As EventArgs) Handles btEncerraTempoServNaoDoc.Click
        'Selecionar ano
        For Each Linha As DataGridViewRow In DGAno.Rows
            If Linha.Cells(dgckAnoCivilActivo.Name).Value Then
                _AnoEncerrarRegBio = Linha.Cells(dgtAnoCivil.Name).Value
                Exit For
            End If
        Next

        Dim MessageBox As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Encerrar Registo Biográfico",
            .ConteudoMensagem = "Encerrar os Registos Biográficos do Ano Civil " & _AnoEncerrarRegBio & "?"
        }

        AddHandler MessageBox.BotaoSimClicked, AddressOf AbrePopEncerraNaoDocentes
        MessageBox.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' Ties the unsaved-changes warning to the save button and watches the controls inside Panel4.
    ''' </summary>
    Private Sub MenuConfiguracoes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.dirtyWarning.SetWarningControl(Me.btGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Panel4)
    End Sub

    ''' <summary>
    ''' The absence-communication email field shows only when prior authorisation is on. Turning it
    ''' on also clears the manager/supervisor notice option.
    ''' </summary>
    Private Sub rdbtAutorizacaoPreviaSim_CheckedChanged(sender As Object, e As EventArgs) Handles rdbtAutorizacaoPreviaSim.CheckedChanged
        Me.lblEmailFaltas.Visible = rdbtAutorizacaoPreviaSim.Checked
        Me.txtEmailComunicacaoFaltas.Visible = rdbtAutorizacaoPreviaSim.Checked

        If rdbtAutorizacaoPreviaSim.Checked Then
            'Retirar Flag para funcionário não docente
            chkComunFaltaGestorSupervisor.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the email configuration help text from EmailService in the information popup.
    ''' </summary>
    Private Sub btInfo_Click(sender As Object, e As EventArgs) Handles btInfo.Click
        Dim EmailServ As EmailService = New EmailService
        Dim Msg As String = EmailServ.GetInfoConfiguracoesEmail()
        OpenPopupErrosProgressBar(Msg, "INFORMAÇÃO")
    End Sub

    Private Sub ShowHideEduboxControls()
        txtSenhaEdubox.Visible = chkEdubox.Checked
        btPessoalAExportarSIGA.Visible = chkEdubox.Checked
        btnGerarSenhaEdubox.Visible = chkEdubox.Checked
        lblChaveEdubox.Visible = chkEdubox.Checked
    End Sub

    ''' <summary>
    ''' Does nothing while Inicio is True. When checked, it creates a key if none is present,
    ''' explains the integration and saves at once. Unchecking only hides the controls and is saved
    ''' later by btGravar_Click.
    ''' </summary>
    Private Sub chkEdubox_CheckedChanged(sender As Object, e As EventArgs) Handles chkEdubox.CheckedChanged
        If Inicio Then Return
        ShowHideEduboxControls()
        If chkEdubox.Checked Then
            If String.IsNullOrWhiteSpace(txtSenhaEdubox.Text) Then
                txtSenhaEdubox.Text = Edubox.PermissaoEdubox.GenerateKey()
            End If
            ShowInfoEdubox()
            SaveEdubox(False)
        End If

    End Sub

    Private Sub btnGerarSenhaEdubox_Click(sender As Object, e As EventArgs) Handles btnGerarSenhaEdubox.Click
        Dim msg As String = GetInfoEdubox() & Environment.NewLine & Environment.NewLine &
                            "Regenerar a chave?"

        Dim MessageBox As New MyYesOrNoMessageBox With {
            .TituloMensagem = "SIGA (eduBOX) - Regenerar chave",
            .ConteudoMensagem = msg
        }
        AddHandler MessageBox.BotaoSimClicked, AddressOf RegenerarChaveEdubox
        MessageBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Marks the form dirty, then forces a save with GerouNovaKey True, because the check box state
    ''' has not changed and the comparison alone would skip the write.
    ''' </summary>
    Private Sub RegenerarChaveEdubox()
        txtSenhaEdubox.Text = Edubox.PermissaoEdubox.GenerateKey()
        dirtyWarning.IsInEditMode = True
        ShowInfoEdubox()
        SaveEdubox(True)
    End Sub

    Private Sub btnInfoEdubox_Click(sender As Object, e As EventArgs) Handles btnInfoEdubox.Click
        ShowInfoEdubox()
    End Sub

    ''' <summary>
    ''' Builds the help text from fixed lines joined by newlines; it is shown both on its own and
    ''' above the regenerate prompt.
    ''' </summary>
    Private Function GetInfoEdubox() As String
        Dim lines As New List(Of String)
        lines.Add("Ativar esta integração permite ao sistema SIGA, da eduBOX, consultar a composição do universo escolar da unidade orgânica.")
        lines.Add("Na informação disponibilizada figuram:")
        lines.Add("    - docentes e funcionários (apenas ativos) e com registo biográfico aberto no ano civíl e/ou letivo atual;")
        lines.Add("Para permitir a inicialização de acessos no sistema SIGA, são incluídos os endereços de correio eletrónico.")
        lines.Add("A eduBOX só conseguirá extrair os dados depois de receber a chave aleatória gerada, pelo que esta lhe deve ser enviada.")
        Return String.Join(Environment.NewLine, lines)
    End Function

    Private Sub ShowInfoEdubox()
        MostraMessageBox("SIGA (eduBOX)", GetInfoEdubox)
    End Sub

    ''' <summary>
    ''' Help text for the absence export; it is built the same way as GetInfoEdubox.
    ''' </summary>
    Private Function GetInfoEduboxFaltas() As String
        Dim lines As New List(Of String)
        lines.Add("Ativar esta integração permite fazer a exportação das faltas do pessoal não docente para o sistema SIGA, da eduBOX.")
        lines.Add("Esta exportação poderá ser realizada no menu:")
        lines.Add("    - Diversos / Exportação Dados / Município;")
        lines.Add("Para permitir o envio das faltas, deverá solicitar, ao sistema SIGA, o endereço do website e as respetivas credencias de envio.")
        Return String.Join(Environment.NewLine, lines)
    End Function

    Private Sub ShowInfoEduboxFaltas()
        MostraMessageBox("SIGA (eduBOX) - Faltas", GetInfoEduboxFaltas)
    End Sub

    ''' <summary>
    ''' The staff export popup opens only while the integration is enabled.
    ''' </summary>
    Private Sub btPessoalAExportarSIGA_Click(sender As Object, e As EventArgs) Handles btPessoalAExportarSIGA.Click
        If chkEdubox.Checked Then
            Dim popup As New JPessoalExportaSIGA
            popup.PopulateForm()
            popup.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the access-points popup only when a portal address is entered. The address is copied
    ''' into UserHelper only when none is already set there.
    ''' </summary>
    Private Sub btPostoAcessoSige_Click(sender As Object, e As EventArgs) Handles btPostoAcessoSige.Click
        If Trim(txtPortalUnicard.Text) <> "" Then
            If Trim(UserHelper.PortalUnicardSIGE) = "" Then UserHelper.PortalUnicardSIGE = txtPortalUnicard.Text
            Dim PopLoadMunic As New JPontosAcessoSIGE
            PopLoadMunic.PopulateForm()
            PopLoadMunic.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Clicking the attachment field opens the second file dialog.
    ''' </summary>
    Private Sub txtAnexoEmail_Click(sender As Object, e As EventArgs) Handles txtAnexoEmail.Click
        'indica para abrir popup para escolher ficheiro
        Me.OpenFileDialog2.ShowDialog()
    End Sub

End Class
