' Lets the user review and adjust retroactive overtime amounts per month for one staff member and
' a processed salary period, then reports the totals back to the caller. PopulateForm must run
' first: it copies the period, hourly values and coefficients into fields, fills the year combo,
' and shows a previously stored monthly list if there is one. Otherwise the user picks a year and
' then a month, and the service returns the monthly list. CalculaRetroativosLista prices each
' month and PreencheGridRetroativos shows it. The Inicio flag stops the combo handlers from
' reacting while the code itself changes the selections. Saving splits the total into the
' processing year and earlier years.
#Region "Imports"

Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web 'importar namespace que tem FormBase
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarMais.Utilizadores
Imports InovarMais.Core.Ext

#End Region

Public Class JHorasExtraRetroativos
    Inherits FormBase

#Region "Variáveis Globais"

    ''' <summary>
    ''' Set only by PopulateForm; the service lookups and the save call all use these period values.
    ''' </summary>
    Dim _FKPessoal As Integer = 0
    Dim _AnoVencimento As Integer = 0
    Dim _MesVencimento As Integer = 0
    Dim _VencBase As Double = 0
    Dim _DTOVencHoras As DTOVencHoraExtraordinaria = Nothing
    ''' <summary>
    ''' Holds the monthly retroactive DTOs for the grid. It starts empty, so saving before any load
    ''' skips the service call.
    ''' </summary>
    Dim _Ldto As New List(Of DTOHExtraRetroativoMes)
    Dim _ImagemGridVer As Gizmox.WebGUI.Common.Resources.AssemblyResourceHandle = Nothing
    'Valores do DTO
    Dim _ValorHoraL As Double = 0
    Dim _ValorHoraNL As Double = 0
    Dim _Coef1_D As Double = 0
    Dim _Coef2_D As Double = 0
    Dim _Coef1_N As Double = 0
    Dim _Coef2_N As Double = 0
    Dim _Coef1_DR As Double = 0
    Dim _Coef2_DR As Double = 0
    Dim _Coef1_NR As Double = 0
    Dim _Coef2_NR As Double = 0
    ''' <summary>
    ''' While True, both combo handlers return at once. It starts True so nothing fires before
    ''' PopulateForm has finished setting up.
    ''' </summary>
    Dim Inicio As Boolean = True

    ' Variável de Bloqueio
    Dim _BloqueiJanela As Boolean = False

    'Processar ultimo vencimento
    Dim _IndiceAtual As Integer = 0
    ''' <summary>
    ''' Used only to scale the base salary in the month handler, and only when the complete schedule
    ''' is larger than the weekly one.
    ''' </summary>
    Dim _HorarioCompleto As Double = 0
    Dim _HorarioSemanal As Double = 0
    Private sVenc As New InovarServices.Pessoal.VencimentosServiceNew2

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Raised on save with the processing-year total and the total for every other year, each
    ''' rounded to 2 decimals.
    ''' </summary>
    Public Event AlterouDados(ByVal ValorRetroativoCorrenteAno As Double, ByVal ValorRetroativoAnosAnteriores As Double)

#End Region

#Region "Métodos privados"

    ''' <summary>
    ''' Lists only years that have processed salaries, newest first, with nothing preselected, so
    ''' the user must choose a year.
    ''' </summary>
    Private Sub PreencheComboAno()
        Me.Cursor = Cursors.WaitCursor

        Dim dt As DataTable = New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        dt.AcceptChanges()

        Dim Anos As List(Of Integer) = New List(Of Integer)
        Anos = InovarServices.Pessoal.RetroativosHorasExtraService.GetAnosVencimentosProcessados(UserHelper.IDDaEscola, _FKPessoal, _AnoVencimento)

        For Each ano As Integer In Anos.OrderByDescending(Function(x) x)
            dt.Rows.Add(ano, ano)
        Next

        dt.AcceptChanges()
        ' Both combo handlers compare Tag with the newly selected value and stop when they match.
        ' Seeding it with 1000 makes any ID other than 1000 count as a change.
        cmbAno.Tag = 1000
        Gui.FillCombo(cmbAno, dt, "Valor", "ID")
        cmbAno.SelectedItem = Nothing

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The month combo is always emptied first. It is refilled only when a year is selected, so
    ''' clearing the year leaves no months.
    ''' </summary>
    Private Sub PreencheComboMeses()
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        If cmbAno.SelectedItem Is Nothing = False Then
            Me.Cursor = Cursors.WaitCursor

            Dim Ano As Integer = CInt(cmbAno.SelectedValue)

            Dim dt As DataTable = New DataTable
            dt.Columns.Add("ID", GetType(Integer))
            dt.Columns.Add("Valor", GetType(String))
            dt.AcceptChanges()

            Dim MesesDic As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
            MesesDic = InovarServices.Pessoal.RetroativosHorasExtraService.GetMesesVencimentosProcessadosDoAno(UserHelper.IDDaEscola, _FKPessoal, Ano)

            For Each mes As Integer In MesesDic.Keys
                dt.Rows.Add(mes, MesesDic(mes))
            Next

            dt.AcceptChanges()
            cmbMes.Tag = 1000
            Gui.FillCombo(cmbMes, dt, "Valor", "ID")
            cmbMes.SelectedItem = Nothing

            Me.Cursor = Cursors.Default
        End If
    End Sub


    ''' <summary>
    ''' Prices each month from the hours stored in its DTO. If both hourly values are zero, the DTOs
    ''' keep whatever amounts they already had.
    ''' </summary>
    Private Sub CalculaRetroativosLista()
        If _ValorHoraL <> 0 OrElse _ValorHoraNL <> 0 Then

            For Each dtoRetroativo As DTOHExtraRetroativoMes In _Ldto
                With dtoRetroativo
                    ' Hours of type 1 use Coef1 and type 2 use Coef2; L hours use _ValorHoraL and
                    ' NL hours use _ValorHoraNL. Example: rates 10 and 8, Coef1_D 1.25, Coef2_D
                    ' 1.5, hours 2, 1, 1, 0 give 25 + 10 + 15 + 0 = 50.00.
                    ._RetroativoDiurnas = InovarServices.GLOBAL_.UtilService.Arredonda((_ValorHoraL * _Coef1_D * ._Horas1DL) + (_ValorHoraNL * _Coef1_D * ._Horas1DNL) + (_ValorHoraL * _Coef2_D * ._Horas2DL) + (_ValorHoraNL * _Coef2_D * ._Horas2DNL), 2)
                    ._RetroativoNoturnas = InovarServices.GLOBAL_.UtilService.Arredonda((_ValorHoraL * _Coef1_N * ._Horas1NL) + (_ValorHoraNL * _Coef1_N * ._Horas1NNL) + (_ValorHoraL * _Coef2_N * ._Horas2NL) + (_ValorHoraNL * _Coef2_N * ._Horas2NNL), 2)
                    ' The DR and NR coefficients, applied to the R-suffixed hours, fill the AA
                    ' amounts the same way.
                    ._RetroativoDiurnasAA = InovarServices.GLOBAL_.UtilService.Arredonda((_ValorHoraL * _Coef1_DR * ._Horas1DLR) + (_ValorHoraNL * _Coef1_DR * ._Horas1DNLR) + (_ValorHoraL * _Coef2_DR * ._Horas2DLR) + (_ValorHoraNL * _Coef2_DR * ._Horas2DNLR), 2)
                    ._RetroativoNoturnasAA = InovarServices.GLOBAL_.UtilService.Arredonda((_ValorHoraL * _Coef1_NR * ._Horas1NLR) + (_ValorHoraNL * _Coef1_NR * ._Horas1NNLR) + (_ValorHoraL * _Coef2_NR * ._Horas2NLR) + (_ValorHoraNL * _Coef2_NR * ._Horas2NNLR), 2)
                    ' Runs after all four amounts are set, so the DTO's totals are built from the
                    ' newly rounded values.
                    .CalculaTotais()
                End With
            Next
        End If
    End Sub

    Private Sub PreencheGridRetroativos()
        Me.Cursor = Cursors.WaitCursor
        DGMeses.Clear()
        Dim ValorTotalRetroativo As Double = 0

        ' Rows appear in year-then-month order, whatever order the list has.
        For Each dtoRetroativo As DTOHExtraRetroativoMes In _Ldto.OrderBy(Function(x) x._AnoRetroativo).ThenBy(Function(x) x._MesRetroativo)
            ValorTotalRetroativo += dtoRetroativo._ValorRetroativo

            DGMeses.Rows.Add(dtoRetroativo._AnoRetroativo, dtoRetroativo._NomeMesRetroativo, dtoRetroativo._IndiceAnterior, dtoRetroativo._ValorRecebido, dtoRetroativo._VencAtual, dtoRetroativo._NumHoras, dtoRetroativo._ValorRetroativo, _ImagemGridVer)
            ' Each row keeps its DTO in Tag; saving, the total recalculation and the detail dialog
            ' all read the values back from there.
            DGMeses.LastRow.Tag = dtoRetroativo
        Next

        txtValorTotal.Text = Utils.FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(ValorTotalRetroativo, 2))

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "HELPER"

    ''' <summary>
    ''' Inicialização da janela
    ''' </summary>
    ''' <param name="DTOVencHoras"></param>
    ''' <param name="FKPessoal"></param>
    ''' <param name="AnoVenc"></param>
    ''' <param name="MesVenc"></param>
    ''' <param name="VencBase"></param>
    ''' <param name="ValorHoraL"></param>
    ''' <param name="ValorHoraNL"></param>
    ''' <remarks></remarks>
    Public Sub PopulateForm(ByVal DTOVencHoras As DTOVencHoraExtraordinaria, ByVal FKPessoal As Integer, ByVal AnoVenc As Integer,
                            ByVal MesVenc As Integer, ByVal VencBase As Double, ByVal ValorHoraL As Double, ByVal ValorHoraNL As Double,
                            ByVal JanelaBloqueada As Boolean, ByVal IndiceAtual As Integer, ByVal HorarioCompleto As Double, ByVal HorarioSemanal As Double)

        ' DTOVencHoras is read without a null check, so callers must pass an instance. The
        ' coefficients are copied into fields for pricing and for the detail dialog.
        Me.Cursor = Cursors.WaitCursor
        _FKPessoal = FKPessoal
        _AnoVencimento = AnoVenc
        _MesVencimento = MesVenc
        _VencBase = VencBase
        _IndiceAtual = IndiceAtual
        _HorarioCompleto = HorarioCompleto
        _HorarioSemanal = HorarioSemanal
        _DTOVencHoras = DTOVencHoras
        _ValorHoraL = ValorHoraL
        _ValorHoraNL = ValorHoraNL
        _Coef1_D = DTOVencHoras.Coef1_D
        _Coef2_D = DTOVencHoras.Coef2_D
        _Coef1_N = DTOVencHoras.Coef1_N
        _Coef2_N = DTOVencHoras.Coef2_N
        _Coef1_DR = DTOVencHoras.Coef1_DR
        _Coef2_DR = DTOVencHoras.Coef2_DR
        _Coef1_NR = DTOVencHoras.Coef1_NR
        _Coef2_NR = DTOVencHoras.Coef2_NR
        _ImagemGridVer = MyResources.GetIcon(MyResourcesIcons.OlhoVisualizar)
        Inicio = True

        ' A stored monthly list replaces the empty default, so reopening the form shows earlier
        ' work without fetching again.
        If _DTOVencHoras._LRetroativosMensais IsNot Nothing Then
            _Ldto = _DTOVencHoras._LRetroativosMensais
        End If

        PreencheComboAno()

        ' When a list exists, the combos are set to its earliest month while Inicio is True, so no
        ' fetch fires. They are then disabled so the list cannot be replaced.
        If _Ldto IsNot Nothing AndAlso _Ldto.Count > 0 Then
            Dim dtoRetroativo As DTOHExtraRetroativoMes = _Ldto.OrderBy(Function(x) x._AnoRetroativo).ThenBy(Function(x) x._MesRetroativo).First

            'Muda Ano e preenche combo dos meses
            cmbAno.SelectedValue = dtoRetroativo._AnoRetroativo
            PreencheComboMeses()
            cmbMes.SelectedValue = dtoRetroativo._MesRetroativo

            'Muda estado
            cmbAno.Enabled = False
            cmbMes.Enabled = False
            CalculaRetroativosLista() 'Calcula Retroativo de cada Mes
            PreencheGridRetroativos() 'Preenche a grid com o valor retroativo por mês
        End If

        Inicio = False

        'Em caso de estar bloqueada
        If JanelaBloqueada = True Then
            ' A locked window hides saving and makes the grid read-only. _BloqueiJanela also
            ' passes the lock on to the detail dialog.
            cmbAno.Enabled = False
            cmbMes.Enabled = False
            DGMeses.ReadOnly = True
            CmdGravar.Visible = False
            _BloqueiJanela = True
        End If

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Grid rows are the source of the totals because the detail dialog can replace a row's Tag
    ''' with an updated DTO.
    ''' </summary>
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        'o critiro agora é reportar apenas o do ano de vencimento processado
        Dim ValorRetroativoCurrenteAno As Double = 0
        Dim ValorRetroativoAnosAnteriores As Double = 0
        For Each DGMesRow As Gizmox.WebGUI.Forms.DataGridViewRow In DGMeses.Rows
            Dim dtoRetroativo As DTOHExtraRetroativoMes = CType(DGMesRow.Tag, DTOHExtraRetroativoMes)

            ' Example: with _AnoVencimento 2023, a 2023 row goes to the current-year sum and a
            ' 2022 row goes to earlier years.
            If dtoRetroativo._AnoRetroativo = _AnoVencimento Then
                ValorRetroativoCurrenteAno += dtoRetroativo._ValorRetroativo
            Else
                ValorRetroativoAnosAnteriores += dtoRetroativo._ValorRetroativo
            End If
        Next

        ValorRetroativoCurrenteAno = InovarServices.GLOBAL_.UtilService.Arredonda(ValorRetroativoCurrenteAno, 2)
        ValorRetroativoAnosAnteriores = InovarServices.GLOBAL_.UtilService.Arredonda(ValorRetroativoAnosAnteriores, 2)

        ' The list is attached to the caller's DTO even when it is empty, so PopulateForm shows it
        ' again next time.
        _DTOVencHoras._LRetroativosMensais = _Ldto

        If _Ldto IsNot Nothing AndAlso _Ldto.Count > 0 Then
            InovarServices.Pessoal.RetroativosHorasExtraService.GravaRetroativosHorasExtra(_Ldto, _FKPessoal, UserHelper.IDDaEscola, _AnoVencimento, _MesVencimento, UserHelper.LogUtilizadorIP)
        End If

        ' The event is raised only after the form is closed and disposed, so subscribers must not
        ' use its controls.
        Me.Close()
        Me.Dispose()
        RaiseEvent AlterouDados(ValorRetroativoCurrenteAno, ValorRetroativoAnosAnteriores)
    End Sub

    ''' <summary>
    ''' Recomputes the total from the row tags after a single row changes, without rebuilding the
    ''' grid.
    ''' </summary>
    Private Sub CalculaTotalRetroativo()
        Dim ValorTotalRetroativo As Double = 0

        For Each DGMesRow As Gizmox.WebGUI.Forms.DataGridViewRow In DGMeses.Rows
            Dim dtoRetroativo As DTOHExtraRetroativoMes = CType(DGMesRow.Tag, DTOHExtraRetroativoMes)

            ValorTotalRetroativo += dtoRetroativo._ValorRetroativo
        Next

        txtValorTotal.Text = Utils.FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(ValorTotalRetroativo, 2))
    End Sub

    ''' <summary>
    ''' Picking the same month again does nothing, because Tag keeps the last month that was loaded.
    ''' </summary>
    Private Sub cmbMes_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMes.SelectedValueChanged
        If cmbMes.SelectedItem Is Nothing Or Inicio = True Then Exit Sub

        If cmbAno.SelectedItem Is Nothing = False Then
            If CInt(cmbMes.Tag) = CInt(cmbMes.SelectedValue) Then Exit Sub

            cmbMes.Tag = CInt(cmbMes.SelectedValue)

            Me.Cursor = Cursors.WaitCursor

            'Retorna os Retroativos para o mês selecionado
            Dim VencimentoBaseRetroativo As Double = 0
            ' Scales the base salary to the complete schedule, for example 1000 × 35 / 20 =
            ' 1750.00. The weekly schedule must be above zero, which prevents a division by zero;
            ' otherwise the base is used unchanged.
            If _HorarioCompleto > _HorarioSemanal AndAlso _HorarioSemanal > 0 Then
                VencimentoBaseRetroativo = InovarServices.GLOBAL_.UtilService.Arredonda((_VencBase * _HorarioCompleto) / _HorarioSemanal, 2)
            Else
                VencimentoBaseRetroativo = _VencBase
            End If

            ' Replaces the whole list with the months returned for the chosen start year and
            ' month, measured against the processing period, the current index and the adjusted
            ' base.
            _Ldto = InovarServices.Pessoal.RetroativosHorasExtraService.GetValoresRetroHorasExtra(UserHelper.IDDaEscola, _FKPessoal, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue),
                                                                                   _AnoVencimento, _MesVencimento, _IndiceAtual, VencimentoBaseRetroativo)

            CalculaRetroativosLista()
            PreencheGridRetroativos()
            Me.Cursor = Cursors.Default

        End If
    End Sub

    Private Sub cmbAno_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAno.SelectedValueChanged
        ' Changing the year drops the loaded months and the grid, because they belong to the
        ' previous start period.
        If cmbAno.SelectedItem Is Nothing Or Inicio = True Then Exit Sub

        If CInt(cmbAno.Tag) = CInt(cmbAno.SelectedValue) Then Exit Sub

        cmbAno.Tag = CInt(cmbAno.SelectedValue)
        DGMeses.Clear()
        _Ldto = New List(Of DTOHExtraRetroativoMes)
        ' Inicio is raised while the month combo is rebuilt, so clearing and refilling it cannot
        ' trigger a fetch. Its Tag is reset to 1000, so the same month number in the new year
        ' still loads.
        Inicio = True
        PreencheComboMeses()
        Inicio = False
    End Sub

    ''' <summary>
    ''' RowIndex -1 is the header row. Only the view column opens the detail dialog.
    ''' </summary>
    Private Sub DGMeses_CellClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGMeses.CellClick
        If e.RowIndex <> -1 Then
            Select Case e.ColumnIndex
                Case dgtVer.Index
                    Dim _DTOHistRetro As DTOHExtraRetroativoMes = CType(DGMeses.Rows(e.RowIndex).Tag, DTOHExtraRetroativoMes)
                    Dim JFaltasProc As New JDetalheHExtraRetro

                    ' The handler captures the clicked row index and updates only that row's tag,
                    ' hours and amount before re-totalling.
                    AddHandler JFaltasProc.DadosAlterados, Sub(dtoAtualizado As DTOHExtraRetroativoMes)

                                                               Dim DGMesRow As Gizmox.WebGUI.Forms.DataGridViewRow = DGMeses.Rows(e.RowIndex)
                                                               DGMesRow.Tag = dtoAtualizado
                                                               DGMesRow.Cells(dgtNumHoras.Name).Value = dtoAtualizado._NumHoras
                                                               DGMesRow.Cells(dgtRetroativo.Name).Value = dtoAtualizado._ValorRetroativo
                                                               CalculaTotalRetroativo()
                                                           End Sub

                    ' The dialog gets the same rates and coefficients used for pricing, so its
                    ' recalculation matches CalculaRetroativosLista. The lock flag is passed on
                    ' too.
                    JFaltasProc.PopulateForm(_DTOHistRetro, _ValorHoraL, _ValorHoraNL, _Coef1_D, _Coef2_D, _Coef1_N, _Coef2_N,
                                             _Coef1_DR, _Coef2_DR, _Coef1_NR, _Coef2_NR, _BloqueiJanela)

                    JFaltasProc.ShowDialog()
            End Select
        End If
    End Sub

#End Region

End Class
