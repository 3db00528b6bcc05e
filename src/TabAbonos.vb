' Staff-salary screen that pairs a staff list with a salary tab. PopulateForm must run first: it
' fixes the active year and month and the school NIF. Picking an employee checks their weekly
' schedule and loads TabVencimento1 for them, while saving or deleting a salary recolours the
' selected list row. The link starts a background simulation of retroactive salaries from January
' 2018, which fills _ListaReprocessamento or _ErroBarraProgresso; AbreJanelaRetroativo then reads
' that shared state to show the results or the errors.
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports Gizmox.WebGUI.Forms
Imports System.Drawing

Public Class TabAbonos
    Implements IConfigureAccess

    ''' <summary>
    ''' Grupo and NomeDescritivo are the menu-parent and submenu keys that DefineAcesso matches
    ''' against the user's access profiles.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property
    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Abonos"
        End Get
    End Property

    Private sUtilVenc As UtilVencimentosService = New UtilVencimentosService()
    Private sTempoServ As TempoServicoService = New TempoServicoService()
    Private sPessoal As PessoalService = New PessoalService()
    Private sProg As ProgressaoCarreiraService = New ProgressaoCarreiraService()

    ''' <summary>
    ''' _FKPessoal holds the current selection so ApagouVencimento can reload it. Ano and Mes stay 0
    ''' until PopulateForm runs.
    ''' </summary>
    Private _FKPessoal As Integer = 0
    Private Ano As Integer = 0
    Private Mes As Integer = 0

    ''' <summary>
    ''' Written by the background task and read by the completion callback; empty means the run
    ''' succeeded. VencimentosRetro clears it before each run.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

    ''' <summary>
    ''' Two-level string-keyed result returned by SimulateRetroativosVencimento and handed unchanged
    ''' to the simulation popup.
    ''' </summary>
    Private _ListaReprocessamento As Dictionary(Of String, Dictionary(Of String, List(Of DTOVencimento))) =
        New Dictionary(Of String, Dictionary(Of String, List(Of DTOVencimento)))

    Private _NIFEscola As String = ""

    Sub PopulateForm()
        Cursor = Cursors.WaitCursor

        Ano = sUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
        Mes = sUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)
        _NIFEscola = UserHelper.EscolaNIFEscola

        ListaPessoalAbonos1.PopulateForm()

        DefineAcesso()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs on every list selection and is also called again by TabVencimento1_ApagouVencimento to
    ''' reload the same employee.
    ''' </summary>
    Private Sub ListaPessoalAbonos1_PessoalSelecionadoChanged(IDFuncionario As Integer) Handles ListaPessoalAbonos1.PessoalSelecionadoChanged
        Cursor = Cursors.WaitCursor

        _FKPessoal = IDFuncionario

        ' A school with no active salary period leaves Ano at 0, so nothing is loaded.
        If Ano = 0 Then
            Cursor = Cursors.Default
            Utils.MostraMessageBox("Configurações Vencimentos", "Não existe nenhum Ano/Mês ativo para processar vencimentos.")
            Exit Sub
        End If

        ' The year combo is refilled only when no row's ID equals Ano, e.g. Ano 2019 while the
        ' combo holds only 2017 and 2018.
        Dim TemAno As Boolean = False
        For i = 0 To TabVencimento1.cmbAno.Items.Count - 1
            If CInt(CType(TabVencimento1.cmbAno.Items(i), DataRowView)("ID")) = Ano Then
                TemAno = True
                Exit For
            End If
        Next

        If Not TemAno Then TabVencimento1.PreencheComboAnos()

        TabVencimento1.FK_Pessoal = IDFuncionario
        ' Resets the saved-salary id so the previous employee's record is not carried over.
        TabVencimento1._FKVencimentoJaGravado = 0

        Dim EDocente As Boolean = sPessoal.VerificaEDocente(IDFuncionario)

        TabVencimento1.PessoalDocente = EDocente

        Dim Horario As DTOPessoalTempoServico = sTempoServ.DaHorarioSemanalCompleto(IDFuncionario, EDocente, Ano, Mes, "")

        '----- se o funcionario pessoa não tem de bater, deixar gravar os vencimentos
        If sPessoal.checkPrecisaRegBioParaVencimento(IDFuncionario) Then
            ' This check runs only when the employee needs a biographical record. If all four hour
            ' totals are 0, no schedule exists, so the tab is hidden and PopulateForm is skipped.
            If Horario.Horario_Completo = 0 And Horario.Horario_FF111 = 0 And
                Horario.Horario_FF123 = 0 And Horario.Horario_FF242 = 0 Then

                Utils.MostraMessageBox("Vencimentos", "Não existe informação sobre o Horário." & vbNewLine &
                                 "Consulte o Registo Biográfico.")
                TabVencimento1.SetVisibleTo(False)
                TabVencimento1.btAplicarTaxa.Visible = False
                Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            ' Employees without that requirement are flagged and their schedule is not validated.
            TabVencimento1.TemVinculoNormal = False
        End If

        TabVencimento1.HorarioRegBioFF111 = Horario.Horario_FF111
        TabVencimento1.HorarioRegBioFF242 = Horario.Horario_FF242
        TabVencimento1.HorarioRegBioFF123 = Horario.Horario_FF123

        ' The tab is loaded with UserHelper's active year and month, not the Ano and Mes fields.
        TabVencimento1.PopulateForm(UserHelper.VencimentosAnoActivo, UserHelper.VencimentosMesActivo)

        Cursor = Cursors.Default
    End Sub

    Private Sub TabVencimento1_ApagouVencimento() Handles TabVencimento1.ApagouVencimento
        ' If a salary is still processed after the delete, the employee is reloaded; otherwise the
        ' row is greyed as unprocessed.
        If _FKPessoal <> 0 AndAlso sUtilVenc.CheckVencimentoJaProcessado(UserHelper.IDDaEscola, _FKPessoal, Ano, Mes) Then
            ListaPessoalAbonos1_PessoalSelecionadoChanged(_FKPessoal)
        Else
            ListaPessoalAbonos1.DGListaPessoal.CurrentRow.DefaultCellStyle.ForeColor = Color.DimGray
        End If
    End Sub

    Private Sub TabVencimento1_GravouVencimento() Handles TabVencimento1.GravouVencimento
        ' Green marks the row as having a saved salary.
        ListaPessoalAbonos1.DGListaPessoal.CurrentRow.DefaultCellStyle.ForeColor = Color.FromArgb(120, 173, 95)
    End Sub

    Private Sub linkL_LinkClicked(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.LinkLabelLinkClickedEventArgs) Handles linkL.LinkClicked
        '----- verifica salario de jan 2018 e chama a rotina que processa os vencimentos
        Call VencimentosRetro()
    End Sub

    Private Sub VencimentosRetro()

        _ErroBarraProgresso = ""
        ' RecalculaVencimentos runs as the task and AbreJanelaRetroativo as its follow-up.
        StartAsyncTask(AddressOf RecalculaVencimentos, AddressOf AbreJanelaRetroativo, 300, "", Nothing)
    End Sub

    Private Sub RecalculaVencimentos()
        Dim ListaVal2018 As New Dictionary(Of Integer, Double) '--guarda o valor chave de dez 2017 ja com a tabela

        Cursor = Cursors.WaitCursor

        'buscar pessoal para recalculo
        Dim lTab2018 As List(Of DTOPessoalProgressaoCarreira) =
            sProg.GetFuncionariosParaProgressao(1, 2018)
        '--verifica se tem nivel e a tab
        lTab2018.RemoveAll(Function(x) x._PKRegisto = 0 OrElse x._ValorJaneiro2018 = 0)

        '--vou buscar o valor de janeiro 2018

        For Each t In lTab2018
            ' Each key must be unique, because Dictionary.Add throws on a repeated _FKPessoal.
            ListaVal2018.Add(t._FKPessoal, t._ValorJaneiro2018)
        Next

        Try
            ' Simulates starting from January 2018, using the January 2018 values collected per
            ' employee and the school NIF.
            _ListaReprocessamento =
                sProg.SimulateRetroativosVencimento(New List(Of Integer)({1, 2}), 2018, 1,
                                ListaVal2018, _NIFEscola)
        Catch ex As Exception
            ' The whole exception text, stack included, is kept for the error popup.
            _ErroBarraProgresso = ex.ToString

        Finally
            ' In Finally, so the task is marked finished whether the simulation succeeds or
            ' throws.
            SetAsyncTaskAsFinished()
        End Try

        Cursor = Cursors.Default

    End Sub

    Private Sub AbreJanelaRetroativo()

        ' Trim means whitespace-only text counts as no error, so the results popup opens.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else

            Dim pop As New JProgCarreiraSimulaVenc
            pop.PopulateForm(_ListaReprocessamento)
            pop.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Users of type TipoUtilizadorProgramaInovar skip the profile lookup; others are matched on
    ''' this screen's Grupo and NomeDescritivo.
    ''' </summary>
    Private Sub DefineAcesso()
        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            Dim lsTemp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso
                                              x.DescSubMenu = NomeDescritivo)
            Dim Permissao As Boolean = lsTemp.AcessoTotal
        End If
    End Sub
End Class
