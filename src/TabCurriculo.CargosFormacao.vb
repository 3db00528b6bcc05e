' Curriculum tab for one staff member, showing the positions grid, the training actions grid and
' the criminal-record fields. PopulateForm stores the staff key and DTOs in the class fields,
' loads both grids and then decides whether the evaluation group is shown. Every grid row keeps
' its DTO in Tag. The add dialogs call RefreshCargos or RefreshAccoesFormacao, which edit or
' append rows and raise ColocaBotaoGravarVermelho. GuardarCargo and GuardaAccaoFormacao later read
' those Tags back for saving, while deletions go to the service as soon as the user confirms.
Imports InovarMais.Utilizadores
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal

Partial Public Class TabCurriculo
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

#Region "Controlos"
#End Region

#Region "Variaveis"

    'Variáveis da Avaliação do Desempenho
#End Region

    ''' <summary>
    ''' Fixed access group name reported through IConfigureAccess.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property

    ''' <summary>
    ''' Fixed descriptive name reported through IConfigureAccess.
    ''' </summary>
    Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Currículo"
        End Get
    End Property

    ''' <summary>
    ''' Popula o Form 
    ''' </summary>
    ''' <param name="IDFuncionario">PK do Funcionário</param>
    ''' <param name="Docente">Define se o Funcionário é Docente ou Não-Docente</param>
    Public Sub PopulateForm(ByVal IDFuncionario As Integer, ByVal Docente As Boolean, ByVal dtoAtiv As DTODadosFuncActivProfissional, ByVal dtoIGEFE As DTOIGEFEValidacaoPessoa, Optional FKCategoriaProfissional As Integer = 0)

        ' Set first because ApagaCargo, ApagaAccaoFormacao and the add dialogs use FKPessoal as
        ' the owner key for every later call.
        FKPessoal = IDFuncionario

        _dtoAtiv = dtoAtiv
        _dtoIGEFE = dtoIGEFE
        ' Reset on every call so a previously shown person's escalão never carries over. It is
        ' filled only for docentes whose IGEFE escalão is numeric: "3" gives 3, while empty or
        ' non-numeric text stays 0. The value is later passed to JAccaoFormacao.PopulateForm.
        _EscalaoAtualIGEFE = 0
        _Docente = Docente
        _FKCategoriaProfissional = FKCategoriaProfissional

        If _Docente AndAlso _dtoIGEFE IsNot Nothing AndAlso IsNumeric(_dtoIGEFE._Escalao) Then
            _EscalaoAtualIGEFE = CInt(_dtoIGEFE._Escalao)
        End If


        '------------------------------------------------------------------
        '									Carrega grelhas
        '------------------------------------------------------------------
        If _Docente Then
            ' The same grid columns are labelled by index for docentes and by escalão for
            ' non-docentes.
            dgtIndice.HeaderText = "Índice"
            dgtIndiceAula.HeaderText = "Índice"
        Else
            dgtIndice.HeaderText = "Escalão"
            dgtIndiceAula.HeaderText = "Escalão"
        End If

        ' Reads from the dtoAtiv parameter, which is the same reference just stored in _dtoAtiv.
        txtDescricao.Text = dtoAtiv._RegCriminalDescricao
        TxtDataEmissao.Text = dtoAtiv._RegCriminalDataEmissao
        TxtDataValidade.Text = dtoAtiv._RegCriminalDataValidade

        btVerAnexo.Enabled = True
        ' Base-type users cannot open the criminal-record attachment.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            btVerAnexo.Enabled = False
        End If

        ' The label first takes the delete button's colour, so repopulating clears any earlier
        ' green state.
        lblAnexo.ForeColor = btApagarAnexo.ForeColor
        lblAnexo.Text = "Sem Anexo "

        ' An attachment key above zero is taken to mean an attachment exists.
        If _dtoAtiv._FKAnexoRegistoCriminal > 0 Then
            lblAnexo.ForeColor = System.Drawing.Color.Green
            lblAnexo.Text = "Com Anexo "
        End If

        FillDGCargos(IDFuncionario)
        FillDGAccoesFormacao(IDFuncionario)

        FillDGAvaliacoes(IDFuncionario)

        'Aulas Observadas
        FillAulasObservadas()

        ' Runs after the grids are filled, so menu and access rules apply to the loaded data.
        MostraEscondeMenus(Docente)
        DefineAcesso()

        btMigrarCargos.Visible = (UserHelper.TipoUtilizadorProgramaAdministrador OrElse UserHelper.TipoUtilizadorProgramaServicos)

        'ver se pode consultar avaliação

        If UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente OrElse UserHelper.TipoUtilizadorProgramaProfessor Then

            ' For non-teaching auxiliaries and teachers the method ends here, leaving
            ' GBAvaliacao's visibility untouched.
            Return

        End If

        ' Without a user PK there is nothing to look up extra permissions for, so the evaluation
        ' group is hidden.
        If UserHelper.TipoIDUtilizadorProgramaPKUtilizador = 0 Then

            GBAvaliacao.Visible = False
            Return

        End If

        Dim servicoPessoalNew As New PessoalServiceNew()
        Dim permissaoExtra As DTOPermissoesExtraUtilizador =
                servicoPessoalNew.GetPermissoesExtraUtilizador(UserHelper.TipoIDUtilizadorProgramaPKPessoal, UserHelper.TipoIDUtilizadorProgramaPKUtilizador)
        ' The evaluation group is shown only when the extra-permissions flag for performance
        ' evaluation is set.
        GBAvaliacao.Visible = permissaoExtra._AcessoAvaliacaoDesempenho

    End Sub

#Region "Operações DataGrids"

#Region "Cargos"

    ''' <summary>
    ''' Rows are added in the grid's column order: year, name, start, end, hours, reduction, PK. The
    ''' DTO kept in each Tag is what ApagaCargo and GuardarCargo read.
    ''' </summary>
    Private Sub FillDGCargos(ByVal IDFuncionario As Integer)

        Dim ListaCargos As List(Of DTOPessoalCargos) = ServicoPessoal.DaListaPessoalCargos(IDFuncionario)

        DGCargos.Clear()

        For Each CargoAtual As DTOPessoalCargos In ListaCargos
            DGCargos.Rows.Add(CargoAtual.Ano_Lectivo, CargoAtual.Nome_Cargo,
                      CargoAtual.Data_Inicio, CargoAtual.Data_Termo, CargoAtual.Num_Horas, CargoAtual.Reducao_CL, CargoAtual.PK_PessoalCargo)
            DGCargos.LastRow.Tag = CargoAtual
        Next

        'Lines wrap 
        DGCargos.RowsDefaultCellStyle.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.True
        DGCargos.AutoResizeRows()

    End Sub

    Private Sub CmdRemoverCargo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRemoverCargo.Click

        Dim form As MyYesOrNoMessageBox
        ' Only asks for confirmation when a row is selected.
        If DGCargos.CurrentRow Is Nothing = False Then
            form = New MyYesOrNoMessageBox
            form.TituloMensagem = "Eliminar Cargo"
            form.ConteudoMensagem = "Eliminar o Cargo selecionado?"
            ' Deletion runs only through the Yes button's event.
            AddHandler form.BotaoSimClicked, AddressOf ApagaCargo
            form.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Deletes in the service immediately, without waiting for the tab's save, and then drops the
    ''' selected row.
    ''' </summary>
    Private Sub ApagaCargo()
        Dim Cargo As DTOPessoalCargos = DGCargos.CurrentRow.Tag
        ServicoPessoal.ApagaPessoalCargo(Cargo.PK_PessoalCargo, FKPessoal, UserHelper.LogUtilizadorIP)
        DGCargos.Rows.Remove(DGCargos.CurrentRow)
    End Sub

    Private Sub CmdAdicionarCargo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdicionarCargo.Click
        Dim NewCargo As JCargo = New JCargo
        ' New DTO with PK 0 and the current owner key, so RefreshCargos treats it as a row to
        ' append unless the dialog reports it as edited.
        Dim dtoCargo As New DTOPessoalCargos(0, Me.FKPessoal, 0, True, 0, "", "0", "", "", "", 0, 0)

        AddHandler NewCargo.CargoGuardado, AddressOf RefreshCargos
        NewCargo.Docente = PessoalDocente
        NewCargo.Cargo = dtoCargo
        NewCargo.Novo = True
        NewCargo.PopulateForm()
        NewCargo.ShowDialog()
    End Sub

    Private Sub RefreshCargos(ByVal dados As DTOPessoalCargos, ByVal EditadoAntesGuardado As Boolean)
        ' A non-zero PK or the edited flag overwrites the selected row's cells 0 to 6, in the same
        ' order as FillDGCargos. Otherwise a row is appended; for example, a new cargo returned
        ' with PK 0 and the flag False becomes a new last row.
        If dados.PK_PessoalCargo <> 0 Or EditadoAntesGuardado Then
            DGCargos.CurrentRow.Cells(0).Value = dados.Ano_Lectivo
            DGCargos.CurrentRow.Cells(1).Value = dados.Nome_Cargo
            DGCargos.CurrentRow.Cells(2).Value = dados.Data_Inicio
            DGCargos.CurrentRow.Cells(3).Value = dados.Data_Termo
            DGCargos.CurrentRow.Cells(4).Value = dados.Num_Horas
            DGCargos.CurrentRow.Cells(5).Value = dados.Reducao_CL
            DGCargos.CurrentRow.Cells(6).Value = dados.PK_PessoalCargo
            DGCargos.CurrentRow.Tag = dados
        Else
            DGCargos.Rows.Add(dados.Ano_Lectivo, dados.Nome_Cargo, dados.Data_Inicio, dados.Data_Termo, dados.Num_Horas, dados.Reducao_CL, dados.PK_PessoalCargo)
            DGCargos.LastRow.Tag = dados
        End If
        ' Marks the tab as having unsaved changes.
        RaiseEvent ColocaBotaoGravarVermelho()
    End Sub

    ''' <summary>
    ''' Returns every row's Tag in display order, including appended rows whose PK is still 0.
    ''' </summary>
    Public Function GuardarCargo() As List(Of DTOPessoalCargos)
        Dim ListaInsert As New List(Of DTOPessoalCargos)
        Dim guardado As DTOPessoalCargos

        For Each Linha As Gizmox.WebGUI.Forms.DataGridViewRow In DGCargos.Rows
            guardado = DirectCast(Linha.Tag, DTOPessoalCargos)
            ListaInsert.Add(guardado)
        Next

        Return ListaInsert
    End Function

#End Region

    ''' <summary>
    ''' Text in either date box that is not a valid date is stored as an empty string.
    ''' </summary>
    Public Sub GuardarRegistoCriminal(ByVal DtoAtiv As DTODadosFuncActivProfissional)
        DtoAtiv._RegCriminalDescricao = txtDescricao.Text
        DtoAtiv._RegCriminalDataEmissao = If(InovarMais.Core.Extensions.Dates.IsDate(TxtDataEmissao.Text), TxtDataEmissao.Text, "")
        DtoAtiv._RegCriminalDataValidade = If(InovarMais.Core.Extensions.Dates.IsDate(TxtDataValidade.Text), TxtDataValidade.Text, "")
    End Sub

#End Region


#Region "Acções de Formação"

    ''' <summary>
    ''' Escalões are joined with " ; ", so "1" and "2" show as "1 ; 2", and an empty list shows
    ''' "--". The attachments column shows "..." when the action has any attachment.
    ''' </summary>
    Private Sub FillDGAccoesFormacao(ByVal IDFuncionario As Integer)

        Dim ListaAccoes As List(Of DTOPessoalAccaoFormacao) = ServicoPessoal.DaListaPessoalAccaoFormacao(IDFuncionario)

        DGAccoesFormacao.Clear()

        For Each AccaoAtual As DTOPessoalAccaoFormacao In ListaAccoes

            Dim accaoAdd As String = ""

            Dim strEscaloes As String = "--"
            If AccaoAtual._ListaEscaloes.Count > 0 Then
                Dim lstEscaloes As List(Of String) = AccaoAtual._ListaEscaloes.Select(Function(x) x._Escalao).ToList()
                strEscaloes = String.Join(" ; ", lstEscaloes)
            End If

            If AccaoAtual.Anexos_AccaoFormacao.Count > 0 Then
                accaoAdd = "..."
            End If

            DGAccoesFormacao.Rows.Add(AccaoAtual.Ano,
                                      AccaoAtual.Formacao,
                                      AccaoAtual.Horas,
                                      strEscaloes,
                                      AccaoAtual._NumHorasPorUtilizar,
                                      AccaoAtual._Artigo8,
                                      AccaoAtual._Artigo9,
                                      AccaoAtual._Classificacao,
                                      accaoAdd,
                                      AccaoAtual.PK_RegBioAccaoFormacao)
            DGAccoesFormacao.LastRow.Tag = AccaoAtual

            ' Sets the same tooltip on each pass, so the result does not depend on the number of
            ' rows.
            DGAccoesFormacao.Columns(dgtAnexosAccao.Name).ToolTipText = "Anexos"
        Next

        'Lines wrap 
        DGAccoesFormacao.RowsDefaultCellStyle.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.True
        DGAccoesFormacao.AutoResizeRows()

    End Sub

    Private Sub CmdRemoverAccaoFormacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRemoverAccaoFormacao.Click
        ' Nothing happens on an empty grid or when no row is selected.
        If DGAccoesFormacao.Rows.Count = 0 Or DGAccoesFormacao.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Dim form As MyYesOrNoMessageBox = New MyYesOrNoMessageBox
        form.TituloMensagem = "Eliminar a Ação de Formação"
        form.ConteudoMensagem = "Eliminar a Ação de Formação selecionada?"
        AddHandler form.BotaoSimClicked, AddressOf ApagaAccaoFormacao
        form.ShowDialog()

    End Sub

    Private Sub ApagaAccaoFormacao()
        Dim AccaoFormacao As DTOPessoalAccaoFormacao = DGAccoesFormacao.CurrentRow.Tag

        ' If any escalão of the action is blocked by IGEFE validation, a warning is shown and
        ' nothing is deleted.
        For Each escalao In AccaoFormacao._ListaEscaloes
            If CheckBloqueioIGEFE_V2(escalao._Escalao) Then
                MyMsg.W("Não pode eliminar este registo (escalão já validado)")
                Exit Sub
            End If
        Next

        ' Only actions already stored (PK above 0) are deleted in the service; unsaved rows are
        ' just removed from the grid.
        If AccaoFormacao.PK_RegBioAccaoFormacao > 0 Then
            ServicoPessoal.ApagaPessoalAccaoFormacao(AccaoFormacao.PK_RegBioAccaoFormacao, FKPessoal, UserHelper.LogUtilizadorIP)
        End If

        DGAccoesFormacao.Rows.Remove(DGAccoesFormacao.CurrentRow)
    End Sub


    Private Sub CmdAdicionarAccaoFormacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAdicionarAccaoFormacao.Click

        Dim NewAccaoFormacao As New JAccaoFormacao

        AddHandler NewAccaoFormacao.AccaoFormacaoAdicionada, AddressOf RefreshAccoesFormacao

        NewAccaoFormacao.Docente = PessoalDocente
        NewAccaoFormacao.fkPessoal = FKPessoal
        ' Empty DTO with PK 0 and empty lists, so the Count checks in RefreshAccoesFormacao work.
        NewAccaoFormacao.Accao = New DTOPessoalAccaoFormacao(0, "", "", 0, "", 0, New List(Of DTODocumentoPessoalAccaoFormacao), "", "", "", "", False, False, 0, False, New List(Of DTOPessoalAcaoFormHorasEscalao))

        ' The dialog receives the IGEFE escalão worked out in PopulateForm, which is 0 when
        ' unknown.
        NewAccaoFormacao.PopulateForm(_EscalaoAtualIGEFE)
        NewAccaoFormacao.ShowDialog()
    End Sub

    Private Sub RefreshAccoesFormacao(ByVal accao As DTOPessoalAccaoFormacao, ByVal EditadoAntesGuardado As Boolean)

        Dim strEscaloes As String = "--"
        If accao._ListaEscaloes.Count > 0 Then
            Dim lstEscaloes As List(Of String) = accao._ListaEscaloes.Select(Function(x) x._Escalao).ToList()
            strEscaloes = String.Join(" ; ", lstEscaloes)
        End If

        ' The update path writes cells by column name and leaves the attachments cell as it was.
        ' The append path uses positional order matching FillDGAccoesFormacao, with a blank
        ' attachments cell.
        If accao.PK_RegBioAccaoFormacao <> 0 Or EditadoAntesGuardado Then

            DGAccoesFormacao.CurrentRow.Cells(dgtAnoLectivoAccaoFormacao.Name).Value = accao.Ano
            DGAccoesFormacao.CurrentRow.Cells(dgtDesignacaoAccaoFormacao.Name).Value = accao.Formacao
            DGAccoesFormacao.CurrentRow.Cells(dgtHorasAccaoFormacao.Name).Value = accao.Horas
            DGAccoesFormacao.CurrentRow.Cells(dgtAccFormEscalao.Name).Value = strEscaloes
            DGAccoesFormacao.CurrentRow.Cells(dgtPorUtilizar.Name).Value = accao._NumHorasPorUtilizar

            DGAccoesFormacao.CurrentRow.Cells(dgtchkArt8.Name).Value = accao._Artigo8
            DGAccoesFormacao.CurrentRow.Cells(dgtchkArt9.Name).Value = accao._Artigo9
            DGAccoesFormacao.CurrentRow.Cells(dgtClassificacao.Name).Value = accao._Classificacao

            DGAccoesFormacao.CurrentRow.Cells(txtPK_AccaoFormacao.Name).Value = accao.PK_RegBioAccaoFormacao
            DGAccoesFormacao.CurrentRow.Tag = accao
        Else
            DGAccoesFormacao.Rows.Add(accao.Ano, accao.Formacao, accao.Horas, strEscaloes, accao._NumHorasPorUtilizar, accao._Artigo8, accao._Artigo9, accao._Classificacao, "", accao.PK_RegBioAccaoFormacao)
            DGAccoesFormacao.LastRow.Tag = accao
        End If
        ' Marks the tab as having unsaved changes.
        RaiseEvent ColocaBotaoGravarVermelho()
    End Sub


    ''' <summary>
    ''' Returns every row's Tag in display order for saving, including unsaved actions with PK 0.
    ''' </summary>
    Public Function GuardaAccaoFormacao() As List(Of DTOPessoalAccaoFormacao)
        Dim ListaInsert As New List(Of DTOPessoalAccaoFormacao)
        Dim guardado As DTOPessoalAccaoFormacao

        For Each Linha As Gizmox.WebGUI.Forms.DataGridViewRow In DGAccoesFormacao.Rows
            guardado = DirectCast(Linha.Tag, DTOPessoalAccaoFormacao)
            ListaInsert.Add(guardado)
        Next

        Return ListaInsert
    End Function

#End Region

End Class
