' Shows the social security file for a chosen school year and month, with its lines and a summary
' of contributions by rate that is checked against the payroll totals. Changing the year clears
' the records and reloads the months. Changing the month calls PreencheSS, which sets the lock
' state and button visibility, loads FichSS, fills the file grid and log, and then calls
' PreencheGridTaxasSS for the totals. Each combo keeps the last value it handled in its Tag,
' starting at -1000. A handler acts only when the new selection differs from that Tag.
' Recalculating deletes the stored file after a yes/no confirmation, reloads the period and
' deletes the month's SS notes.
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOs.SS
Imports InovarServices.Entidades
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports System.Web

Partial Class MenuSS
    Inherits UserControlBase
    Implements IConfigureAccess

#Region "INTERFACE"
#End Region

#Region "AUXILIARES PRIVADOS"

    ''' <summary>
    ''' Fills the rate grid and the FF total, discount, employer and difference boxes for the
    ''' period. It reads the filter combos first and does nothing while any filter is set, so the
    ''' totals always describe the unfiltered file.
    ''' </summary>
    Private Sub PreencheGridTaxasSS(ano As Integer, Mes As Integer)
        Dim FilterID_FF As Integer = 0
        Dim FilterID_Taxa As Integer = 0
        Dim FilterID_Nome As Integer = 0

        Dim FilterNatureza As String = ""

        'guardar o filtro
        If Not cmbFF.SelectedItem Is Nothing Then FilterID_FF = CInt(cmbFF.SelectedValue)
        If Not cmbTaxa.SelectedItem Is Nothing Then FilterID_Taxa = CInt(cmbTaxa.SelectedValue)
        If Not cmbNome.SelectedItem Is Nothing Then FilterID_Nome = CInt(cmbNome.SelectedValue)
        If Not cmbNatureza.SelectedItem Is Nothing Then FilterNatureza = CStr(cmbNatureza.SelectedValue)

        'Se nao tenho filtros activos sobre valores individuais, posso mostrar os totais. Caso contrário, não!
        If FilterID_FF <> 0 Or FilterID_Taxa <> 0 Or FilterID_Nome <> 0 Or FilterNatureza <> "" Then
            Exit Sub
        End If

        ' The FF 123 code depends on the month as well as the year, while the 111 and 242 codes
        ' come from the year alone.
        lblFF111.Text = "FF " & GLOBAL_.FFService.GetFF_111(ano, "")
        lblFF123.Text = "FF " & GLOBAL_.FFService.GetFF_123(ano, Mes, "")
        lbFF242.Text = "FF " & UtilVencimentosService.GetFF242(ano)

        DGTaxaSS.Clear()

        Dim auxDic2 As New Dictionary(Of String, List(Of Double))

        Dim valoresSSTotal As Double = 0


        ' The button is hidden up front and shown again only at the end, when the difference is
        ' not zero and the period has no payment yet.
        btCorrigirDiferenca.Visible = False

        ' Entries 0, 1 and 2 are keyed by the text of the FF 111, 123 and 242 codes, and the first
        ' value of each is that FF's total. Entry 3 maps each rate key to its list of base
        ' amounts. The year and month come from the combos, which hold the same values PreencheSS
        ' passes in.
        Dim lstToReturn = ServicoSS.GetDicionariosValoresGridTaxasSS_Ficheiro(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), FichSS.FicheiroSS_Valores, FilterID_FF)
        Dim val111 As Double = 0.0
        Dim val123 As Double = 0.0
        Dim val242 As Double = 0.0

        Dim auxValor242 As Double = 0.0

        val111 = lstToReturn(0)(CStr(GLOBAL_.FFService.GetFF_111(ano, "")))(0)
        val123 = lstToReturn(1)(CStr(GLOBAL_.FFService.GetFF_123(ano, Mes, "")))(0)
        val242 = lstToReturn(2)(CStr(UtilVencimentosService.GetFF242(CInt(cmbAno.SelectedValue))))(0)
        auxDic2 = lstToReturn(3)

        ' For each rate the bases are summed, multiplied by the percentage in Item1 and rounded to
        ' 2 places. For example, bases 1000 and 500 at 23.75 give 1500 × 0.2375 = 356.25. Only
        ' rates with a nonzero amount get a grid row, labelled with Item2. valoresSSTotal and
        ' auxValor242 end up with the same sum, because zero amounts add nothing to either.
        For Each key In auxDic2.Keys
            Dim AuxVal As Double = 0.0
            Dim ValorTotalTaxa As Double = 0.0
            For i = 0 To auxDic2(key).Count - 1
                AuxVal = AuxVal + auxDic2(key)(i)

            Next
            Dim TupleValorTaxa = ServicoSS.GetValorTaxaDoubleGridTaxasSS(key)
            ValorTotalTaxa = GLOBAL_.UtilService.Arredonda(AuxVal * (TupleValorTaxa.Item1 / 100), 2)
            valoresSSTotal = valoresSSTotal + ValorTotalTaxa

            If ValorTotalTaxa <> 0 Then
                auxValor242 = auxValor242 + ValorTotalTaxa

                Dim auxOut As String = TupleValorTaxa.Item2
                DGTaxaSS.Rows.Add(auxOut, GLOBAL_.UtilService.Arredonda(AuxVal, 2), ValorTotalTaxa)
            End If
        Next

        ' The amount to pay is the grid total, not the sum of the per-FF totals read from the
        ' file.
        txtTotalAPagar.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(auxValor242, 2))

        ' When the rounded FF 111+123+242 sum differs from the rate total, the whole gap is moved
        ' onto FF 111 so that the three boxes add up to the grid total. For example, 100.00 +
        ' 50.00 + 25.01 = 175.01 against 175.00 turns FF 111 into 99.99. Both branches amount to
        ' val111 += valoresSSTotal − sum.
        If FilterID_FF = 0 Then
            Dim ValoresFolhas111_123_242 As Double = GLOBAL_.UtilService.Arredonda(val111 + val123 + val242, 2)
            If ValoresFolhas111_123_242 <> GLOBAL_.UtilService.Arredonda(valoresSSTotal, 2) Then
                If ValoresFolhas111_123_242 > valoresSSTotal Then
                    val111 = val111 - (ValoresFolhas111_123_242 - valoresSSTotal)
                Else
                    val111 = val111 + (valoresSSTotal - ValoresFolhas111_123_242)
                End If
            End If
        End If

        txtValorTotal111.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(val111, 2))
        txtValorTotal123.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(val123, 2))
        txtValorTotal242.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(val242, 2))

        ' This total uses the adjusted val111, so it matches the rate total whenever the
        ' adjustment ran.
        txtValorTotal.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(val111 + val123 + val242, 2))

        Dim DescontosTotal111 As Double = 0
        Dim DescontosTotal123 As Double = 0
        Dim DescontosTotal242 As Double = 0


        ' Negative filter values stand for grouped FF types: -1 covers 111 and 242, -2 covers 111
        ' and 123, and -3 covers 123 and 242. A value equal to one FF code fetches only that FF's
        ' discounts. Any other value, 0 included, fetches the discounts for all three.
        Select Case FilterID_FF
            Case -1  'Tipo 1 (111)
                DescontosTotal111 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, GLOBAL_.FFService.GetFF_111(ano, ""), _IDDescontoSS)


                DescontosTotal242 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, UtilVencimentosService.GetFF242(ano), _IDDescontoSS)


            Case -2     'Tipo 2  (111  e 123)

                DescontosTotal111 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, GLOBAL_.FFService.GetFF_111(ano, ""), _IDDescontoSS)

                DescontosTotal123 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, GLOBAL_.FFService.GetFF_123(ano, Mes, ""), _IDDescontoSS)
            Case -3         'Tipo 3  (123 e 242)
                DescontosTotal123 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, GLOBAL_.FFService.GetFF_123(ano, Mes, ""), _IDDescontoSS)


                DescontosTotal242 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, UtilVencimentosService.GetFF242(ano), _IDDescontoSS)
            Case Else
                If FilterID_FF = GLOBAL_.FFService.GetFF_111(ano, "") Then
                    DescontosTotal111 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, GLOBAL_.FFService.GetFF_111(ano, ""), _IDDescontoSS)
                ElseIf FilterID_FF = UtilVencimentosService.GetFF242(ano) Then
                    DescontosTotal242 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, UtilVencimentosService.GetFF242(ano), _IDDescontoSS)
                ElseIf FilterID_FF = GLOBAL_.FFService.GetFF_123(ano, Mes, "") Then
                    DescontosTotal123 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, GLOBAL_.FFService.GetFF_123(ano, Mes, ""), _IDDescontoSS)
                Else
                    DescontosTotal111 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, GLOBAL_.FFService.GetFF_111(ano, ""), _IDDescontoSS)

                    DescontosTotal123 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, GLOBAL_.FFService.GetFF_123(ano, Mes, ""), _IDDescontoSS)

                    DescontosTotal242 = ServicoSS.DaValorTotalDescontosSS(UserHelper.IDDaEscola, ano, Mes, UtilVencimentosService.GetFF242(ano), _IDDescontoSS)
                End If
        End Select

        txtDescontosEmFolhas111.Text = Utils.FormatarTexto2CasaDecimais(DescontosTotal111)
        txtDescontosEmFolhas123.Text = Utils.FormatarTexto2CasaDecimais(DescontosTotal123)
        txtDescontosEmFolhas242.Text = Utils.FormatarTexto2CasaDecimais(DescontosTotal242)
        txtDescontosEmFolhas.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(DescontosTotal111 + DescontosTotal123 + DescontosTotal242, 2))

        ' The totals start at 0, so each If below always runs. Each one fetches the payroll SS
        ' total for its FF with the flag True, and those totals are shown as the employer share.
        Dim Entidades111 As Double = 0
        Dim Entidades123 As Double = 0
        Dim Entidades242 As Double = 0


        'Entidade Patronal
        If Entidades111 = 0 Then Entidades111 = ServicoFolhas.GetTotalFolhaVencimentosSS(UserHelper.IDDaEscola, ano, Mes, GLOBAL_.FFService.GetFF_111(ano, ""), True)
        If Entidades123 = 0 Then Entidades123 = ServicoFolhas.GetTotalFolhaVencimentosSS(UserHelper.IDDaEscola, ano, Mes, GLOBAL_.FFService.GetFF_123(ano, Mes, ""), True)
        If Entidades242 = 0 Then Entidades242 = ServicoFolhas.GetTotalFolhaVencimentosSS(UserHelper.IDDaEscola, ano, Mes, UtilVencimentosService.GetFF242(ano), True)

        txtEntidadePatronal111.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(Entidades111, 2))
        txtEntidadePatronal123.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(Entidades123, 2))
        txtEntidadePatronal242.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(Entidades242, 2))
        txtEntidadePatronal.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(Entidades111 + Entidades123 + Entidades242, 2))

        ' Difference = FF totals − (employer + discounts). For example, 1000.00 − (700.00 +
        ' 300.00) gives 0, which the formatter shows as "0,00".
        txtDiferenca.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(val111 + val123 + val242 - (Entidades111 + Entidades123 + Entidades242 + DescontosTotal111 + DescontosTotal123 + DescontosTotal242), 2))

        ' The zero test compares formatted text, so it relies on the comma decimal output of
        ' FormatarTexto2CasaDecimais. If the period already has a payment, neither the border nor
        ' the button is touched, and the button stays hidden from the start of the method.
        If txtDiferenca.Text <> "0" AndAlso (txtDiferenca.Text <> "0,00" AndAlso txtDiferenca.Text <> "") Then
            'E NAO SE FOR PARA FAZER PAGAMENTO
            If Not ServicoFolhas.CheckFolhasVencimentosSSJaTemPagamento(UserHelper.IDDaEscola, ano, Mes) Then
                txtDiferenca.BorderColor = Drawing.Color.Red
                btCorrigirDiferenca.Visible = (Not BloquearJanela) AndAlso confp.PEditar
            End If
        Else
            txtDiferenca.BorderColor = Drawing.Color.DarkGray
        End If

    End Sub

    ''' <summary>
    ''' Loads one period. The lock state must be set before DaFicheiroSS, which receives it, and
    ''' before PreencheGridTaxasSS, which uses it to decide whether to show the correction button.
    ''' </summary>
    Private Sub PreencheSS(Ano As Integer, Mes As Integer)
        Cursor = Cursors.WaitCursor

        ' Administrators are locked only when the period itself is blocked. Consultation or
        ' read-only users are always locked and also lose the file-generation button. Other users
        ' are locked by the process-management rule below, or otherwise by the period state.
        If UserHelper.TipoUtilizadorProgramaAdministrador Then
            'desta forma, quando está no último, tendo o botão de passar a utilizador normal, não fica bloqueado
            BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)

        ElseIf UserHelper.TipoUtilizadorProgramaConsulta OrElse confp.SoLeitura Then
            BloquearJanela = True
            btGerarFicheiro.Visible = False
        Else
            If UserHelper.EscolaUsaGestaoProcessos AndAlso Not UserHelper.EscolaUsaGestaoProcessosVenc AndAlso UserHelper.EscolaGestProcVencFKResponsavel <> UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
                'Agr o responsavel pela gestao de processos so pode visualizar
                BloquearJanela = True
            Else
                BloquearJanela = ServicoUtilVenc.VerificaAnoMesBloqueado(UserHelper.IDDaEscola, Ano, Mes)
            End If
        End If

        ' Each action button needs both an unlocked window and its own permission: edit for
        ' recalculating, create for new lines, delete for removing the file.
        btRecalcular.Visible = (Not BloquearJanela) AndAlso confp.PEditar 'se estiver bloqueado nao posso recalcular
        btNovoFicheiroSS.Visible = (Not BloquearJanela) AndAlso confp.PCriar
        btApagarFicheiroSS.Visible = (Not BloquearJanela) AndAlso confp.PApagar


        ' Stores the period shown so that reports run from this menu use the same year and month.
        ReportingHelper.Reporting_MenuSS_Mes = Mes
        ReportingHelper.Reporting_MenuSS_Ano = Ano

        FichSS = ServicoSS.DaFicheiroSS(UserHelper.IDDaEscola, Ano, Mes, BloquearJanela, UserHelper.TratarNumDiasSSHorIncompletos, UserHelper.LogUtilizadorIP, UserHelper.EscolaPortuguesaAngola)

        PreencheGridFicheiro()

        ' A primary key of 0 means no saved file exists for the period, so there are no creation
        ' or change dates to show.
        If FichSS.PK_FicheiroSS = 0 Then
            lbLog.Text = ""
        Else
            Dim DataCriacao As String = ServicoSS.DaDataCriacaoFicheiroSS(FichSS.PK_FicheiroSS)
            Dim UltimaData As String = ServicoSS.DaUltimaDataAlteracaoFicheiroSS(FichSS.PK_FicheiroSS)

            lbLog.Text = "Criado em " & DataCriacao & ", ultima alteração em " & UltimaData & ""
        End If

        SetBtnFolhaVencimentosGuiaVisibility()
        ' Runs last because it reads FichSS.FicheiroSS_Valores and BloquearJanela, both set above.
        PreencheGridTaxasSS(Ano, Mes)

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lists the years available for payroll. Tag -1000 with no selection makes the first real year
    ''' picked differ from the Tag, so cmbAno_SelectedValueChanged goes on to load the months.
    ''' </summary>
    Public Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing    'tive de o por a nothing para poder limpar.. estava a dar erro dato que ainda é databinded
        cmbAno.Items.Clear()

        Dim DT_Anos As New DataTable

        DT_Anos.Columns.Add("ID", GetType(Integer))
        DT_Anos.Columns.Add("Valor", GetType(String))

        Dim Temp_Anos As List(Of Integer) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)

        For i = 0 To Temp_Anos.Count - 1
            DT_Anos.Rows.Add(Temp_Anos(i), Temp_Anos(i))
        Next

        DT_Anos.AcceptChanges()

        Gui.FillCombo(cmbAno, DT_Anos, "Valor", "ID")
        cmbAno.SelectedItem = Nothing
        cmbAno.Tag = -1000
    End Sub

    ''' <summary>
    ''' Lists the available months of the given year, keyed by month number. The -1000 Tag makes the
    ''' next month picked always differ, so the period loads even when the same month number was
    ''' chosen under the previous year.
    ''' </summary>
    Public Sub PreencheComboMeses(ByVal Ano As Integer)
        cmbMes.DataSource = Nothing

        cmbMes.Items.Clear()


        Dim DT_Meses As New DataTable

        DT_Meses.Columns.Add("ID", GetType(Integer))
        DT_Meses.Columns.Add("Valor", GetType(String))

        Dim Temp_Meses As Dictionary(Of Integer, String) = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano)

        For Each item In Temp_Meses.Keys
            DT_Meses.Rows.Add(item, Temp_Meses(item))
        Next

        DT_Meses.AcceptChanges()

        Gui.FillCombo(cmbMes, DT_Meses, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
    End Sub


    Private Sub PreencheComboNomes()
        cmbNome.DataSource = Nothing
        cmbNome.Items.Clear()

        Dim DT_Nome As New DataTable

        DT_Nome.Columns.Add("ID", GetType(Integer))
        DT_Nome.Columns.Add("Valor", GetType(String))
        DT_Nome.Rows.Add(0, "<Todos>")
        Dim DictNomes_Ordenados As Dictionary(Of Integer, String) = GLOBAL_.UtilService.SortDictionary(DictNomes)

        For Each item In DictNomes_Ordenados.Keys
            DT_Nome.Rows.Add(item, DictNomes_Ordenados(item))
        Next

        DT_Nome.AcceptChanges()
        cmbNome.Tag = -1000
        Gui.FillCombo(cmbNome, DT_Nome, "Valor", "ID")
        cmbNome.SelectedItem = 0
    End Sub


    ''' <summary>
    ''' Fills the FF filter with "&lt;Todas&gt;" as ID 0. From 2021 on, entries whose text is longer
    ''' than 6 characters are skipped; for earlier years, entries longer than 3 characters are
    ''' skipped. For example, a 5-character entry is listed for 2021 but not for 2020. With no year
    ''' selected, CInt of Nothing gives 0 and the pre-2021 rule applies.
    ''' </summary>
    Private Sub PreencheComboFF()
        cmbFF.DataSource = Nothing
        cmbFF.Items.Clear()

        Dim DT_FF As New DataTable

        DT_FF.Columns.Add("ID", GetType(Integer))
        DT_FF.Columns.Add("Valor", GetType(String))
        DT_FF.Rows.Add(0, "<Todas>")

        For Each item In DictFF.Keys
            If CInt(cmbAno.SelectedValue) >= 2021 Then
                If Len(DictFF(item)) > 6 Then
                    Continue For
                End If
            Else
                If Len(DictFF(item)) > 3 Then
                    Continue For
                End If
            End If
            DT_FF.Rows.Add(item, DictFF(item))
        Next

        DT_FF.AcceptChanges()
        cmbFF.Tag = -1000
        Gui.FillCombo(cmbFF, DT_FF, "Valor", "ID")
        cmbFF.SelectedItem = 0
    End Sub

    ''' <summary>
    ''' The ID column is Double, unlike the other filters. The 0 row means no rate filter.
    ''' </summary>
    Private Sub PreencheComboTaxa()
        cmbTaxa.DataSource = Nothing
        cmbTaxa.Items.Clear()

        Dim DT_Taxa As New DataTable

        DT_Taxa.Columns.Add("ID", GetType(Double))
        DT_Taxa.Columns.Add("Valor", GetType(String))
        DT_Taxa.Rows.Add(0, "<Todas>")

        For Each item In DictTaxa.Keys
            DT_Taxa.Rows.Add(item, DictTaxa(item))
        Next

        DT_Taxa.AcceptChanges()

        cmbTaxa.Tag = -1000
        Gui.FillCombo(cmbTaxa, DT_Taxa, "Valor", "ID")
        cmbTaxa.SelectedItem = 0
    End Sub

    ''' <summary>
    ''' Keys are strings, and an empty string is the "&lt;Todas&gt;" value that PreencheGridTaxasSS
    ''' treats as no filter. The Tag is the text "-1000" to match the string IDs.
    ''' </summary>
    Private Sub PreencheComboNatureza()
        cmbNatureza.DataSource = Nothing
        cmbNatureza.Items.Clear()

        Dim DT_Natureza As New DataTable

        DT_Natureza.Columns.Add("ID", GetType(String))
        DT_Natureza.Columns.Add("Valor", GetType(String))
        DT_Natureza.Rows.Add("", "<Todas>")

        For Each item In DictNatureza.Keys
            DT_Natureza.Rows.Add(item, DictNatureza(item))
        Next

        DT_Natureza.AcceptChanges()

        cmbNatureza.Tag = "-1000"
        Gui.FillCombo(cmbNatureza, DT_Natureza, "Valor", "ID")
        cmbNatureza.SelectedItem = 0
    End Sub

    Private Sub PreencheComboMesReferencia()
        cmbMesRef.DataSource = Nothing
        cmbMesRef.Items.Clear()

        Dim DT_MesRef As New DataTable

        DT_MesRef.Columns.Add("ID", GetType(String))
        DT_MesRef.Columns.Add("Valor", GetType(String))

        DT_MesRef.Rows.Add("", "<Todos>")

        For Each item In (From x In DictMesRef.Keys Order By x)
            DT_MesRef.Rows.Add(item, DictMesRef(item))
        Next

        DT_MesRef.AcceptChanges()

        cmbMesRef.Tag = "-1000"
        Gui.FillCombo(cmbMesRef, DT_MesRef, "Valor", "ID")
        cmbMesRef.SelectedItem = 0
    End Sub
#End Region

#Region "EVENTOS"
    ''' <summary>
    ''' Ignored during initialisation and when nothing is selected. Comparing with the Tag stops the
    ''' records being cleared and the months reloaded when the same year is selected again.
    ''' </summary>
    Private Sub cmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged
        If Not Inicio AndAlso cmbAno.SelectedItem IsNot Nothing Then
            If CInt(cmbAno.Tag) <> CInt(cmbAno.SelectedValue) Then
                LimpaRegistos()

                cmbAno.Tag = cmbAno.SelectedValue

                ' The month is cleared before the new month list is loaded, so the previous period
                ' is not reloaded against the new year.
                cmbMes.SelectedItem = Nothing

                PreencheComboMeses(CInt(cmbAno.SelectedValue))

            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the period only after initialisation, with both combos selected, and only when the
    ''' month differs from the Tag. Storing the Tag before PreencheSS means a repeated event for the
    ''' same month does nothing.
    ''' </summary>
    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If Not Inicio AndAlso cmbAno.SelectedItem IsNot Nothing AndAlso cmbMes.SelectedItem IsNot Nothing Then
            If (cmbMes.Tag IsNot Nothing) Then
                If CInt(cmbMes.Tag) <> CInt(cmbMes.SelectedValue) Then
                    LimpaRegistos()

                    cmbMes.Tag = cmbMes.SelectedValue

                    PreencheSS(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' New lines need a saved file, because the line is created against FichSS.PK_FicheiroSS.
    ''' </summary>
    Private Sub btNovoFicheiroCGA_Click(sender As Object, e As EventArgs) Handles btNovoFicheiroSS.Click
        If FichSS.PK_FicheiroSS = 0 Then
            Utils.MostraMessageBox("Nova Linha", "Não é possivel acrescentar registos (Ficheiro não gravado)")
            Exit Sub
        End If

        ' Builds the reference period as year followed by a two-digit month. For example, 2023 and
        ' 3 give "202303".
        Dim AnoMesAux As String = cmbAno.GetItemText(cmbAno.SelectedItem)
        If CInt(cmbMes.SelectedValue) < 10 Then
            AnoMesAux = AnoMesAux & "0"
        End If
        AnoMesAux = AnoMesAux & CStr(cmbMes.SelectedValue)


        ' A blank line for the current file, carrying only the file key and the reference period.
        Dim linhaFicheiroAux As New DTOLinhaFicheiroSS(0, FichSS.PK_FicheiroSS, 0, 0, 0, "", "", "", AnoMesAux, "", "", "", 0, "", 0, 0, 0, 0, 0, 0, True, True)

        Dim popup As New JSS With {
            .AnoVencimento = CInt(cmbAno.GetItemText(cmbAno.SelectedItem)),
            .MesVencimento = CInt(cmbMes.SelectedValue),
            .linhaFicheiro = linhaFicheiroAux,
            .pkFicheiroSS = FichSS.PK_FicheiroSS
            }

        ' GravouJanelaFicheiro runs when the dialog saves. PopulateForm must run after the
        ' properties are set and before the dialog is shown.
        AddHandler popup.GravouDados, AddressOf GravouJanelaFicheiro
        popup.PopulateForm()

        popup.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clicks on the header row (index -1) are ignored. Otherwise the row's Tag, which must hold a
    ''' DTOLinhaFicheiroSS, gives the person key passed out through PessoalSelecionadoChanged.
    ''' </summary>
    Private Sub DGFicheirosSS_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFicheirosSS.CellClick
        If e.RowIndex <> -1 Then
            Dim DTO As DTOLinhaFicheiroSS = CType(DGFicheirosSS.Rows(e.RowIndex).Tag, DTOLinhaFicheiroSS)
            RaiseEvent PessoalSelecionadoChanged(DTO.FK_Pessoal)
        End If
    End Sub

    ''' <summary>
    ''' Needs a year, a month and a loaded file. The deletion in RecalculaValores runs only if the
    ''' user answers yes.
    ''' </summary>
    Private Sub btRecalcular_Click(sender As Object, e As EventArgs) Handles btRecalcular.Click
        If cmbAno.SelectedItem Is Nothing OrElse cmbMes.SelectedItem Is Nothing OrElse FichSS Is Nothing Then
            Utils.MostraMessageBox("Recalcular", "Não é possível recalcular.")
            Exit Sub
        End If

        Dim MensagemAux As String = "Recalcular Ficheiro para Segurança Social?" & vbNewLine & vbNewLine &
                " - Ao recalcular irá eliminar os dados já gravados"

        Dim msgBoxWeb As New MyYesOrNoMessageBox With {
            .TituloMensagem = "Recalcular",
            .ConteudoMensagem = MensagemAux
        }
        AddHandler msgBoxWeb.BotaoSimClicked, AddressOf RecalculaValores
        msgBoxWeb.ShowDialog()
    End Sub

    ''' <summary>
    ''' The stored file is deleted before PreencheSS so that the reload does not find the old file.
    ''' The month's SS notes are then deleted with the year and month still held in the combos.
    ''' </summary>
    Private Sub RecalculaValores()
        Cursor = Cursors.WaitCursor
        ServicoSS.ApagaFicheiroSS(FichSS.PK_FicheiroSS, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)))
        PreencheSS(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue))

        'Se tem notas mensais, apagar para ter de voltar a inserir
        Dim ServiceNotas As New NotasMensaisService
        ServiceNotas.ApagarNotasMensais(UserHelper.IDDaEscola, CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "SS", True)
        Cursor = Cursors.Default
    End Sub

#End Region

End Class
