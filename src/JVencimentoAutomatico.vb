' Lets the user pick employees for automatic salary processing of the school's active month, then
' runs that processing behind a progress bar and reports how many salaries were processed.
' PopulateForm must be called first: it caches the user and school settings, works out the active
' and previous month, loads the exclusion lists and fills the grid through PreencheFuncionarios.
' The process button asks for confirmation, AbreControloProgresso gathers the ticked rows into
' _LVencP, and AbreProgress runs VerificaProcessamento under FrmProgressBar. MostraResultados then
' refreshes the grid. Processou is raised on close if anything was submitted.
Imports TaskBarEx
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarServices.Pessoal
Imports InovarMais.Core
Partial Public Class JVencimentoAutomatico
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised from FormClosed only when GravouDados is True, so listeners can react to a possible
    ''' change in processed salaries.
    ''' </summary>
    Public Event Processou()

    Private ServicoPessoal As New PessoalService
    Private sUtilVenc As New UtilVencimentosService
    Private sVencimento As New VencimentosService
    Private sTempoServ As New TempoServicoService

    ''' <summary>
    ''' True while PopulateForm loads, so the checkbox handlers do not rebuild the grid or change
    ''' row ticks in the middle of it.
    ''' </summary>
    Private Inicio As Boolean = True

    ''' <summary>
    ''' Integer fields set to Nothing start at 0 and only get real values in PopulateForm.
    ''' </summary>
    Private AnoVenc As Integer = Nothing
    Private MesVenc As Integer = Nothing
    Private AnoVencAnterior As Integer = Nothing
    Private MesVencAnterior As Integer = Nothing

    ''' <summary>
    ''' Set as soon as a selection is sent for processing, whether or not processing later succeeds.
    ''' </summary>
    Private GravouDados As Boolean = False

    ''' <summary>
    ''' PKs of employees who already have a salary for AnoVenc/MesVenc; these are hidden from the
    ''' grid.
    ''' </summary>
    Private ListaFuncionariosComVenc As New List(Of Integer)
    ''' <summary>
    ''' Only loaded and used when the school uses process management and the user is a services
    ''' user; it then limits which employees are shown.
    ''' </summary>
    Private ListaMeusFuncionarios As New List(Of Integer)
    Private ListaFuncionariosDataEntradaEscolaMaiorMes As New List(Of Integer)

    Private _IDEscola As Integer = Nothing
    Private _EscolaContinente As Boolean = True
    Private _usaGestorProcessos As Boolean = False
    Private _tipoUtilizadorServicos As Boolean = False
    Private _TipoIDUtilizadorPKPessoal As Integer = Nothing
    Private _UtilizadorParaRegistoGravacao As String = ""
    Private _LogUtilizador As String = ""
    Private _EscolaUsaGestaoProcessos As Boolean = False
    Private _EscolaUsaGestaoProcessosVenc As Boolean = False
    Private _GestaoProcessosFKResponsavel As Integer = Nothing
    Private _Angola As Boolean = Nothing
    Private _CaboVerde As Boolean = Nothing
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' The DTOs ticked for the current run; rebuilt from scratch on each confirmed run.
    ''' </summary>
    Private _LVencP As New List(Of InovarServices.DALDTOs.DTOListaPessoal)
    ''' <summary>
    ''' Running count of salaries processed in the current run, shown by MostraResultados.
    ''' </summary>
    Private _TotalVencP As Integer = Nothing
    Private _EscolaMultiMoeda As Boolean = Nothing
    Private _NIFEscola As String = ""

    Private PBar As FrmProgressBar
    
    ''' <summary>
    ''' Preenche a lista de funcionários a processar o vencimento
    ''' </summary>
    Private Sub PreencheFuncionarios()

        DGListaProfessores.Clear()

        ' DocenteN and DocenteNaoDocenteS are constant True values used as comparison targets
        ' below.
        Dim DocenteN As Boolean = True
        Dim DocenteNaoDocenteS As Boolean = True
        Dim nSeleccionados As Integer = 0
        Dim ListaFuncionarios As New List(Of InovarServices.DALDTOs.DTOListaPessoal)

        ' Select Case True picks the first checked box: chkPD gives 1 and chkPND alone gives 2.
        ' With neither checked, nSeleccionados stays 0. That number is passed to the services as
        ' the staff filter.
        Select Case DocenteNaoDocenteS
            Case chkPD.Checked
                nSeleccionados = 1
            Case chkPND.Checked
                nSeleccionados = 2
        End Select

        ' Enters this branch only for a services user. If the school uses process management
        ' without the salary option, only the configured responsible person gets a list here.
        ' Anyone else keeps the empty list, and the grid stays empty.
        If DocenteN = _tipoUtilizadorServicos Then
            'PK do utilizador é GestaoProcessosFKResponsavelAdministrativo
            If _EscolaUsaGestaoProcessos Then
                If _EscolaUsaGestaoProcessosVenc Then
                    'Considera o PK desse utilizador na permissão de exercício de funções dos funcionários
                    ListaFuncionarios = ServicoPessoal.DaListaPessoalParaAdministrativo_Vencimentos(True, _TipoIDUtilizadorPKPessoal, nSeleccionados, True)
                Else
                    'Se for o responsável, o utilizador tem acesso a todos os funcionários/docentes
                    If _GestaoProcessosFKResponsavel = _TipoIDUtilizadorPKPessoal Then
                        ListaFuncionarios = ServicoPessoal.DaListaPessoal_Vencimentos(True, nSeleccionados, New List(Of Integer), AnoVenc, MesVenc)
                    End If
                End If
            Else
                ListaFuncionarios = ServicoPessoal.DaListaPessoal_Vencimentos(True, nSeleccionados, New List(Of Integer), AnoVenc, MesVenc)
            End If
        Else
            ListaFuncionarios = ServicoPessoal.DaListaPessoal_Vencimentos(True, nSeleccionados, New List(Of Integer), AnoVenc, MesVenc)
        End If

        For Each ObjPessoal As InovarServices.DALDTOs.DTOListaPessoal In ListaFuncionarios
            ' Skips anyone already processed this month and anyone in the list loaded from
            ' GetListaFuncionariosComEntradaEscolaMaiorVencimento.
            If ListaFuncionariosComVenc.Contains(ObjPessoal.PK_Pessoal) = False AndAlso ListaFuncionariosDataEntradaEscolaMaiorMes.Contains(ObjPessoal.PK_Pessoal) = False Then
                If _usaGestorProcessos And _tipoUtilizadorServicos = True Then
                    If ListaMeusFuncionarios.Contains(ObjPessoal.PK_Pessoal) = True Then
                        ' Cell 3 is the selection tick, which starts unticked. The DTO goes in the
                        ' row Tag so AbreControloProgresso can read it back.
                        DGListaProfessores.Rows.Add(ObjPessoal.NumProcesso, ObjPessoal.Nome, ObjPessoal.Docente, False)
                        DGListaProfessores.LastRow.Tag = ObjPessoal
                    End If
                Else
                    DGListaProfessores.Rows.Add(ObjPessoal.NumProcesso, ObjPessoal.Nome, ObjPessoal.Docente, False)
                    DGListaProfessores.LastRow.Tag = ObjPessoal
                End If
            End If
        Next

    End Sub

    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        _IDEscola = UserHelper.IDDaEscola
        _EscolaContinente = UserHelper.EscolaEscolaContinente
        _usaGestorProcessos = UserHelper.EscolaUsaGestaoProcessos
        _tipoUtilizadorServicos = UserHelper.TipoUtilizadorProgramaServicos
        _TipoIDUtilizadorPKPessoal = UserHelper.TipoIDUtilizadorProgramaPKPessoal
        ' The user label stored with saved salaries is built from the caller's IP address.
        _UtilizadorParaRegistoGravacao = Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context))
        _EscolaUsaGestaoProcessos = UserHelper.EscolaUsaGestaoProcessos
        _EscolaUsaGestaoProcessosVenc = UserHelper.EscolaUsaGestaoProcessosVenc
        _GestaoProcessosFKResponsavel = UserHelper.EscolaGestProcVencFKResponsavel
        _LogUtilizador = UserHelper.LogUtilizadorIP
        _EscolaMultiMoeda = UserHelper.EscolaMultiMoeda
        _Angola = UserHelper.EscolaPortuguesaAngola
        _CaboVerde = UserHelper.EscolaPortuguesaCaboVerde
        _NIFEscola = UserHelper.EscolaNIFEscola

        Inicio = True

        AnoVenc = sUtilVenc.DaAnoActivoVencimento(_IDEscola)
        MesVenc = sUtilVenc.DaMesActivoVencimento(_IDEscola)

        ' Works out the month before the active one. For example, active month 1 gives month 12 of
        ' AnoVenc - 1, and active month 7 gives month 6 of the same year.
        Select Case MesVenc
            Case 1
                AnoVencAnterior = AnoVenc - 1
                MesVencAnterior = 12
            Case Else
                AnoVencAnterior = AnoVenc
                MesVencAnterior = MesVenc - 1
        End Select

        Me.Text = "PROCESSAMENTO AUTOMÁTICO" & " - " & UCase(Utils.DaNomeMes(MesVenc, False)) & " DE " & AnoVenc

        ' Loaded before PreencheFuncionarios, which filters on it; MostraResultados reloads it
        ' after a run.
        ListaFuncionariosComVenc = sUtilVenc.DaListaFuncionariosComVencimentoProcessado(_IDEscola, AnoVenc, MesVenc)

        ListaFuncionariosDataEntradaEscolaMaiorMes = sUtilVenc.GetListaFuncionariosComEntradaEscolaMaiorVencimento(_IDEscola, AnoVenc, MesVenc)

        If _usaGestorProcessos And _tipoUtilizadorServicos = True Then
            ListaMeusFuncionarios = ServicoPessoal.GetListaPKMeusFuncionariosDocentes(_TipoIDUtilizadorPKPessoal, _EscolaUsaGestaoProcessosVenc)
        End If

        PreencheFuncionarios()

        Inicio = False

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Makes the two staff-type boxes act as mutually exclusive but both clearable, and rebuilds
    ''' the grid for the new filter.
    ''' </summary>
    Private Sub chkPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPD.Click

        If Inicio = False Then
            If chkPD.Checked = True Then
                chkPND.Checked = False
            End If
            PreencheFuncionarios()
        End If

    End Sub

    Private Sub chkPND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPND.Click

        If Inicio = False Then
            If chkPND.Checked = True Then
                chkPD.Checked = False
            End If
            PreencheFuncionarios()
        End If

    End Sub

    Private Sub btProcessar_Click(sender As Object, e As EventArgs) Handles btProcessar.Click

        Dim selecionado As Boolean = False
        ' Checks the tick column (cell 3) before asking for confirmation, so an empty selection
        ' never opens the dialog.
        For Each linha As DataGridViewRow In DGListaProfessores.Rows
            If CBool(linha.Cells(3).Value) Then
                selecionado = True
                Exit For
            End If
        Next

        If Not selecionado Then
            Utils.MostraMessageBox("Processamento Automático", "Não seleccionou nenhum Funcionário/Docente")
            Exit Sub
        End If

        Dim MBox As New MyYesOrNoMessageBox
        MBox.TituloMensagem = "Processamento Automático"
        MBox.ConteudoMensagem = "Efectuar o Processamento do Vencimento dos Funcionários/Docentes seleccionados?"
        ' Processing only starts if the user presses Yes.
        AddHandler MBox.BotaoSimClicked, AddressOf AbreControloProgresso
        MBox.ShowDialog()


    End Sub

    ''' <summary>
    ''' Resets the run state, gathers the ticked DTOs and starts the progress run. The empty check
    ''' repeats the one in btProcessar_Click because the grid could change while the dialog is open.
    ''' </summary>
    Private Sub AbreControloProgresso()

        _ErroBarraProgresso = ""
        _LVencP = New List(Of InovarServices.DALDTOs.DTOListaPessoal)
        ' Nothing resets the Integer to 0 so the += in VerificaProcessamento starts the count
        ' fresh.
        _TotalVencP = Nothing
        lbResult.Text = ""

        For Each RowVenc As DataGridViewRow In Me.DGListaProfessores.Rows
            If CBool(RowVenc.Cells(3).Value) Then
                'Obtém o objecto com a informação do funcionário COM instância para a BD
                Dim ObjPesoal As InovarServices.DALDTOs.DTOListaPessoal = CType(RowVenc.Tag, InovarServices.DALDTOs.DTOListaPessoal)
                GravouDados = True
                _LVencP.Add(ObjPesoal)
            End If
        Next

        If _LVencP.Count = 0 Then
            Utils.MostraMessageBox("Processamento Automático", "Não seleccionou nenhum Funcionário/Docente")
            Exit Sub
        End If

        _ErroBarraProgresso = ""

        AbreProgress()

    End Sub
    Private Sub AbreProgress()
        _ErroBarraProgresso = ""
        ' The progress bar is keyed by this user's log string. MostraResultados is registered as
        ' its completion callback before the task starts.
        PBar = New FrmProgressBar("VENCIMENTOS_AUTOMATICOS_" & _LogUtilizador, True)
        PBar.SetTitle("Processamento automático")
        PBar.Terminou(AddressOf MostraResultados)
        Try
            PBar.RunTask(AddressOf VerificaProcessamento)
        Catch ex As Exception
            ' Only exceptions thrown while starting the task are caught here. The text is shown by
            ' MostraResultados instead of the counts.
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub
    Private Sub VerificaProcessamento()
        Dim progress As New ProgressReporter()
        ' Adapts the service's progress callbacks to the progress bar so
        ' FazProcessamentoAutomatico can report progress without knowing the form.
        progress.OnReportProgress = Sub(x As Integer, y As Object, z As String) PBar.ReportProgress(x, y, z)
        progress.OnSetMinMax = Sub(x As Integer, y As Integer) PBar.SetMinMaxProgressBar(x, y)

        ' The service gets the chosen DTOs, the active and previous month and the school settings.
        ' The number it returns is added to the run total.
        _TotalVencP += sVencimento.FazProcessamentoAutomatico(_LVencP, _IDEscola, AnoVenc, MesVenc, AnoVencAnterior, MesVencAnterior, _EscolaContinente, _UtilizadorParaRegistoGravacao, _LogUtilizador, _EscolaMultiMoeda, progress, _Angola, _CaboVerde, _NIFEscola)

    End Sub
    Private Sub MostraResultados()
        ' When an error was captured, only the error popup is shown and the grid is not refreshed.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If
        If GravouDados Then
            ' Reloads the processed list and rebuilds the grid so employees just processed drop
            ' out of it.
            ListaFuncionariosComVenc = sUtilVenc.DaListaFuncionariosComVencimentoProcessado(_IDEscola, AnoVenc, MesVenc)
            PreencheFuncionarios()
        End If
        Me.Cursor = Cursors.Default
        lbResult.Text = "Foram processados " & _TotalVencP & " vencimentos"
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged

        If Inicio = False Then
            For Each Linha As DataGridViewRow In DGListaProfessores.Rows
                ' Sets the dgtImprimir cell of every row to match chkTodos; skipped during initial
                ' load.
                Linha.Cells(dgtImprimir.Name).Value = chkTodos.Checked
            Next
        End If
    End Sub

    Private Sub JVencimentoAutomatico_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If GravouDados = True Then
            RaiseEvent Processou()
        End If
    End Sub

End Class
