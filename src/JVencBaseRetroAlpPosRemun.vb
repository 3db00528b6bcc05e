' Edits the monthly retroactive amounts owed for a change in a person's pay position, either for
' the current processing year or, when the previous-years flag is set, for earlier years. A caller
' must call PopulateForm first: it stores the context in fields, fills the year combo, and then
' either restores a saved list into the grid or preselects a start year and month. Choosing a
' start month asks the vencimentos service for freshly computed rows, which are held in _Ldto and
' drawn by PreencheGridRetroativos. Manual rows come from a child dialog and can be flagged for
' deletion. Saving writes the start year, start month, IRS month count and row list back onto the
' shared DTOVencRubricaPrincipal and raises AlterouDados.
#Region "IMPORTS"
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports System.Drawing

#End Region

Public Class JVencBaseRetroAlpPosRemun

#Region "EVENTOS"

    ''' <summary>
    ''' Raised only by the save button, after the window is closed. In previous-years mode the value
    ''' is the shown grid total; otherwise it is the retroactive value of the row whose month equals
    ''' the application month, or 0 if no row matches.
    ''' </summary>
    Public Event AlterouDados(ByVal ValorTotalRetroativo As Double)

#End Region

#Region "VARIÁVEIS"

    Private _FKPessoal As Integer = 0
    Private _AnoVencimento As Integer = 0
    Private _MesVencimento As Integer = 0
    Private _VencBase As Double = 0
    Private _IndiceAtual As Integer = 0
    Private _DTVencRP As DTOVencRubricaPrincipal = Nothing
    ''' <summary>
    ''' When True, the delete column ignores clicks and PopulateForm disables the combos, makes the
    ''' grid read-only and hides the editing buttons.
    ''' </summary>
    Private _BloqueiJanela As Boolean = False
    ''' <summary>
    ''' Guard flag: while True, both combo SelectedValueChanged handlers return at once, so filling
    ''' and selecting values from code does not trigger a service recalculation.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Working row list. Rows flagged _ApagarRegisto stay in it so the save can pass them on, but
    ''' the grid skips them. PopulateForm replaces it with the caller's list object, so additions
    ''' and flags act on that same list.
    ''' </summary>
    Private _Ldto As New List(Of DTOVencBaseRetroativoAltPosRemun)
    Private sVenc As New InovarServices.Pessoal.VencimentosServiceNew2
    Private _ImagemGridApagar As AssemblyResourceHandle = Nothing
    ''' <summary>
    ''' Switches between previous-years mode, where years and months come from the service and the
    ''' AA fields are used, and current-year mode, which offers only the processing year and months
    ''' from the application month up to the month before processing.
    ''' </summary>
    Private _AnosAnteriores As Boolean = False
    Private _MesAplicarRetroativoAno As Integer = 0
    ''' <summary>
    ''' Chooses which AA fields on _DTVencRP are read and written: the base-salary set or the
    ''' AltPosRemun set. It also decides which IRS month count is shown and saved, in either mode.
    ''' </summary>
    Private _RetroativoVencBaseAA As Boolean = False
    Private _ValorFixoJaAplicado As Double = 0
    Private _DescontaSS As Boolean = False
    Private _Docente As Boolean = False

#End Region

#Region "PROPRIEDADES"

#End Region

#Region "MÉTODOS PRIVADOS"

    ''' <summary>
    ''' Builds an ID/Valor table of years and binds it to cmbAno with no selection. In
    ''' previous-years mode the years come from the service; otherwise only the processing year is
    ''' offered. The saved start year is added when missing, so an existing record can still be
    ''' shown. Setting Tag to 1000 makes the next selection compare against that value rather than
    ''' against a previously chosen year.
    ''' </summary>
    Private Sub PreencheComboAno()
        Me.Cursor = Cursors.WaitCursor
        Dim DTAno As New Data.DataTable
        DTAno.Columns.Add("ID", GetType(Integer))
        DTAno.Columns.Add("Valor", GetType(String))
        DTAno.AcceptChanges()

        Dim L_Anos As New List(Of Integer)

        ' Carrega os anos com vencimentos processados
        If _AnosAnteriores Then
            L_Anos = sVenc.GetAnosVencimentosProcessados(UserHelper.IDDaEscola, _FKPessoal, _AnoVencimento)
        Else
            L_Anos.Add(_AnoVencimento)
        End If

        If _DTVencRP IsNot Nothing Then
            If _AnosAnteriores Then
                ' Se já existia registo de retroativo anterior adiciona o ano (para podermos abrir o form apenas para consulta)
                If _DTVencRP._AnoInicioRetroativoAltPosRemunAA > 0 AndAlso Not L_Anos.Contains(_DTVencRP._AnoInicioRetroativoAltPosRemunAA) Then
                    L_Anos.Add(_DTVencRP._AnoInicioRetroativoAltPosRemunAA)
                End If
            Else
                ' Se já existia registo de retroativo anterior adiciona o ano (para podermos abrir o form apenas para consulta)
                If _DTVencRP._AnoInicioRetroativoAltPosRemun > 0 AndAlso Not L_Anos.Contains(_DTVencRP._AnoInicioRetroativoAltPosRemun) Then
                    L_Anos.Add(_DTVencRP._AnoInicioRetroativoAltPosRemun)
                End If
            End If

        End If

        ' Newest year first. ID and Valor both hold the year, so SelectedValue is the year itself.
        For Each pAno In L_Anos.OrderByDescending(Function(x) x)
            DTAno.Rows.Add(pAno, pAno)
        Next
        DTAno.AcceptChanges()
        Me.cmbAno.Tag = 1000
        Gui.FillCombo(Me.cmbAno, DTAno, "Valor", "ID")
        Me.cmbAno.SelectedItem = Nothing
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears cmbMes and refills it only when a year is selected. In current-year mode the months
    ''' run from the given start to _MesVencimento - 1; for example, start 3 with processing month 7
    ''' gives months 3 to 6, and a start at or past the processing month gives an empty list. The
    ''' saved start month is added when missing.
    ''' </summary>
    Private Sub PreencheComboMeses(ByVal MesAplicarRetroativoAno As Integer)
        Me.cmbMes.DataSource = Nothing
        Me.cmbMes.Items.Clear()
        If Me.cmbAno.SelectedItem IsNot Nothing Then
            Me.Cursor = Cursors.WaitCursor
            Dim Ano As Integer = CInt(Me.cmbAno.SelectedValue)

            Dim DTMes As New Data.DataTable
            DTMes.Columns.Add("ID", GetType(Integer))
            DTMes.Columns.Add("Valor", GetType(String))
            DTMes.AcceptChanges()

            Dim L_Meses As New Dictionary(Of Integer, String)

            ' Carrega os meses com vencimentos processados
            If _AnosAnteriores Then
                ' In this mode the MesAplicarRetroativoAno argument does not limit the list; the
                ' months come from the service for the selected year.
                L_Meses = sVenc.GetMesesVencimentosProcessadosDoAno(UserHelper.IDDaEscola, _FKPessoal, Ano)
            Else
                For x As Integer = MesAplicarRetroativoAno To _MesVencimento - 1
                    L_Meses.Add(x, Utils.DaNomeMes(x, False))
                Next
            End If

            If _DTVencRP IsNot Nothing Then
                If _AnosAnteriores Then
                    ' Se já existia registo de retroativo anterior adiciona o mês (para podermos abrir o form apenas para consulta)
                    If _DTVencRP._MesInicioRetroativoAltPosRemunAA > 0 AndAlso Not L_Meses.ContainsKey(_DTVencRP._MesInicioRetroativoAltPosRemunAA) Then
                        L_Meses.Add(_DTVencRP._MesInicioRetroativoAltPosRemunAA, Utils.DaNomeMes(_DTVencRP._MesInicioRetroativoAltPosRemunAA, False))
                    End If
                Else
                    ' Se já existia registo de retroativo anterior adiciona o mês (para podermos abrir o form apenas para consulta)
                    If _DTVencRP._MesInicioRetroativoAltPosRemun > 0 AndAlso Not L_Meses.ContainsKey(_DTVencRP._MesInicioRetroativoAltPosRemun) Then
                        L_Meses.Add(_DTVencRP._MesInicioRetroativoAltPosRemun, Utils.DaNomeMes(_DTVencRP._MesInicioRetroativoAltPosRemun, False))
                    End If
                End If
            End If

            For Each Mes In L_Meses.Keys
                DTMes.Rows.Add(Mes, L_Meses.Item(Mes))
            Next
            DTMes.AcceptChanges()

            Me.cmbMes.Tag = 1000
            Gui.FillCombo(Me.cmbMes, DTMes, "Valor", "ID")
            Me.cmbMes.SelectedItem = Nothing
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Redraws DGMeses from the list ordered by year and then month, skipping flagged rows, and
    ''' shows their sum. Each row's Tag holds its DTO, so later edits and deletes act on that same
    ''' object. Only manual rows get the delete icon. Rows with strike absences, a change of social
    ''' protection subsystem or incomplete hours get a red retroactive cell, with the reasons in its
    ''' tooltip.
    ''' </summary>
    Private Sub PreencheGridRetroativos(ByVal Ldto As List(Of DTOVencBaseRetroativoAltPosRemun))
        Me.Cursor = Cursors.WaitCursor
        Me.DGMeses.Clear()

        Dim SomaTotal As Double = 0
        Dim ImagemApagar As AssemblyResourceHandle = Nothing

        For Each pDto In Ldto.OrderBy(Function(x) x._AnoRetroativo).ThenBy(Function(x) x._MesRetroativo)
            If Not pDto._ApagarRegisto Then
                SomaTotal += pDto._ValorRetroativo

                If pDto._RegistoManual Then
                    ImagemApagar = _ImagemGridApagar
                Else
                    ImagemApagar = Nothing
                End If

                DGMeses.Rows.Add(pDto._AnoRetroativo, pDto._NomeMesRetroativo, pDto._IndiceMesRetroativo, pDto._VencRecebidoMesRetroativo, pDto._VencBaseAtual,
                                  pDto._NumeroDiasVenc, pDto._ValorRetroativo, ImagemApagar)

                Dim pRW As DataGridViewRow = Me.DGMeses.LastRow()
                pRW.Tag = pDto
                Dim L_TipoFALTA = New List(Of String)
                If pDto._NumDiasGreve <> 0 OrElse pDto._NumTemposHorasGreve <> 0 Then
                    L_TipoFALTA.Add("Existem faltas por greve neste mês.")
                End If

                If pDto._MudouSSCGA Then
                    L_TipoFALTA.Add("Efetuou desconto para um subsistema de proteção social diferente do atual.")
                End If

                If pDto._HorarioIncompleto Then
                    L_TipoFALTA.Add("Abonado em horário incompleto.")
                End If

                If L_TipoFALTA.Count > 0 Then
                    pRW.Cells(Me.dgtRetroativo.Name).Style.ForeColor = Color.Red
                    pRW.Cells(Me.dgtRetroativo.Name).ToolTipText = String.Join(vbNewLine, L_TipoFALTA)
                End If

            End If
        Next

        ' Rounded to 2 decimals by the shared utility service before formatting.
        Me.txtValorTotal.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(SomaTotal, 2))

        If _AnosAnteriores Then
            ' In previous-years mode the visible row count overwrites the IRS month count on every
            ' redraw. On load, PopulateForm sets the saved count afterwards, so the saved count
            ' wins.
            Me.txtNumMesesIRSAA.Text = Me.DGMeses.Rows.Count
        End If

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "MÉTODOS PUBLICOS"

    ''' <summary>
    ''' Stores every argument and fills the year combo. With a non-empty list, it selects the saved
    ''' start year and month for the active mode while Inicio is still True, so no recalculation
    ''' happens, then locks both combos and draws the list. With an empty list in unlocked
    ''' current-year mode, it clears Inicio first. Selecting the processing year then rebuilds the
    ''' months, and selecting the application month loads the computed rows through the two
    ''' handlers.
    ''' </summary>
    Public Sub PopulateForm(ByVal DTVencRP As DTOVencRubricaPrincipal,
                            ByVal Ldto As List(Of DTOVencBaseRetroativoAltPosRemun),
                            ByVal FKPessoal As Integer,
                            ByVal AnoVenc As Integer,
                            ByVal MesVenc As Integer,
                            ByVal VencBase As Double,
                            ByVal AnosAnteriores As Boolean,
                            ByVal MesAplicarRetroativoAno As Integer,
                            ByVal JanelaBloqueada As Boolean,
                            ByVal IndiceAtual As Integer,
                            ByVal RetroativoVencBaseAA As Boolean,
                            ByVal DescontaSS As Boolean,
                            ByVal ValorFixoJaAplicado As Double,
                            ByVal Docente As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Me.txtNumMesesIRSAA.Validator = Utils.PositiveInteger

        _FKPessoal = FKPessoal
        _AnoVencimento = AnoVenc
        _MesVencimento = MesVenc
        _VencBase = VencBase
        _IndiceAtual = IndiceAtual
        _DTVencRP = DTVencRP
        _AnosAnteriores = AnosAnteriores
        _MesAplicarRetroativoAno = MesAplicarRetroativoAno
        _RetroativoVencBaseAA = RetroativoVencBaseAA
        _Ldto = Ldto
        _DescontaSS = DescontaSS
        _ValorFixoJaAplicado = ValorFixoJaAplicado
        _Docente = Docente
        _BloqueiJanela = JanelaBloqueada

        _ImagemGridApagar = MyResources.GetIcon(MyResourcesIcons.delete)

        Inicio = True

        If AnosAnteriores Then
            Me.Text = "RETROATIVOS ANOS ANTERIORES"
        End If
        PreencheComboAno()

        If _Ldto IsNot Nothing AndAlso _Ldto.Count > 0 Then
            If _AnosAnteriores Then
                If _RetroativoVencBaseAA Then
                    ' In previous-years mode, _RetroativoVencBaseAA decides whether the
                    ' base-salary AA start or the AltPosRemun AA start is selected.
                    Me.cmbAno.SelectedValue = _DTVencRP._AnoInicioRetroativoAA
                Else
                    Me.cmbAno.SelectedValue = _DTVencRP._AnoInicioRetroativoAltPosRemunAA
                End If
            Else
                Me.cmbAno.SelectedValue = _DTVencRP._AnoInicioRetroativoAltPosRemun
            End If

            ' The extra month added to the list comes from the AltPosRemun fields in both AA
            ' cases, even when the base-salary AA month is selected below. In current-year mode
            ' this argument is also the start of the generated range.
            PreencheComboMeses(If(_AnosAnteriores, _DTVencRP._MesInicioRetroativoAltPosRemunAA, _DTVencRP._MesInicioRetroativoAltPosRemun))
            If _AnosAnteriores Then
                If _RetroativoVencBaseAA Then
                    Me.cmbMes.SelectedValue = _DTVencRP._MesInicioRetroativoAA
                Else
                    Me.cmbMes.SelectedValue = _DTVencRP._MesInicioRetroativoAltPosRemunAA
                End If
            Else
                Me.cmbMes.SelectedValue = _DTVencRP._MesInicioRetroativoAltPosRemun
            End If

            ' Locked while a saved list exists; ApagaRetroativos unlocks them.
            Me.cmbAno.Enabled = False
            Me.cmbMes.Enabled = False
            PreencheGridRetroativos(_Ldto)
        Else
            ' In previous-years or locked mode with no saved rows, nothing is preselected, so the
            ' user must pick the year and month.
            If Not JanelaBloqueada AndAlso Not _AnosAnteriores Then
                Inicio = False
                Me.cmbAno.SelectedValue = _AnoVencimento
                Me.cmbMes.SelectedValue = _MesAplicarRetroativoAno
            End If
        End If

        If _RetroativoVencBaseAA Then
            ' Set after the grid is drawn, so the saved count replaces the row count written by
            ' PreencheGridRetroativos.
            Me.txtNumMesesIRSAA.Text = DTVencRP._NumeroMesesIRSAA
        Else
            Me.txtNumMesesIRSAA.Text = DTVencRP._NumeroMesesIRSAltPosAA
        End If
        ' The IRS month count is visible only in previous-years mode for processing years before
        ' 2025, but it is still filled and saved in every case.
        Me.lblMesesIRS.Visible = _AnosAnteriores AndAlso AnoVenc < 2025
        Me.txtNumMesesIRSAA.Visible = _AnosAnteriores AndAlso AnoVenc < 2025

        Inicio = False

        If JanelaBloqueada Then
            ' Não deixa retroativar
            Me.cmbAno.Enabled = False
            Me.cmbMes.Enabled = False
            Me.DGMeses.ReadOnly = True
            Me.btNovo.Visible = False
            Me.btApagarRetroativos.Visible = False
            Me.CmdGravar.Visible = False
        End If

        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "EVENTOS CONTROLOS"

    ''' <summary>
    ''' Resolves the start year from the combo, falling back to the earliest year in _Ldto. The
    ''' start month falls back to the earliest month of that year. If either is still 0, a warning
    ''' is shown and nothing is saved. For example, with no combo selection and rows 2023-11,
    ''' 2024-02 and 2023-05, the start is year 2023, month 5.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim AnoInicioRetroativo As Integer = 0
        Dim AnoMesRetroativosResult As Integer = 0
        Dim ValorTotalRetroativoMesAplicacao As Double = 0

        If Me.cmbAno.SelectedItem IsNot Nothing Then
            AnoInicioRetroativo = CInt(Me.cmbAno.SelectedValue)
        End If
        If AnoInicioRetroativo = 0 Then
            If _Ldto IsNot Nothing AndAlso _Ldto.Count > 0 Then
                AnoInicioRetroativo = _Ldto.Select(Function(x) x._AnoRetroativo).ToList().OrderBy(Function(x) x).FirstOrDefault()
            End If
        End If
        If AnoInicioRetroativo = 0 Then
            MyMsg.W("Ano de início do retroativo inválido")
            Exit Sub
        End If

        If Me.cmbMes.SelectedItem IsNot Nothing Then
            AnoMesRetroativosResult = CInt(Me.cmbMes.SelectedValue)
        End If
        If AnoMesRetroativosResult = 0 Then
            If _Ldto IsNot Nothing AndAlso _Ldto.Count > 0 AndAlso _Ldto.Exists(Function(x) x._AnoRetroativo = AnoInicioRetroativo) Then
                AnoMesRetroativosResult = _Ldto.Where(Function(x) x._AnoRetroativo = AnoInicioRetroativo).Select(Function(x) x._MesRetroativo).ToList().OrderBy(Function(x) x).FirstOrDefault()
            End If
        End If
        If AnoMesRetroativosResult = 0 Then
            MyMsg.W("Mês de início do retroativo inválido")
            Exit Sub
        End If

        If IsNumeric(Me.txtValorTotal.Text) AndAlso _AnosAnteriores Then
            ValorTotalRetroativoMesAplicacao = CDbl(Me.txtValorTotal.Text)
        End If

        ' The saved list starts with the flagged rows, which the grid omits, so they reach the
        ' caller still flagged. Every visible row is appended after them.
        Dim Ldto As New List(Of DTOVencBaseRetroativoAltPosRemun)

        If _Ldto IsNot Nothing Then
            Ldto = _Ldto.Where(Function(x) x._ApagarRegisto).ToList()
        End If

        ' Each row's Tag DTO takes the cell value, or 0 if it is not numeric. A changed value also
        ' sets _AlteracaoManual. In current-year mode the row whose month equals the application
        ' month supplies the event value; if several rows match, the last one in grid order wins.
        For Each pRow As DataGridViewRow In Me.DGMeses.Rows
            Dim ValRegisto As Double = 0
            If IsNumeric(pRow.Cells(Me.dgtRetroativo.Name).Value) Then
                ValRegisto = CDbl(pRow.Cells(Me.dgtRetroativo.Name).Value)
            End If
            Dim pDto As DTOVencBaseRetroativoAltPosRemun = pRow.Tag
            If pDto._ValorRetroativo <> ValRegisto Then
                pDto._AlteracaoManual = True
            End If
            If Not _AnosAnteriores AndAlso pDto._MesRetroativo = _MesAplicarRetroativoAno Then
                ValorTotalRetroativoMesAplicacao = ValRegisto
            End If
            pDto._ValorRetroativo = ValRegisto
            Ldto.Add(pDto)
        Next

        ' Non-numeric text saves as 0. Which IRS field receives it depends only on
        ' _RetroativoVencBaseAA, not on the mode.
        Dim NMesesIRS As Integer = 0
        If IsNumeric(Me.txtNumMesesIRSAA.Text) Then
            NMesesIRS = CInt(Me.txtNumMesesIRSAA.Text)
        End If

        If _RetroativoVencBaseAA Then
            _DTVencRP._NumeroMesesIRSAA = NMesesIRS
        Else
            _DTVencRP._NumeroMesesIRSAltPosAA = NMesesIRS
        End If
        If _AnosAnteriores Then
            If _RetroativoVencBaseAA Then
                _DTVencRP._AnoInicioRetroativoAA = AnoInicioRetroativo
                _DTVencRP._MesInicioRetroativoAA = AnoMesRetroativosResult
                _DTVencRP._LRetroativosVencBaseAA = Ldto
            Else
                _DTVencRP._AnoInicioRetroativoAltPosRemunAA = AnoInicioRetroativo
                _DTVencRP._MesInicioRetroativoAltPosRemunAA = AnoMesRetroativosResult
                _DTVencRP._LRetroativosAltPosRemunAA = Ldto
            End If
        Else
            _DTVencRP._AnoInicioRetroativoAltPosRemun = AnoInicioRetroativo
            _DTVencRP._MesInicioRetroativoAltPosRemun = AnoMesRetroativosResult
            _DTVencRP._LRetroativosAltPosRemun = Ldto
        End If

        ' Closing and disposing come before the event, so handlers receive only the value and the
        ' already updated _DTVencRP, not this form's controls.
        Me.Close()
        Me.Dispose()

        RaiseEvent AlterouDados(ValorTotalRetroativoMesAplicacao)
    End Sub

    ''' <summary>
    ''' Sums the numeric retroactive cells of the visible rows, ignoring other text, and shows the
    ''' total rounded to 2 decimals. The DTOs themselves are only updated on save.
    ''' </summary>
    Private Sub CalculaTotalRetroativo()
        Dim SomaTotal As Double = 0

        For Each pRW As DataGridViewRow In Me.DGMeses.Rows
            If IsNumeric(pRW.Cells(Me.dgtRetroativo.Name).Value) Then
                SomaTotal += CDbl(pRW.Cells(Me.dgtRetroativo.Name).Value)
            End If
        Next

        Me.txtValorTotal.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(SomaTotal, 2))
    End Sub

    ''' <summary>
    ''' Recomputes the rows when a different month is chosen for a selected year, unless Inicio is
    ''' set. The Tag comparison stops a repeat selection of the same month from calling the service
    ''' again. The service result replaces _Ldto, which drops any manual rows and deletion flags it
    ''' held.
    ''' </summary>
    Private Sub cmbMesInicioCalculo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If cmbMes.SelectedItem Is Nothing Or Inicio Then Exit Sub
        If cmbAno.SelectedItem Is Nothing Then Exit Sub

        If CInt(Me.cmbMes.Tag) <> CInt(Me.cmbMes.SelectedValue) Then
            Me.Cursor = Cursors.WaitCursor
            Me.cmbMes.Tag = CInt(Me.cmbMes.SelectedValue)
            ' The span is 12 in previous-years mode, otherwise the months before processing; for
            ' example, processing month 7 gives 6.
            Dim TempoParaCalcular As Integer = 12
            If Not _AnosAnteriores Then
                TempoParaCalcular = _MesVencimento - 1
            End If

            _Ldto = sVenc.GetValoresRetroAlteracaoPosRemun_RubricaPrincipal(0, UserHelper.IDDaEscola, _FKPessoal, CInt(Me.cmbAno.SelectedValue),
                                                                            CInt(Me.cmbMes.SelectedValue), TempoParaCalcular, _AnoVencimento, _IndiceAtual, _VencBase,
                                                                            _AnosAnteriores, _MesVencimento, False, _DescontaSS, _ValorFixoJaAplicado, _Docente)
            PreencheGridRetroativos(_Ldto)

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' On a new year, clears the grid and rebuilds the month list with Inicio set, so the rebuild
    ''' does not recompute. _Ldto keeps its previous rows until a month is chosen.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If cmbAno.SelectedItem Is Nothing Or Inicio Then Exit Sub
        If CInt(Me.cmbAno.Tag) <> CInt(Me.cmbAno.SelectedValue) Then
            Me.cmbAno.Tag = CInt(Me.cmbAno.SelectedValue)
            Me.DGMeses.Clear()
            Inicio = True
            PreencheComboMeses(_MesAplicarRetroativoAno)
            Inicio = False
        End If
    End Sub

    ''' <summary>
    ''' Only manual rows can be deleted, after a yes/no confirmation, and never when the window is
    ''' locked.
    ''' </summary>
    Private Sub DGMeses_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGMeses.CellClick
        If e.RowIndex <> -1 Then
            If Not _BloqueiJanela Then
                If e.ColumnIndex = Me.dgtApagar.Index Then
                    Dim pDto As DTOVencBaseRetroativoAltPosRemun = Me.DGMeses.Rows(e.RowIndex).Tag
                    If pDto._RegistoManual Then
                        MyMsg.YN("Apagar registo?", Sub() Me.ApagaRegisto(pDto))
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' After the retroactive cell of an editable row is validated, a numeric value is rewritten
    ''' through Utils.CDoublePontosParaVirgula and the total is refreshed.
    ''' </summary>
    Private Sub DGMeses_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DGMeses.CellValidated
        If e.RowIndex <> -1 Then
            If Not DGMeses.Rows(e.RowIndex).ReadOnly Then
                Dim pRW As DataGridViewRow = DGMeses.Rows(e.RowIndex)
                If e.ColumnIndex = Me.dgtRetroativo.Index Then
                    If IsNumeric(pRW.Cells(Me.dgtRetroativo.Name).Value) Then
                        pRW.Cells(Me.dgtRetroativo.Name).Value = Utils.CDoublePontosParaVirgula(CStr(pRW.Cells(Me.dgtRetroativo.Name).Value))
                    End If

                    CalculaTotalRetroativo()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the child dialog that builds one manual row; its CriouLinha event hands the new DTO to
    ''' CriouNovoRegisto.
    ''' </summary>
    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Dim JAddPeriodoAlteracao As New JLinhaVencBaseRetroAltPos
        AddHandler JAddPeriodoAlteracao.CriouLinha, AddressOf CriouNovoRegisto
        JAddPeriodoAlteracao.PopulateForm(_AnoVencimento, _VencBase, _AnosAnteriores)
        JAddPeriodoAlteracao.ShowDialog()
    End Sub

    ''' <summary>
    ''' Expects _Ldto to exist, which holds after a month recalculation or a load with a list. The
    ''' new row then appears in the sorted redraw.
    ''' </summary>
    Private Sub CriouNovoRegisto(ByVal dto As DTOVencBaseRetroativoAltPosRemun)
        _Ldto.Add(dto)
        PreencheGridRetroativos(_Ldto)
    End Sub

    ''' <summary>
    ''' Rows with a zero _PKVencBaseRetroativoAA are removed outright. Other rows are only flagged,
    ''' so the save passes them on while the grid hides them.
    ''' </summary>
    Private Sub ApagaRegisto(ByVal dto As DTOVencBaseRetroativoAltPosRemun)
        If dto._PKVencBaseRetroativoAA = 0 Then
            _Ldto.Remove(dto)
        Else
            dto._ApagarRegisto = True
        End If
        PreencheGridRetroativos(_Ldto)
    End Sub

    ''' <summary>
    ''' Flags every row, which empties the grid and zeroes the total, and unlocks both combos so a
    ''' new start can be chosen. The rows are passed on flagged when CmdGravar_Click saves.
    ''' </summary>
    Private Sub ApagaRetroativos()
        If _Ldto IsNot Nothing Then
            Me.Cursor = Cursors.WaitCursor
            For Each pDto In _Ldto
                pDto._ApagarRegisto = True
            Next

            Call PreencheGridRetroativos(_Ldto)
            Me.cmbAno.Enabled = True
            Me.cmbMes.Enabled = True

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Runs ApagaRetroativos only after the user confirms.
    ''' </summary>
    Private Sub btApagarRetroativos_Click(sender As Object, e As EventArgs) Handles btApagarRetroativos.Click
        MyMsg.YN("Apagar lista de retroativos?", AddressOf ApagaRetroativos)
    End Sub

#End Region

End Class
