' Fills the bank-export screen's combos and totals. PopulateForm runs only while FichBanco is
' Nothing: it loads the bank list and the active year and month, then fills the year, file-type
' and FF-filter combos and selects the active year and month. PreencheValoresFolhasVencimentos
' sums payroll-sheet totals for three FF codes, then calls VerificaDiferencasBancoFolhas, which
' turns each bank total red where it differs from the matching sheet total. PreencheComboBancos
' builds its bank filter from the lines of FichBanco, using the ListaBancos map loaded by
' PopulateForm. Each combo is filled from a two-column ID/Valor DataTable and gets Tag -1000.
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Partial Public Class MenuBanco
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

#Region "Propriedades"

    ''' <summary>
    ''' Grupo and NomeDescritivo are fixed strings returned for IConfigureAccess.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Banco"
        End Get
    End Property

#End Region

#Region "Eventos"

#End Region

#Region "Variáveis"

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Does nothing once FichBanco is set, so repeated calls after a bank file is loaded leave the
    ''' screen as it is. Dirty warnings stay off for the whole fill and are switched back on only at
    ''' the end, after every combo has been set.
    ''' </summary>
    Public Sub PopulateForm()

        If FichBanco Is Nothing Then

            Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
            Inicio = True
            dirtyWarning.SetWarningsToEnableTo(False)
            dirtyWarning.SetOriginalWarningControlTemplate()

            ' Access rules are applied before any data is loaded.
            Me.DefineAcesso()

            ' ListaBancos is kept for PreencheComboBancos, which looks up each four-character bank
            ' code in it.
            ListaBancos = ServicoBanco.DaListaBancos()

            AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola)
            MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola)

            ' Existing records are cleared before the combos are refilled.
            LimpaRegistos()

            PreencheComboAnos()
            PreencheComboTipoFicheiro()

            ' Inicio is False only while the year and month are selected, so code that checks it
            ' treats those two assignments differently from the combo fills around them.
            Inicio = False

            cmbAno.SelectedValue = AnoActivo

            ' A MesActivo of 0 means no active month, so the month falls back to the last month
            ' saved in a bank file for the active year.
            If MesActivo = 0 Then
                'PREENCHER COM ÚLTIMO MÊS GRAVADO DO FICHEIRO BANCO
                cmbMes.SelectedValue = ServicoBanco.DaUltimoMesGravadoFicheiroBanco(UserHelper.IDDaEscola, AnoActivo)
            Else
                cmbMes.SelectedValue = MesActivo
            End If

            ' Inicio is raised again for the FF combo fill and lowered after it.
            Inicio = True
            PreencheComboFF_Filtro()

            Inicio = False
            dirtyWarning.SetWarningsToEnableTo(True)
            Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Strips accents with TiraAcentos, appends ".DAT", then removes commas and hyphens and turns
    ''' ç/Ç into c/C. Example: "Alfa-Beta, Lda" gives "AlfaBeta Lda.DAT".
    ''' </summary>
    Private Function DaNomeBancoParaFicheiro(ByVal Nome As String) As String
        Return Replace(Replace(Replace(Replace(GLOBAL_.UtilService.TiraAcentos(Nome) & ".DAT", ",", ""), "ç", "c"), "Ç", "C"), "-", "")
    End Function

    Private Sub PreencheValoresFolhasVencimentos()
        ' Needs both a year and a month; without either, labels and totals are left untouched.
        If cmbAno.SelectedItem Is Nothing Or cmbMes.SelectedItem Is Nothing Then Exit Sub

        ' Nine accumulators, one for each of abonos, descontos and líquido under each of the three
        ' FF codes.
        Dim TotalAbonos111 As Double = 0
        Dim TotalDescontos111 As Double = 0
        Dim TotalLiquido111 As Double = 0
        Dim TotalAbonos123 As Double = 0
        Dim TotalDescontos123 As Double = 0
        Dim TotalLiquido123 As Double = 0
        Dim TotalAbonos242 As Double = 0
        Dim TotalDescontos242 As Double = 0
        Dim TotalLiquido242 As Double = 0

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' The FF 111 code depends only on the year, FF 123 on year and month, and FF 242 comes
        ' from UtilVencimentosService by year; each code is shown on both labels of its group.
        lblExportarFF111.Text = "Valor a Exportar " & GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, "")
        lblFolhasFF111.Text = "Folhas Venc. FF " & GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, "")

        lblExportarFF123.Text = "Valor a Exportar " & GLOBAL_.FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & ""
        lblFolhasFF123.Text = "Folhas Venc. FF " & GLOBAL_.FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, "") & ""

        lblExportarFF242.Text = "Valor a Exportar " & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)
        lblFolhasFF242.Text = "Folhas Venc. FF " & UtilVencimentosService.GetFF242(cmbAno.SelectedValue)

        ' Totals are reset to "0,00" first, so the boxes never show figures from an earlier year
        ' or month while the sheets are recalculated.
        txtTAbonosFolhas111.Text = "0,00"
        txtTDescontosFolhas111.Text = "0,00"
        txtTLiquidoFolhas111.Text = "0,00"

        txtTAbonosFolhas123.Text = "0,00"
        txtTDescontosFolhas123.Text = "0,00"
        txtTLiquidoFolhas123.Text = "0,00"

        txtTAbonosFolhas242.Text = "0,00"
        txtTDescontosFolhas242.Text = "0,00"
        txtTLiquidoFolhas242.Text = "0,00"

        Dim uf As New UtilVencimentosFolhas

        ' The three calls pass the same school, year, month and flags; only the FF code argument
        ' differs between them.
        Dim lista As List(Of DTOFolhaVencimentosDescontos) _
            = uf.CalculaFolhasVencimentosDescontos(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue, _
                                                  GLOBAL_.FFService.GetFF_111(cmbAno.SelectedValue, ""), UserHelper.EscolaEscolaContinente, True, UserHelper.TratarNumDiasSSHorIncompletos, Nothing, UserHelper.EscolaNIFEscola)
        ' Valor_Iliquido is summed as abonos, Total_Descontos as descontos and Valor_Liquido as
        ' líquido; an empty list leaves the total at 0.
        For Each it As DTOFolhaVencimentosDescontos In lista
            TotalAbonos111 += it.Valor_Iliquido
            TotalDescontos111 += it.Total_Descontos
            TotalLiquido111 += it.Valor_Liquido
        Next

        Dim listaFF123 As List(Of DTOFolhaVencimentosDescontos) _
         = uf.CalculaFolhasVencimentosDescontos(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue, _
                                               GLOBAL_.FFService.GetFF_123(cmbAno.SelectedValue, cmbMes.SelectedValue, ""),
                                               UserHelper.EscolaEscolaContinente, True, UserHelper.TratarNumDiasSSHorIncompletos, Nothing, UserHelper.EscolaNIFEscola)
        For Each it As DTOFolhaVencimentosDescontos In listaFF123
            TotalAbonos123 += it.Valor_Iliquido
            TotalDescontos123 += it.Total_Descontos
            TotalLiquido123 += it.Valor_Liquido
        Next

        Dim listaFF242 As List(Of DTOFolhaVencimentosDescontos) _
        = uf.CalculaFolhasVencimentosDescontos(UserHelper.IDDaEscola, cmbAno.SelectedValue, cmbMes.SelectedValue, _
                                              UtilVencimentosService.GetFF242(cmbAno.SelectedValue),
                                              UserHelper.EscolaEscolaContinente, True, UserHelper.TratarNumDiasSSHorIncompletos, Nothing, UserHelper.EscolaNIFEscola)
        For Each it As DTOFolhaVencimentosDescontos In listaFF242
            TotalAbonos242 += it.Valor_Iliquido
            TotalDescontos242 += it.Total_Descontos
            TotalLiquido242 += it.Valor_Liquido
        Next

        ' Each total is rounded to two decimals before formatting. VerificaDiferencasBancoFolhas
        ' reads these texts back with IsNumeric and CDbl, so the format must stay parseable by
        ' them.
        txtTAbonosFolhas111.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalAbonos111, 2))
        txtTDescontosFolhas111.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalDescontos111, 2))
        txtTLiquidoFolhas111.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalLiquido111, 2))

        txtTAbonosFolhas123.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalAbonos123, 2))
        txtTDescontosFolhas123.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalDescontos123, 2))
        txtTLiquidoFolhas123.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalLiquido123, 2))

        txtTAbonosFolhas242.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalAbonos242, 2))
        txtTDescontosFolhas242.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalDescontos242, 2))
        txtTLiquidoFolhas242.Text = Utils.FormatarTexto2CasaDecimais(GLOBAL_.UtilService.Arredonda(TotalLiquido242, 2))

        ' Runs only after all nine sheet totals are written, because it compares the text of those
        ' boxes.
        VerificaDiferencasBancoFolhas()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Nine pairs are checked: abonos, descontos and líquido for FF 111, 123 and 242. Text that is
    ''' not numeric counts as 0, and the comparison is exact. Example: an empty bank box against
    ''' "0,00" gives 0 = 0 and stays DimGray, while an empty bank box against a sheet total of 150
    ''' turns red. Only the bank boxes change colour.
    ''' </summary>
    Private Sub VerificaDiferencasBancoFolhas()
        Dim BancoTAbono111 As Double = 0.0
        Dim BancoTDesconto111 As Double = 0.0
        Dim BancoTLiquido111 As Double = 0.0
        Dim BancoTAbono123 As Double = 0.0
        Dim BancoTDesconto123 As Double = 0.0
        Dim BancoTLiquido123 As Double = 0.0
        Dim BancoTAbono242 As Double = 0.0
        Dim BancoTDesconto242 As Double = 0.0
        Dim BancoTLiquido242 As Double = 0.0

        Dim FolhasTAbono111 As Double = 0.0
        Dim FolhasTDesconto111 As Double = 0.0
        Dim FolhasTLiquido111 As Double = 0.0
        Dim FolhasTAbono123 As Double = 0.0
        Dim FolhasTDesconto123 As Double = 0.0
        Dim FolhasTLiquido123 As Double = 0.0
        Dim FolhasTAbono242 As Double = 0.0
        Dim FolhasTDesconto242 As Double = 0.0
        Dim FolhasTLiquido242 As Double = 0.0

        ' Abonos: bank box txtTotalAbonos against sheet box txtTAbonosFolhas for each FF code.
        If IsNumeric(txtTotalAbonos111.Text) Then
            BancoTAbono111 = CDbl(txtTotalAbonos111.Text)
        End If
        If IsNumeric(txtTAbonosFolhas111.Text) Then
            FolhasTAbono111 = CDbl(txtTAbonosFolhas111.Text)
        End If
        txtTotalAbonos111.ForeColor = If(BancoTAbono111 <> FolhasTAbono111, System.Drawing.Color.Red, System.Drawing.Color.DimGray)

        If IsNumeric(txtTotalAbonos123.Text) Then
            BancoTAbono123 = CDbl(txtTotalAbonos123.Text)
        End If
        If IsNumeric(txtTAbonosFolhas123.Text) Then
            FolhasTAbono123 = CDbl(txtTAbonosFolhas123.Text)
        End If
        txtTotalAbonos123.ForeColor = If(BancoTAbono123 <> FolhasTAbono123, System.Drawing.Color.Red, System.Drawing.Color.DimGray)

        If IsNumeric(txtTotalAbonos242.Text) Then
            BancoTAbono242 = CDbl(txtTotalAbonos242.Text)
        End If
        If IsNumeric(txtTAbonosFolhas242.Text) Then
            FolhasTAbono242 = CDbl(txtTAbonosFolhas242.Text)
        End If
        txtTotalAbonos242.ForeColor = If(BancoTAbono242 <> FolhasTAbono242, System.Drawing.Color.Red, System.Drawing.Color.DimGray)


        ' Descontos: txtTotalDescontos against txtTDescontosFolhas.
        If IsNumeric(txtTotalDescontos111.Text) Then
            BancoTDesconto111 = CDbl(txtTotalDescontos111.Text)
        End If
        If IsNumeric(txtTDescontosFolhas111.Text) Then
            FolhasTDesconto111 = CDbl(txtTDescontosFolhas111.Text)
        End If
        txtTotalDescontos111.ForeColor = If(BancoTDesconto111 <> FolhasTDesconto111, System.Drawing.Color.Red, System.Drawing.Color.DimGray)

        If IsNumeric(txtTotalDescontos123.Text) Then
            BancoTDesconto123 = CDbl(txtTotalDescontos123.Text)
        End If
        If IsNumeric(txtTDescontosFolhas123.Text) Then
            FolhasTDesconto123 = CDbl(txtTDescontosFolhas123.Text)
        End If
        txtTotalDescontos123.ForeColor = If(BancoTDesconto123 <> FolhasTDesconto123, System.Drawing.Color.Red, System.Drawing.Color.DimGray)

        If IsNumeric(txtTotalDescontos242.Text) Then
            BancoTDesconto242 = CDbl(txtTotalDescontos242.Text)
        End If
        If IsNumeric(txtTDescontosFolhas242.Text) Then
            FolhasTDesconto242 = CDbl(txtTDescontosFolhas242.Text)
        End If
        txtTotalDescontos242.ForeColor = If(BancoTDesconto242 <> FolhasTDesconto242, System.Drawing.Color.Red, System.Drawing.Color.DimGray)


        ' Líquido: the bank's txtTotalReceber boxes are compared with txtTLiquidoFolhas.
        If IsNumeric(txtTotalReceber111.Text) Then
            BancoTLiquido111 = CDbl(txtTotalReceber111.Text)
        End If
        If IsNumeric(txtTLiquidoFolhas111.Text) Then
            FolhasTLiquido111 = CDbl(txtTLiquidoFolhas111.Text)
        End If
        txtTotalReceber111.ForeColor = If(BancoTLiquido111 <> FolhasTLiquido111, System.Drawing.Color.Red, System.Drawing.Color.DimGray)

        If IsNumeric(txtTotalReceber123.Text) Then
            BancoTLiquido123 = CDbl(txtTotalReceber123.Text)
        End If
        If IsNumeric(txtTLiquidoFolhas123.Text) Then
            FolhasTLiquido123 = CDbl(txtTLiquidoFolhas123.Text)
        End If
        txtTotalReceber123.ForeColor = If(BancoTLiquido123 <> FolhasTLiquido123, System.Drawing.Color.Red, System.Drawing.Color.DimGray)

        If IsNumeric(txtTotalReceber242.Text) Then
            BancoTLiquido242 = CDbl(txtTotalReceber242.Text)
        End If
        If IsNumeric(txtTLiquidoFolhas242.Text) Then
            FolhasTLiquido242 = CDbl(txtTLiquidoFolhas242.Text)
        End If
        txtTotalReceber242.ForeColor = If(BancoTLiquido242 <> FolhasTLiquido242, System.Drawing.Color.Red, System.Drawing.Color.DimGray)

    End Sub

    ''' <summary>
    ''' Row 0 "&lt;Todas&gt;" is always first and is the value selected at the end, so the filter
    ''' starts with no FF restriction.
    ''' </summary>
    Private Sub PreencheComboFF_Filtro()
        cmbFF.DataSource = Nothing
        cmbFF.Items.Clear()
        Dim Tabela As New DataTable
        Tabela.Columns.Add("ID", GetType(Integer))
        Tabela.Columns.Add("Valor", GetType(String))
        Tabela.Rows.Add(0, "<Todas>")
        ' Positive keys are listed as they are; a non-positive key contributes each source of
        ' its value, e.g. "111/123" adds IDs 111 and 123.
        For Each Ff As Integer In DictFF.Keys
            If Ff > 0 Then
                Tabela.Rows.Add(Ff, DictFF(Ff))
            Else
                For Each temp As String In Split(DictFF(Ff), "/")
                    ' A source is added only when no positive key already has it and no earlier
                    ' non-positive key added it, so every ID appears once. A non-numeric source
                    ' makes CInt throw.
                    If Not DictFF.ContainsKey(CInt(temp)) Then
                        ' The row filter checks whether that ID already has a row in the table.
                        If Tabela.Select("ID = " & CInt(temp) & "").Length = 0 Then
                            Tabela.Rows.Add(CInt(temp), temp)
                        End If
                    End If
                Next
            End If
        Next
        Tabela.AcceptChanges()
        ' Unlike the other combos, Tag is set before FillCombo here, and the 0 row is then
        ' selected.
        cmbFF.Tag = -1000
        Gui.FillCombo(cmbFF, Tabela, "Valor", "ID")
        cmbFF.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Years come from the service, with the year used as both ID and text. No year is selected
    ''' here; PopulateForm selects AnoActivo afterwards.
    ''' </summary>
    Private Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()
        Dim Tabela As New DataTable
        Tabela.Columns.Add("ID", GetType(Integer))
        Tabela.Columns.Add("Valor", GetType(String))

        Dim Anos As List(Of Integer) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)
        For x As Integer = 0 To Anos.Count - 1
            Tabela.Rows.Add(Anos.Item(x), Anos.Item(x))
        Next
        Tabela.AcceptChanges()

        Gui.FillCombo(cmbAno, Tabela, "Valor", "ID")
        cmbAno.SelectedItem = Nothing
        cmbAno.Tag = -1000
    End Sub

    ''' <summary>
    ''' The service returns month numbers as keys and names as values. Tag is cleared before the
    ''' fill and set to -1000 after it, and no month is left selected.
    ''' </summary>
    Private Sub PreencheComboMeses(ByVal Ano As Integer)

        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()
        cmbMes.Tag = Nothing

        Dim Tabela As New DataTable
        Tabela.Columns.Add("ID", GetType(Integer))
        Tabela.Columns.Add("Valor", GetType(String))

        Dim Meses As Dictionary(Of Integer, String) = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola, Ano)

        For Each kvp As Integer In Meses.Keys
            Tabela.Rows.Add(kvp, Meses(kvp))
        Next
        Tabela.AcceptChanges()

        Gui.FillCombo(cmbMes, Tabela, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000

    End Sub

    ''' <summary>
    ''' The combo is always cleared, but it is refilled only when a bank file is loaded.
    ''' </summary>
    Private Sub PreencheComboBancos()
        cmbBancos.DataSource = Nothing
        cmbBancos.Items.Clear()
        cmbBancos.Tag = Nothing

        If FichBanco IsNot Nothing Then

            Dim Tabela As New DataTable
            Tabela.Columns.Add("ID", GetType(String))
            Tabela.Columns.Add("Valor", GetType(String))

            Dim ListaBancosCmb As New Dictionary(Of String, String)

            ' "-99999" is the code for all banks and is selected after the fill.
            ListaBancosCmb.Add("-99999", "<TODOS>")

            For Each linha As DTOLinhaFicheiroBanco In FichBanco.Lista_Vencimentos
                Dim comparaBanco As String = ""
                ' The bank code is the first four characters of the trimmed NIB when the NIB is
                ' longer than four characters. Otherwise it is characters 5–8 of the trimmed IBAN
                ' when that is longer than eight, e.g. "PT501234…" gives "1234". If neither
                ' applies the code stays "", and the line is listed as "BANCO NÃO IDENTIFICADO
                ' ()".
                If Len(linha.NIB_Funcionario) > 4 Then
                    comparaBanco = Mid(Trim(linha.NIB_Funcionario), 1, 4)
                ElseIf Len(linha._IBANFuncionario) > 8 Then
                    comparaBanco = Mid(Trim(linha._IBANFuncionario), 5, 4)   'PODE NÃO EXISTIR E TER OUTROS FORMATOS
                End If
                Dim nomeBanco As String = ""
                If ListaBancos.ContainsKey(comparaBanco) Then
                    nomeBanco = ListaBancos(comparaBanco)
                Else
                    nomeBanco = "BANCO NÃO IDENTIFICADO (" & comparaBanco & ")"
                End If

                ' Many lines share a bank, so each code is added only once; the first line seen
                ' sets its name.
                If Not ListaBancosCmb.ContainsKey(comparaBanco) Then
                    ListaBancosCmb.Add(comparaBanco, nomeBanco)
                End If
            Next

            For Each Bank As String In ListaBancosCmb.Keys
                Tabela.Rows.Add(Bank, ListaBancosCmb(Bank))
            Next

            Tabela.AcceptChanges()
            ' The rows are sorted by display text, and the sorted copy from DefaultView.ToTable is
            ' what the combo binds to.
            Tabela.DefaultView.Sort = "Valor"

            Gui.FillCombo(cmbBancos, Tabela.DefaultView.ToTable, "Valor", "ID")
            cmbBancos.SelectedValue = "-99999"
            cmbBancos.Tag = -1000
        End If
    End Sub

    ''' <summary>
    ''' IDs 44, 55 and 66 are the urgent variants of 4, 5 and 6, and 666 is the selectable variant
    ''' of 6. The user must pick a type, because none is preselected.
    ''' </summary>
    Private Sub PreencheComboTipoFicheiro()
        cmbTipoFicheiro.DataSource = Nothing
        cmbTipoFicheiro.Items.Clear()

        Dim Tabela As New DataTable
        Tabela.Columns.Add("ID", GetType(Integer))
        Tabela.Columns.Add("Valor", GetType(String))

        Tabela.Rows.Add(1, "Ficheiro Único")
        Tabela.Rows.Add(2, "Ficheiro Por Bancos")
        Tabela.Rows.Add(3, "Ficheiro Santander Totta")
        Tabela.Rows.Add(4, "Ficheiro Santander Totta - SEPA")
        Tabela.Rows.Add(44, "Ficheiro Santander Totta - SEPA (Urgente)")
        Tabela.Rows.Add(5, "Ficheiro SEPA")
        Tabela.Rows.Add(55, "Ficheiro SEPA (Urgente)")
        Tabela.Rows.Add(6, "Ficheiro SEPA Por Bancos")
        Tabela.Rows.Add(66, "Ficheiro SEPA Por Bancos (Urgente)")
        Tabela.Rows.Add(666, "Ficheiro SEPA Por Bancos (Selecionar)")
        Tabela.Rows.Add(7, "Ficheiro SEPA - DGT")
        Tabela.Rows.Add(8, "Ficheiro Excel")
        Tabela.Rows.Add(9, "Ficheiro PS2")

        ' Type 10 is offered only when the school's NIF equals this exact value.
        If UserHelper.EscolaNIFEscola = "600077080" Then
            Tabela.Rows.Add(10, "Ficheiro SEPA (Millennium BCP / Outros)")
        End If


        Tabela.AcceptChanges()

        Gui.FillCombo(cmbTipoFicheiro, Tabela, "Valor", "ID")
        cmbTipoFicheiro.SelectedItem = Nothing
        cmbTipoFicheiro.Tag = -1000
    End Sub

#End Region

End Class
