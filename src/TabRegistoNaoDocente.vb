' Shows one staff member's absence records for a civil year in a grid, and opens the right dialog
' to communicate, authorize, register, dispatch, view or delete an absence. PopulateForm must be
' called after PK_Pessoal is set: DefineAcesso fixes the access profile and button visibility,
' then FillDGListaFaltasNaoDocente loads the rows. Each grid row keeps its FaltaNaoDocente in Tag,
' and every handler reads the record from there. After a dialog saves, the grid either reloads
' through FillDGListaFaltasNaoDocente or patches only the current row through one of the
' ActualizaLinha methods. Which dialog opens depends on the user type, the access profile, the
' school's manager/supervisor flow flag and the state of the absence record.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarServices
Imports InovarMais.Core.Util
Imports InovarServices.Pessoal

Public Class TabRegistoNaoDocente
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess


    ''' <summary>
    ''' Grupo and NomeDescritivo are the keys DefineAcesso uses to find this control's entry in the
    ''' user's access profiles, so changing either text changes which permissions apply.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property
    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Faltas"
        End Get
    End Property

    ''' <summary>
    ''' Shared service instance used for the change log lookup and for deleting communications and
    ''' absence records.
    ''' </summary>
    Private ServicoFaltas As New FaltasService

    ''' <summary>
    ''' Access profile for this tab, assigned only in DefineAcesso; the double-click routing and the
    ''' dialogs it opens read it, so DefineAcesso must run first. Stays Nothing if the profile
    ''' lookup finds no match.
    ''' </summary>
    Private confp As DALDTOs.configuracaodeAcesso

    ''' <summary>
    ''' Key of the staff member whose absences are listed; the loader, delete calls and every dialog
    ''' use it, so it must be set before PopulateForm.
    ''' </summary>
    Private _PK_Pessoal As Integer
    ''' <summary>
    ''' Hidden from the designer's property grid; it is only meant to be set in code.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property PK_Pessoal() As Integer
        Get
            Return _PK_Pessoal
        End Get
        Set(ByVal Value As Integer)
            _PK_Pessoal = Value
        End Set
    End Property

    'Propriedades
    Dim _LFaltasND As New List(Of FaltaNaoDocente)
    ''' <summary>
    ''' Filled by PopulateForm and passed on to dialogs; a manager key of 0 means no manager is
    ''' assigned, which blocks new communications in the manager/supervisor flow.
    ''' </summary>
    Dim _Processo As Integer = 0
    Dim _Nome As String = ""
    Dim _FKPessoalGestor As Integer = 0

    ''' <summary>
    ''' Entry point: stores the caller's data, sets access rights and fills the grid. DefineAcesso
    ''' runs before the fill because the rows and their handlers depend on confp.
    ''' </summary>
    Public Sub PopulateForm(ByVal Processo As Integer, ByVal Nome As String, FKPessoalGestor As Integer)

        DefineAcesso()

        _Processo = Processo
        _Nome = Nome
        _FKPessoalGestor = FKPessoalGestor

        'Janela usado no portal municipio
        If (AnoCivil = Nothing) Then
            ' In the municipal portal the year may arrive unset, so the program's civil year is
            ' used; otherwise the loader would receive an empty year.
            If UserHelper.PortalMunicipio Then
                AnoCivil = UserHelper.AnoCivilPrograma
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        FillDGListaFaltasNaoDocente()

        Me.Cursor = Cursors.Default

    End Sub

#Region "Faltas"
    ''' <summary>
    ''' Clears the grid, reloads all absences for PK_Pessoal and AnoCivil, and rebuilds every row.
    ''' The save events of the dialogs call this method to refresh everything after a save.
    ''' </summary>
    Private Sub FillDGListaFaltasNaoDocente()
        Me.Cursor = Cursors.WaitCursor
        DGListaFaltasNaoDocente.Clear()

        Dim NFaltasND As New FaltasNaoDocenteLoader
        _LFaltasND = NFaltasND.LoadFrom(PK_Pessoal, AnoCivil)

        For Each FaltaND As FaltaNaoDocente In _LFaltasND

            ' "--" is the placeholder for empty values. Hours show only when nonzero, and the
            ' absence date shows only when an absence type exists. Example: TipoFalta "--" and
            ' NumeroHoras 0 give "--" in both columns.
            Dim NumHoras As String = "--"
            Dim Falta As String = "--"
            If FaltaND.NumeroHoras <> 0 Then NumHoras = FaltaND.NumeroHoras
            If FaltaND.TipoFalta <> "--" Then Falta = FaltaND.DataFalta

            ' Column order matters. Later code addresses cells by index: 1 communication date, 2
            ' authorization, 3 absence date, 4 type, 6 hours, 7 half day, 8 dispatch.
            DGListaFaltasNaoDocente.Rows.Add(FaltaND.DataCriacaoComunicacao, FaltaND.DataComunicacao, FaltaND.TipoAutorizacao, _
                                             Falta, FaltaND.TipoFalta, FaltaND.DiaDaSemana, NumHoras, FaltaND.MeioDia, FaltaND.TipoDespacho, _
                                             FaltaND.Descontou_Vencimento, "...", FaltaND._TemJustificacaoFalta)

            ' The row just added is always the last one, so it is reached by Count - 1 to attach
            ' tooltips, colours and the Tag.
            Dim LinhaGrid = DGListaFaltasNaoDocente.Rows(DGListaFaltasNaoDocente.Rows.Count - 1)

            LinhaGrid.Cells(1).ToolTipText = FaltaND.MotivoFaltaCND
            LinhaGrid.Cells(2).ToolTipText = FaltaND.ObservacoesAutorizacao
            LinhaGrid.Cells(8).ToolTipText = FaltaND.ObservacoesDespacho
            LinhaGrid.Cells(dgtLog.Name).ToolTipText = "Registo de Criação/Alteração"

            If FaltaND._TemJustificacaoFalta Then
                LinhaGrid.Cells(dgtChkJustificacao.Name).ToolTipText = "Com registo de justificação"
            End If

            ' Colours the dispatch cell by outcome; any other value keeps the default colour.
            If FaltaND.TipoDespacho = "Deferido" Then
                LinhaGrid.Cells(8).Style.ForeColor = Color.Green
            ElseIf FaltaND.TipoDespacho = "Indeferido" Then
                LinhaGrid.Cells(8).Style.ForeColor = Color.Red
            ElseIf FaltaND.TipoDespacho = "Rectificar" Then
                LinhaGrid.Cells(8).Style.ForeColor = Color.Orange
            End If

            ' The record object in Tag is what every other handler reads, so the grid and the data
            ' stay paired row by row.
            LinhaGrid.Tag = FaltaND

        Next

        DGListaFaltasNaoDocente.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGListaFaltasNaoDocente.AutoResizeRows()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Chooses what a double-click opens. The log column shows history. The salary-deduction column
    ''' opens bulk marking. Any other cell opens a dialog chosen by user type, flow flag and record
    ''' state. Checks run in order, and the first match wins.
    ''' </summary>
    Private Sub DGListaFaltasNaoDocente_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaFaltasNaoDocente.CellDoubleClick
        ' A column index of -1 is the row header and a negative row index is the column header
        ' row; both are ignored.
        If e.ColumnIndex <> -1 AndAlso e.RowIndex >= 0 Then

            Dim FaltaNaoDoc As FaltaNaoDocente = Me.DGListaFaltasNaoDocente.Rows(e.RowIndex).Tag

            'A falta tem registo
            Dim Registo As Boolean = False

            'Mudar falta
            Dim PodeMudarFalta As Boolean = False

            ' An absence can still be changed while it is registered (nonzero id) but not yet
            ' dispatched (no dispatch date). A zero id means only a communication exists and no
            ' absence record yet.
            If FaltaNaoDoc.idFaltaFuncionario <> 0 And FaltaNaoDoc.DataDespacho = "" Then PodeMudarFalta = True
            If FaltaNaoDoc.idFaltaFuncionario = 0 Then Registo = True

            If e.ColumnIndex = dgtLog.Index Then
                ' Looks up the change log by both communication and absence id; the popup opens
                ' only when some history text comes back.
                Dim Log As String = ServicoFaltas.GetLogFaltaFuncionario(FaltaNaoDoc.idComunicacaoFalta, FaltaNaoDoc.idFaltaFuncionario)
                If Log <> "" Then
                    OpenPopupErrosProgressBar(Log, "REGISTO DE CRIAÇÃO/ALTERAÇÃO DA FALTA")
                End If
            ElseIf e.ColumnIndex = dgvVencimento.Index And confp.AcessoTotal Then
                If FaltaNaoDoc.idFaltaFuncionario <> Nothing Then
                    Dim LF As New List(Of FaltaNaoDocente)
                    ' Collects every row in the grid, not just the clicked one, whose deduction
                    ' state is "--" or "N/A". The dialog opens only if at least one such row
                    ' exists.
                    For Each Linha As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaFaltasNaoDocente.Rows
                        Dim FaltaND As FaltaNaoDocente = Linha.Tag
                        If FaltaND.Descontou_Vencimento = "--" Or FaltaND.Descontou_Vencimento = "N/A" Then
                            LF.Add(FaltaND)
                        End If
                    Next
                    If LF.Count <> Nothing Then
                        Dim JMarcar As New JMarcarFaltasDescVencimento
                        ' The save button is shown only to users allowed to create or edit.
                        JMarcar.CmdGravar.Visible = (confp.PCriar OrElse confp.PEditar)
                        JMarcar.Docente = False
                        JMarcar.listaFaltasND = LF
                        ' After saving, the whole grid reloads because several rows may have
                        ' changed.
                        AddHandler JMarcar.GravouDados, AddressOf FillDGListaFaltasNaoDocente
                        JMarcar.PopulateForm()
                        JMarcar.ShowDialog()

                    End If
                End If
            Else
                If UserHelper.TipoUtilizadorProgramaExecutivo Then

                    ' Executive users authorize a communication that has no absence record yet. A
                    ' single-row save patches the current row, while the global save reloads the
                    ' grid.
                    If Registo Then
                        Dim JAutorizacao As New JAutorizacaoNaoDocente
                        JAutorizacao.idComunicacaoFalta = FaltaNaoDoc.idComunicacaoFalta
                        AddHandler JAutorizacao.GravouDados, AddressOf ActualizaLinhaAutorizacao
                        AddHandler JAutorizacao.GravouDadosGlobal, AddressOf FillDGListaFaltasNaoDocente

                        JAutorizacao.PopulateForm(_LFaltasND, _Processo, _Nome, _PK_Pessoal)
                        JAutorizacao.ShowDialog()
                    ElseIf PodeMudarFalta Or FaltaNaoDoc.RectificarRegistoFalta Then
                        Dim JDespacho As New JDespachoNaoDocente
                        JDespacho.idFaltaFuncionario = FaltaNaoDoc.idFaltaFuncionario
                        AddHandler JDespacho.GravouVariasLinha, AddressOf FillDGListaFaltasNaoDocente
                        AddHandler JDespacho.GravouLinha, AddressOf ActualizaLinhaDespacho
                        JDespacho.PopulateForm()
                        JDespacho.ShowDialog()
                    Else
                        Dim JFaltasCompleta As New JFaltasCompletaNaoDocente

                        JFaltasCompleta.idComunicacaoFalta = FaltaNaoDoc.idComunicacaoFalta
                        JFaltasCompleta.idFaltaFuncionario = FaltaNaoDoc.idFaltaFuncionario

                        JFaltasCompleta.PopulateForm(confp, _PK_Pessoal)
                        JFaltasCompleta.ShowDialog()
                    End If
                ElseIf UserHelper.TipoUtilizadorProgramaServicos OrElse (Not (UserHelper.TipoUtilizadorProgramaProfessor Or UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente) AndAlso
                    (confp.AcessoTotal OrElse confp.PCriar OrElse confp.PApagar OrElse confp.PEditar)) Then
                    ' In the manager/supervisor flow, any row tied to a communication is handled
                    ' by the manager windows instead of the registration dialog.
                    If UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then

                        If FaltaNaoDoc.idComunicacaoFalta > 0 Then
                            AbreJanelasGestor_V2(FaltaNaoDoc)
                            Exit Sub
                        End If
                    End If


                    Dim JRegisto As New JRegistoNaoDocente

                    ' Rows flagged for rectification reopen registration with their existing ids,
                    ' so the current absence record is edited.
                    If (FaltaNaoDoc.RectificarRegistoFalta) Then
                        JRegisto.idComunicacaoFalta = FaltaNaoDoc.idComunicacaoFalta

                        JRegisto.idFaltaFuncionario = FaltaNaoDoc.idFaltaFuncionario
                        JRegisto.PK_Pessoal = PK_Pessoal
                        JRegisto.Ano_Lectivo = Anolectivo
                        AddHandler JRegisto.ActualizouDados, AddressOf ActualizaLinhaRegistoFalta
                        JRegisto.PopulateForm(_LFaltasND, _Processo, _Nome)
                        JRegisto.ShowDialog()
                    ElseIf FaltaNaoDoc.idFaltaFuncionario = 0 And FaltaNaoDoc.idComunicacaoFalta <> 0 And FaltaNaoDoc.DataAutorizacao <> "" Then

                        ' When executive authorization is configured, an explicit "NÃO" (compared
                        ' in upper case, so "Não" also matches) blocks registration.
                        If UserHelper.ConfigAutorizacaoFaltasExecutivo AndAlso UCase(FaltaNaoDoc.TipoAutorizacao) = "NÃO" Then
                            MostraMessageBox("Faltas", "Este registo não foi autorizado.")
                        Else
                            JRegisto.idComunicacaoFalta = FaltaNaoDoc.idComunicacaoFalta
                            JRegisto.idFaltaFuncionario = 0
                            JRegisto.PK_Pessoal = PK_Pessoal
                            JRegisto.Ano_Lectivo = Anolectivo
                            AddHandler JRegisto.ActualizouDados, AddressOf ActualizaLinhaRegistoFalta
                            AddHandler JRegisto.GravouDadosGlobal, AddressOf FillDGListaFaltasNaoDocente
                            JRegisto.PopulateForm(_LFaltasND, _Processo, _Nome)
                            JRegisto.ShowDialog()
                        End If
                    Else
                        ' Every other case opens the full view, which patches the current row on
                        ' save.
                        Dim JFaltasCompleta As New JFaltasCompletaNaoDocente
                        JFaltasCompleta.idComunicacaoFalta = FaltaNaoDoc.idComunicacaoFalta
                        JFaltasCompleta.idFaltaFuncionario = FaltaNaoDoc.idFaltaFuncionario
                        AddHandler JFaltasCompleta.GravouDados, AddressOf ActualizaLinhaCompleta
                        JFaltasCompleta.PopulateForm(confp, _PK_Pessoal)
                        JFaltasCompleta.ShowDialog()
                    End If
                ElseIf UserHelper.TipoUtilizadorProgramaProfessor Or _
                    UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente Then

                    ' In the manager/supervisor flow, teachers and auxiliaries get the staff-side
                    ' windows; otherwise they get the full view without an access profile.
                    If (UserHelper.Escola_ComunFaltasFluxoGestorSuperv) Then
                        AbreJanelasNDocente_V2(FaltaNaoDoc)
                    Else
                        Dim JFaltasCompleta As New JFaltasCompletaNaoDocente

                        JFaltasCompleta.idComunicacaoFalta = FaltaNaoDoc.idComunicacaoFalta
                        JFaltasCompleta.idFaltaFuncionario = FaltaNaoDoc.idFaltaFuncionario
                        AddHandler JFaltasCompleta.GravouDados, AddressOf ActualizaLinhaCompleta
                        JFaltasCompleta.PopulateForm(Nothing, PK_Pessoal)

                        JFaltasCompleta.ShowDialog()
                    End If

                ElseIf FaltaNaoDoc.DataDespacho <> "" Or _
                    UserHelper.TipoUtilizadorProgramaAdministrador Then

                    Dim JFaltasCompleta As New JFaltasCompletaNaoDocente

                    JFaltasCompleta.idComunicacaoFalta = FaltaNaoDoc.idComunicacaoFalta
                    JFaltasCompleta.idFaltaFuncionario = FaltaNaoDoc.idFaltaFuncionario
                    AddHandler JFaltasCompleta.GravouDados, AddressOf ActualizaLinhaCompleta
                    JFaltasCompleta.PopulateForm(confp, PK_Pessoal)
                    JFaltasCompleta.ShowDialog()
                Else
                    'Não abre
                End If
            End If
        End If
    End Sub
#End Region

#Region "Botoes"

#Region "Nova Comunicação"
    'PK_Pessoal está disponivel
    Private Sub AbreJanelasNDocente_V2(ByVal detalhe As FaltaNaoDocente)
        Dim objFaltasNew As New FaltasServiceNew
        Dim dto = objFaltasNew.GetComunicacaoFalta(detalhe.idComunicacaoFalta, Me.PK_Pessoal)
        Select Case True

            Case detalhe.idFaltaFuncionario > 0
                Dim J As New JDespachoFalta_V2

                AddHandler J.GravouDados, AddressOf FillDGListaFaltasNaoDocente
                J.Text = "DETALHE DO REGISTO DA FALTA"
                J.PopulateForm(False, detalhe.idComunicacaoFalta, dto, Me.PK_Pessoal, _FKPessoalGestor, AnoCivil, True, detalhe.idFaltaFuncionario)
                J.ShowDialog()
            ' The two expressions are alternatives: the case matches when the row says Autoriza or
            ' the loaded communication has authorization "A".
            Case detalhe.Autoriza, dto.Autorizacao_Falta = "A"

                ' An authorized communication whose dispatch is "I" or "R" shows the dispatch
                ' detail without an absence id; otherwise it shows the analysis window.
                If dto.Despacho_Falta = "I" OrElse dto.Despacho_Falta = "R" Then
                    Dim J As New JDespachoFalta_V2
                    AddHandler J.GravouDados, AddressOf FillDGListaFaltasNaoDocente
                    J.Text = "DETALHE DO REGISTO DA FALTA"
                    J.PopulateForm(False, detalhe.idComunicacaoFalta, dto, Me.PK_Pessoal, _FKPessoalGestor, AnoCivil, True, 0)
                    J.ShowDialog()
                Else
                    Dim J As New JAnaliseFaltaGestor
                    AddHandler J.GravouDados, AddressOf FillDGListaFaltasNaoDocente
                    J.PopulateForm(False, detalhe.idComunicacaoFalta, dto, Me.PK_Pessoal, _FKPessoalGestor, AnoCivil, True)
                    J.ShowDialog()

                End If

            ' A communication that is neither registered nor authorized reopens in the
            ' communication window, which needs the manager's email.
            Case Else
                Dim J As New JComunicacao_V2
                Dim email As String = New PessoalService().GetEmailFuncionario(_FKPessoalGestor, True)
                AddHandler J.GravouDados, AddressOf FillDGListaFaltasNaoDocente
                J.PopulateForm(False, detalhe.idComunicacaoFalta, Me.PK_Pessoal, _FKPessoalGestor, email, AnoCivil, False)
                J.ShowDialog()
        End Select

    End Sub
    ''' <summary>
    ''' Manager-side routing for the manager/supervisor flow. It follows the same steps as the staff
    ''' side, but for authorized and undispatched communications it checks whether the current user
    ''' may dispatch absences.
    ''' </summary>
    Private Sub AbreJanelasGestor_V2(ByVal detalhe As FaltaNaoDocente)

        Dim objFaltasNew As New FaltasServiceNew
        Dim dto = objFaltasNew.GetComunicacaoFalta(detalhe.idComunicacaoFalta, Me.PK_Pessoal)

        If detalhe.idFaltaFuncionario > 0 Then
            Dim J As New JDespachoFalta_V2
            AddHandler J.GravouDados, AddressOf FillDGListaFaltasNaoDocente
            J.Text = "DETALHE DO REGISTO DA FALTA"
            J.PopulateForm(False, detalhe.idComunicacaoFalta, dto, Me.PK_Pessoal, _FKPessoalGestor, AnoCivil, True, detalhe.idFaltaFuncionario)
            J.ShowDialog()
        ElseIf dto.Autorizacao_Falta = "A" Then
            If dto.Despacho_Falta = "I" OrElse dto.Despacho_Falta = "R" Then
                Dim J As New JDespachoFalta_V2
                AddHandler J.GravouDados, AddressOf FillDGListaFaltasNaoDocente
                J.Text = "DETALHE DO REGISTO DA FALTA"
                J.PopulateForm(False, detalhe.idComunicacaoFalta, dto, Me.PK_Pessoal, _FKPessoalGestor, AnoCivil, True, 0)
                J.ShowDialog()
            Else

                'Se eu estiver autorizado para Despachar a falta, deve aparecer esse ecrâ
                Dim objConf As New ConfiguracoesService
                ' Users listed as dispatchers for this school get the dispatch window in its
                ' editable mode (sixth flag False); everyone else gets the analysis window.
                Dim podeDespachar = objConf.CheckUtilizadoresPodeDespacharFaltas(UserHelper.IDDaEscola, UserHelper.TipoIDUtilizadorProgramaPKUtilizador)
                If podeDespachar Then
                    Dim J As New JDespachoFalta_V2
                    AddHandler J.GravouDados, AddressOf FillDGListaFaltasNaoDocente
                    J.PopulateForm(False, detalhe.idComunicacaoFalta, dto, Me.PK_Pessoal, _FKPessoalGestor, AnoCivil, False, 0)
                    J.ShowDialog()
                Else
                    Dim J As New JAnaliseFaltaGestor
                    AddHandler J.GravouDados, AddressOf FillDGListaFaltasNaoDocente
                    J.PopulateForm(False, detalhe.idComunicacaoFalta, dto, Me.PK_Pessoal, _FKPessoalGestor, AnoCivil, True)
                    J.ShowDialog()
                End If


            End If
        Else
            Dim J As New JAnaliseFaltaGestor
            AddHandler J.GravouDados, AddressOf FillDGListaFaltasNaoDocente
            ' The last flag is False only when the manager of this staff member is the logged-in
            ' user, so only the manager gets the other mode of the analysis window.
            J.PopulateForm(False, detalhe.idComunicacaoFalta, dto, Me.PK_Pessoal, _FKPessoalGestor, AnoCivil, Not (Me._FKPessoalGestor = UserHelper.TipoIDUtilizadorProgramaPKPessoal))
            J.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new communication. The manager/supervisor flow needs an assigned manager with a
    ''' nonblank email, and it uses the program's civil year, not this tab's AnoCivil. The other
    ''' flow opens the older communication dialog with key 0.
    ''' </summary>
    Private Sub btNovaComunicacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNovaComunicacao.Click
        If UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then
            Dim servicoPessoal As New PessoalService
            If Me._FKPessoalGestor = 0 Then
                MyMsg.W("Não tem gestor atribuido." + vbNewLine + "Não é possivel comunicar faltas")
                Exit Sub
            End If
            Dim emailGestor As String = servicoPessoal.GetEmailFuncionario(Me._FKPessoalGestor, True)
            If Trim(emailGestor) = "" Then
                MyMsg.W("O(A) seu/sua gestor(a) não têm email associado." + vbNewLine + "Não é possivel comunicar faltas")
                Exit Sub
            End If
            Dim J As New JComunicacao_V2
            AddHandler J.GravouDados, AddressOf FillDGListaFaltasNaoDocente
            J.PopulateForm(False, 0, Me._PK_Pessoal, Me._FKPessoalGestor, emailGestor, UserHelper.AnoCivilPrograma, False)
            J.ShowDialog()
        Else
            Dim JComunicacao As New JComunicacaoNaoDocente

            JComunicacao.PK_ComunicacaoFalta = 0
            JComunicacao.Ano_Lectivo = Anolectivo
            JComunicacao.PK_Pessoal = PK_Pessoal
            AddHandler JComunicacao.GravouDados, AddressOf FillDGListaFaltasNaoDocente
            JComunicacao.PopulateForm(False)
            JComunicacao.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Creates a standalone absence not tied to any communication (id 0); no list is passed, and
    ''' the grid reloads on save.
    ''' </summary>
    Private Sub btNovaFalta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btNovaFalta.Click

        Dim JRegisto As New JRegistoNaoDocente

        JRegisto.idComunicacaoFalta = 0
        JRegisto.PK_Pessoal = PK_Pessoal
        JRegisto.Ano_Lectivo = Anolectivo
        AddHandler JRegisto.GravouDados, AddressOf FillDGListaFaltasNaoDocente

        JRegisto.PopulateForm(Nothing, _Processo, _Nome)
        JRegisto.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only communications still at authorization "P" can be deleted, except by administrators. The
    ''' status is read from the database through ComunicacaoFalta, not from the row's Tag.
    ''' </summary>
    Private Sub btApagarComunicacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApagarComunicacao.Click
        If DGListaFaltasNaoDocente.CurrentRow Is Nothing Then
            MostraMessageBox("Apagar Comunicação Falta", "Não seleccionou a Comunicação que pretende apagar.")
            Exit Sub
        End If

        Dim FaltaND As FaltaNaoDocente = Me.DGListaFaltasNaoDocente.CurrentRow.Tag

        Dim OCF As New InovarDal.DALPESSOAL.ComunicacaoFalta(FaltaND.idComunicacaoFalta)

        If OCF.Autorizacao <> "P" And Not UserHelper.TipoUtilizadorProgramaAdministrador Then
            MostraMessageBox("Apagar Comunicação Falta", "Não pode apagar esta comunicação.")
            Exit Sub
        End If

        Dim J As New MyYesOrNoMessageBox
        J.TituloMensagem = "Apagar Comunicação Falta"
        J.ConteudoMensagem = "Apagar a Comunicação seleccionada?"
        ' The actual delete happens in ApagaComunicacao only if the user confirms.
        AddHandler J.BotaoSimClicked, AddressOf ApagaComunicacao
        J.ShowDialog()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Reads CurrentRow again when confirmation arrives, so it deletes whatever row is current at
    ''' that moment, then reloads the grid.
    ''' </summary>
    Private Sub ApagaComunicacao()
        Dim FaltaND As FaltaNaoDocente = Me.DGListaFaltasNaoDocente.CurrentRow.Tag
        ServicoFaltas.ApagaComunicacaoFalta(FaltaND.idComunicacaoFalta, UserHelper.LogUtilizadorIP)
        FillDGListaFaltasNaoDocente()
    End Sub

    ''' <summary>
    ''' Called after the authorization dialog saves. It updates the Tag record and the visible cell
    ''' in place instead of reloading the grid.
    ''' </summary>
    Private Sub ActualizaLinhaAutorizacao(ByVal TipoAutorizacao As String, DataAutorizacao As String)
        Dim LinhaGrid = DGListaFaltasNaoDocente.CurrentRow
        Dim FaltaND As FaltaNaoDocente = LinhaGrid.Tag
        FaltaND.DataAutorizacao = DataAutorizacao
        FaltaND.TipoAutorizacao = TipoAutorizacao
        DGListaFaltasNaoDocente.CurrentRow.Cells("dgtDataAutorizacao").Value = TipoAutorizacao
        LinhaGrid.Tag = FaltaND
    End Sub

    ''' <summary>
    ''' After registration, the row gets the new absence id and type, and its dispatch state is
    ''' reset, so a later double-click sees a registered but undispatched absence.
    ''' </summary>
    Private Sub ActualizaLinhaRegistoFalta(ByVal IDFaltaFuncionario As Integer, Falta As String)
        Dim LinhaGrid = DGListaFaltasNaoDocente.CurrentRow
        Dim FaltaND As FaltaNaoDocente = LinhaGrid.Tag
        FaltaND.TipoFalta = Falta
        FaltaND.idFaltaFuncionario = IDFaltaFuncionario
        FaltaND.TipoDespacho = "--"
        FaltaND.DataDespacho = ""
        DGListaFaltasNaoDocente.CurrentRow.Cells("dgtTipo").Value = Falta
        DGListaFaltasNaoDocente.CurrentRow.Cells("dgtDataDespacho").Value = "--"
        LinhaGrid.Tag = FaltaND

    End Sub

    ''' <summary>
    ''' Stamps today's date as the dispatch date. Because DataDespacho is then non-empty,
    ''' PodeMudarFalta becomes False for this row on later double-clicks.
    ''' </summary>
    Private Sub ActualizaLinhaDespacho(ByVal TipoDespacho As String)
        Dim LinhaGrid = DGListaFaltasNaoDocente.CurrentRow
        Dim FaltaND As FaltaNaoDocente = LinhaGrid.Tag
        FaltaND.DataDespacho = System.DateTime.Now.ToShortDateString
        FaltaND.TipoDespacho = TipoDespacho
        DGListaFaltasNaoDocente.CurrentRow.Cells("dgtDataDespacho").Value = TipoDespacho
        LinhaGrid.Tag = FaltaND
    End Sub

    ''' <summary>
    ''' Rewrites all editable fields of the current row from the full-view dialog. Dispatch is first
    ''' reset, then set only when a dispatch type came back. Example: Horas 0 and TipoDespacho ""
    ''' give "--" for hours and dispatch and an empty dispatch date.
    ''' </summary>
    Private Sub ActualizaLinhaCompleta(ByVal TipoAutorizacao As String, DataAutorizacao As String, ByVal IDFaltaFuncionario As Integer, ByVal Horas As Integer, ByVal Falta As String, ByVal TipoDespacho As String)
        Dim LinhaGrid = DGListaFaltasNaoDocente.CurrentRow
        Dim FaltaND As FaltaNaoDocente = LinhaGrid.Tag
        FaltaND.DataAutorizacao = DataAutorizacao
        FaltaND.TipoAutorizacao = TipoAutorizacao
        FaltaND.TipoFalta = Falta
        FaltaND.idFaltaFuncionario = IDFaltaFuncionario
        FaltaND.TipoDespacho = "--"
        FaltaND.DataDespacho = ""

        If TipoDespacho <> "" Then
            FaltaND.DataDespacho = System.DateTime.Now.ToShortDateString
            FaltaND.TipoDespacho = TipoDespacho
        End If

        If Horas = 0 Then
            FaltaND.NumeroHoras = Nothing
            DGListaFaltasNaoDocente.CurrentRow.Cells("dgtHora").Value = "--"
        Else
            FaltaND.NumeroHoras = Horas
            DGListaFaltasNaoDocente.CurrentRow.Cells("dgtHora").Value = Horas
        End If
        DGListaFaltasNaoDocente.CurrentRow.Cells("dgtDataAutorizacao").Value = TipoAutorizacao
        DGListaFaltasNaoDocente.CurrentRow.Cells("dgtTipo").Value = Falta
        DGListaFaltasNaoDocente.CurrentRow.Cells("dgtDataDespacho").Value = "--"
        If TipoDespacho <> "" Then DGListaFaltasNaoDocente.CurrentRow.Cells("dgtDataDespacho").Value = TipoDespacho

        LinhaGrid.Tag = FaltaND
    End Sub

#End Region

#Region "Apagar Registo da Falta"
    ''' <summary>
    ''' Deletes absence records. With more than one selected row it goes to bulk deletion; with one
    ''' row it enforces, in order, that a record exists, that services users cannot delete
    ''' dispatched absences, and the salary rules.
    ''' </summary>
    Private Sub btApagarFalta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApagarFalta.Click

        If DGListaFaltasNaoDocente.CurrentRow Is Nothing Then
            MostraMessageBox("Apagar Registo", "Não indicou o registo que pretende eliminar.")
            Exit Sub
        End If

        If DGListaFaltasNaoDocente.SelectedRows.Count > 1 Then
            Dim J As New MyYesOrNoMessageBox
            J.TituloMensagem = "Apagar Registo Falta"
            J.ConteudoMensagem = "Apagar Faltas selecionadas?"
            AddHandler J.BotaoSimClicked, AddressOf ApagaFaltasAVulso
            J.ShowDialog()
            Exit Sub
        End If

        Dim FaltaND As FaltaNaoDocente = Me.DGListaFaltasNaoDocente.CurrentRow.Tag

        If FaltaND.idFaltaFuncionario = 0 Then
            MostraMessageBox("Apagar Registo", "Esta comunicação ainda não foi registada.")
            Exit Sub
        End If

        If UserHelper.TipoUtilizadorProgramaServicos And FaltaND.DataDespacho <> "" Then
            MostraMessageBox("Apagar Registo", "Não pode apagar uma falta já despachada.")
            Exit Sub
        End If

        'Verifica se o registo de falta já está associado a um vencimento
        Dim utilVencimentosFaltasService As New UtilVencimentosFaltasService
        Dim pessoalService As New PessoalServiceNew
        ' An absence already linked to a salary can be deleted only by administrators or users
        ' with the specific permission, and then only after a stronger warning.
        Dim isFaltaEmVencimento As Boolean = utilVencimentosFaltasService.VerificaFaltaAssociadaVencimento(FaltaND.idFaltaFuncionario)
        If (isFaltaEmVencimento) Then
            'Exibe erro se o utilizador não for administrador ou utilizador sem permissões para aprovar faltas com vencimentos
            If Not UserHelper.TipoUtilizadorProgramaAdministrador AndAlso Not pessoalService.CheckUtilizadorComPermissaoApagarFaltasComVenc(
                                                                        UserHelper.TipoIDUtilizadorProgramaPKPessoal, UserHelper.TipoIDUtilizadorProgramaPKUtilizador) Then
                MostraMessageBox("Apagar Registo", "Esta falta já está associada a um vencimento, não é possível apagar.")
                Exit Sub
            End If

            Dim msg As String = "Atenção! Esta falta já está associada a um vencimento." + vbCrLf + vbCrLf +
                " - Pretende mesmo apagar a falta?"

            Dim J1 As New MyYesOrNoMessageBox
            J1.TituloMensagem = "Apagar Registo Falta"
            J1.ConteudoMensagem = msg
            AddHandler J1.BotaoSimClicked, AddressOf ApagaRegistoFalta
            J1.ShowDialog()

        Else
            Dim J As New MyYesOrNoMessageBox
            J.TituloMensagem = "Apagar Registo Falta"
            J.ConteudoMensagem = "Apagar o Registo seleccionado?"
            AddHandler J.BotaoSimClicked, AddressOf ApagaRegistoFalta
            J.ShowDialog()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current row's absence record without reloading. If a communication still backs
    ''' the row, the absence fields and cells 3, 4, 6, 7 and 8 are reset and the row stays;
    ''' otherwise the row is removed.
    ''' </summary>
    Private Sub ApagaRegistoFalta()

        Me.Cursor = Cursors.WaitCursor
        Dim LinhaGrid = Me.DGListaFaltasNaoDocente.CurrentRow
        Dim FaltaND As FaltaNaoDocente = LinhaGrid.Tag

        ServicoFaltas.ApagaFaltaFuncionario(PK_Pessoal, FaltaND.idFaltaFuncionario, UserHelper.LogUtilizadorIP)

        'Se tem registo de comunicação, limpa a falta e devolve a linha
        If FaltaND.idComunicacaoFalta <> 0 Then
            FaltaND.DataFalta = "--"
            FaltaND.TipoFalta = "--"
            FaltaND.NumeroHoras = Nothing
            FaltaND.MeioDia = False
            FaltaND.DataDespacho = ""
            FaltaND.TipoDespacho = "--"

            LinhaGrid.Cells(3).Value = "--"
            LinhaGrid.Cells(4).Value = "--"
            LinhaGrid.Cells(6).Value = "--"
            LinhaGrid.Cells(7).Value = False
            LinhaGrid.Cells(8).Value = "--"

            LinhaGrid.Tag = FaltaND

        Else
            DGListaFaltasNaoDocente.Rows.Remove(LinhaGrid)
        End If

        DGListaFaltasNaoDocente.Update()

        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Bulk deletion skips, without any message, rows with no record, dispatched rows for services
    ''' users, and salary-linked rows for non-administrators. Unlike the single-row path, no extra
    ''' permission lets a non-administrator delete salary-linked absences here. The grid then
    ''' reloads.
    ''' </summary>
    Private Sub ApagaFaltasAVulso()
        Dim utilVencimentosFaltasService As New UtilVencimentosFaltasService

        Me.Cursor = Cursors.WaitCursor

        For Each LinhaGrid As Gizmox.WebGUI.Forms.DataGridViewRow In DGListaFaltasNaoDocente.SelectedRows

            Dim FaltaND As FaltaNaoDocente = LinhaGrid.Tag

            If FaltaND.idFaltaFuncionario = 0 Then Continue For

            If UserHelper.TipoUtilizadorProgramaServicos And FaltaND.DataDespacho <> "" Then Continue For

            'Verifica se o registo de falta já está associado a um vencimento
            If Not UserHelper.TipoUtilizadorProgramaAdministrador AndAlso utilVencimentosFaltasService.VerificaFaltaAssociadaVencimento(FaltaND.idFaltaFuncionario) Then
                Continue For
            End If

            ServicoFaltas.ApagaFaltaFuncionario(PK_Pessoal, FaltaND.idFaltaFuncionario, UserHelper.LogUtilizadorIP)
        Next

        FillDGListaFaltasNaoDocente()

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#End Region

#Region "Definição de Acesso"
    ''' <summary>
    ''' Sets confp and button visibility. Internal program users and the municipal portal get a
    ''' full-access configuration; everyone else uses the profile matched by Grupo and
    ''' NomeDescritivo.
    ''' </summary>
    Private Sub DefineAcesso()

        'Configuração de Acesso
        If UserHelper.TipoUtilizadorProgramaInovar OrElse UserHelper.PortalMunicipio Then
            ' Built with only the sixth to eighth arguments, all True, so this path never depends
            ' on a stored profile.
            confp = New DALDTOs.configuracaodeAcesso(,,,,, True, True, True)
            ' Communication buttons only make sense when executive authorization or the
            ' manager/supervisor flow is enabled.
            If Not UserHelper.ConfigAutorizacaoFaltasExecutivo And Not UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then
                btApagarComunicacao.Visible = False
                btNovaComunicacao.Visible = False
            End If

        Else
            ' The lookup result goes into a local variable and is then copied to the field; Find
            ' returns Nothing when no profile matches.
            Dim confp As DALDTOs.configuracaodeAcesso
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo)
            Me.confp = confp

            Dim Perfil As Boolean = True

            ' Select Case on True matches the first Case whose user-type flag is True, so
            ' administrator beats services, which beats executive, if several flags are set.
            Select Case Perfil

                    '0.Administrador
                Case UserHelper.TipoUtilizadorProgramaAdministrador
                    btApagarComunicacao.Visible = True
                    btNovaComunicacao.Visible = False

                    btApagarFalta.Visible = True
                    btNovaFalta.Visible = True

                    '1.Serviços
                Case UserHelper.TipoUtilizadorProgramaServicos
                    btApagarComunicacao.Visible = False
                    btNovaComunicacao.Visible = True

                    btApagarFalta.Visible = True
                    btNovaFalta.Visible = True

                    '2.Executivo
                Case UserHelper.TipoUtilizadorProgramaExecutivo
                    btApagarComunicacao.Visible = False
                    btNovaComunicacao.Visible = False

                    btApagarFalta.Visible = False
                    btNovaFalta.Visible = False

                ' Teachers and auxiliaries can only communicate; other users get create and delete
                ' rights from their profile.
                Case Else
                    'Novo comportamento só no programa para produtora 
                    btApagarComunicacao.Visible = UserHelper.TipoUtilizadorProgramaProfessor OrElse (UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente)
                    btNovaComunicacao.Visible = UserHelper.TipoUtilizadorProgramaProfessor OrElse (UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente)

                    'Não ver funcionalidade de criar/apagar faltas quando é professor ou quando é não docente
                    If Not UserHelper.TipoUtilizadorProgramaProfessor And Not (UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente) Then
                        btApagarFalta.Visible = confp.PApagar
                        btNovaFalta.Visible = confp.PCriar
                    Else
                        btApagarFalta.Visible = False
                        btNovaFalta.Visible = False
                    End If
            End Select

            ' Applied after the profile cases, so it overrides any communication-button visibility
            ' they set.
            If Not UserHelper.ConfigAutorizacaoFaltasExecutivo And Not UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then
                btApagarComunicacao.Visible = False
                btNovaComunicacao.Visible = False
            End If


            ' Auxiliaries, read-only users and teachers never see the deleted-absences list.
            If UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente OrElse _
                UserHelper.TipoUtilizadorProgramaConsulta OrElse _
                UserHelper.TipoUtilizadorProgramaProfessor Then
                btFaltasApagadas.Visible = False
            End If

        End If
    End Sub
#End Region

    ''' <summary>
    ''' Opens the absence summary for this staff member.
    ''' </summary>
    Private Sub btResumoFaltas_Click(sender As Object, e As EventArgs) Handles btResumoFaltas.Click
        Dim JResumo As New JResumoFaltas

        JResumo.PopulateForm(False, PK_Pessoal)
        JResumo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the list of deleted absences for this staff member.
    ''' </summary>
    Private Sub btFaltasApagadas_Click(sender As Object, e As EventArgs) Handles btFaltasApagadas.Click
        Dim J As New JFaltasApagadas
        J.PopulateForm(PK_Pessoal)
        J.ShowDialog()
    End Sub
End Class
