' Partial class MenuCGA holds the filter area of a screen that lists the lines of a CGA file for
' one payroll year and month. PopulateForm reads the active year and month, rebuilds the year
' combo and selects both values. The filter combos for name, funding source, code, movement, CGA
' number and effect date are rebuilt from the shared dictionaries DictNomes, DictFF, DictCodigo,
' DictMovimento, DictNumBenef and DictDataEfeito, and each starts with a catch-all row.
' PreencheGridFicheiro then walks FichCGA.FicheiroCGA_Valores and keeps only the lines that pass
' every chosen filter. It fills DGFicheirosCGA with them and hands the same lines to
' ReportingHelper before totals are recalculated.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports i9.Services.Common
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports SubSonic
Imports System.Drawing
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Data.OleDb
Imports InovarServices.GLOBAL_
Imports Gizmox.WebGUI.Forms.ComboBox
Imports Gizmox.WebGUI.Forms.TreeView

Partial Public Class MenuCGA
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IConfigureAccess

#Region " Propriedades "

    ''' <summary>
    ''' Fixed group name reported through IConfigureAccess for access configuration.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    ''' <summary>
    ''' Fixed display name reported through IConfigureAccess, alongside Grupo.
    ''' </summary>
    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Caixa Geral de Aposentações"
        End Get
    End Property

    Public Event PessoalSelecionadoChanged As PessoalSelecionadoChangedEventHandler

#End Region

#Region " Preencher/Limpar Campos Form "

    ''' <summary>
    ''' Entry point that loads the screen; the year combo must be filled before its SelectedValue is
    ''' set, or there is nothing to select.
    ''' </summary>
    Public Sub PopulateForm()
        Cursor = Cursors.WaitCursor

        ' Inicio stays true while data is loaded and the year combo is rebuilt, and is cleared
        ' just before the year and month are selected below.
        Inicio = True

        DefineAcesso()

        ' Active year and month come from the payroll service for the current school; they feed
        ' the selections at the end of this method.
        AnoActivo = ServicoUtilVenc.DaAnoActivoVencimento(UserHelper.IDDaEscola())
        MesActivo = ServicoUtilVenc.DaMesActivoVencimento(UserHelper.IDDaEscola())

        LimpaRegistos()
        PreencheComboAnos()

        Inicio = False

        cmbAno.SelectedValue = AnoActivo
        ' A MesActivo of 0 falls back to the last month saved in the CGA file for AnoActivo; any
        ' other value, such as 5, is used as it stands.
        cmbMes.SelectedValue = If(MesActivo = 0, ServicoCGA.DaUltimoMesGravadoFicheiroCGA(UserHelper.IDDaEscola, AnoActivo), MesActivo)

        SetBtnFolhaVencimentosGuiaVisibility()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the year combo from the years open for payroll; the DataSource is detached first so
    ''' Items.Clear can run on an unbound list.
    ''' </summary>
    Public Sub PreencheComboAnos()
        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", Type.GetType("System.Int32"))
        dt.Columns.Add("Valor", Type.GetType("System.String"))

        Dim pAnos As List(Of Integer) = ServicoUtilVenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola())

        ' Each year goes in as both ID and Valor, so the year 2023 becomes ID 2023 with text
        ' "2023", matching the integer AnoActivo set into SelectedValue.
        For i As Integer = 0 To pAnos.Count - 1
            dt.Rows.Add(pAnos(i), pAnos(i))
        Next

        dt.AcceptChanges()

        Gui.FillCombo(cmbAno, dt, "Valor", "ID")
        ' Leaves the combo without a selection and sets Tag to -1000. Every combo here gets that
        ' Tag after a rebuild, as an integer for Int32 ID columns and as the string "-1000" for
        ' String ID columns.
        cmbAno.SelectedItem = Nothing
        cmbAno.Tag = -1000
    End Sub

    ''' <summary>
    ''' Same pattern as the year combo, but the months depend on the given year, so this has to run
    ''' again whenever the year changes.
    ''' </summary>
    Public Sub PreencheComboMeses(ByVal Ano As Integer)
        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", Type.GetType("System.Int32"))
        dt.Columns.Add("Valor", Type.GetType("System.String"))

        Dim pMeses As Dictionary(Of Integer, String) = ServicoUtilVenc.DaListaMesesParaFazerVencimento(UserHelper.IDDaEscola(), Ano)
        ' Month numbers become the IDs and the dictionary's month names become the visible text,
        ' in the dictionary's enumeration order.
        For Each pMes As Integer In pMeses.Keys
            dt.Rows.Add(pMes, pMeses(pMes))
        Next

        dt.AcceptChanges()

        Gui.FillCombo(cmbMes, dt, "Valor", "ID")
        cmbMes.SelectedItem = Nothing
        cmbMes.Tag = -1000
    End Sub

    Private Sub PreencheComboNomes()
        cmbNome.DataSource = Nothing
        cmbNome.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", Type.GetType("System.Int32"))
        dt.Columns.Add("Valor", Type.GetType("System.String"))

        ' ID 0 is the same value PreencheGridFicheiro takes as NumeroProcesso to mean no
        ' process-number filter.
        dt.Rows.Add(0, "<Todos>")

        Dim pNomes As Dictionary(Of Integer, String) = UtilService.SortDictionary(DictNomes)
        For Each pNome As Integer In pNomes.Keys
            dt.Rows.Add(pNome, pNomes(pNome))
        Next

        dt.AcceptChanges()

        cmbNome.Tag = -1000
        Gui.FillCombo(cmbNome, dt, "Valor", "ID")
        cmbNome.SelectedItem = 0
    End Sub

    Private Sub PreencheComboFF()
        cmbFF.DataSource = Nothing
        cmbFF.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", Type.GetType("System.Int32"))
        dt.Columns.Add("Valor", Type.GetType("System.String"))

        ' Row 0 "<Todas>" matches none of the Case values in PreencheGridFicheiro unless a service
        ' funding code equals 0, so it normally leaves lines unfiltered by source. DictFF is added
        ' in its own order, not sorted.
        dt.Rows.Add(0, "<Todas>")

        For Each pFF As Integer In DictFF.Keys
            dt.Rows.Add(pFF, DictFF(pFF))
        Next

        dt.AcceptChanges()

        cmbFF.Tag = -1000
        Gui.FillCombo(cmbFF, dt, "Valor", "ID")
        cmbFF.SelectedItem = 0
    End Sub

    Private Sub PreencheComboCodigo()
        cmbCodigo.DataSource = Nothing
        cmbCodigo.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", Type.GetType("System.String"))
        dt.Columns.Add("Valor", Type.GetType("System.String"))

        dt.Rows.Add("", "<Todos>")

        For Each pCod As String In DictCodigo.Keys
            dt.Rows.Add(pCod, DictCodigo(pCod))
        Next

        dt.AcceptChanges()

        cmbCodigo.Tag = "-1000"
        Gui.FillCombo(cmbCodigo, dt, "Valor", "ID")
        cmbCodigo.SelectedItem = 0
    End Sub

    Private Sub PreencheComboMovimento()
        cmbMovimento.DataSource = Nothing
        cmbMovimento.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", Type.GetType("System.String"))
        dt.Columns.Add("Valor", Type.GetType("System.String"))

        dt.Rows.Add("", "<Todos>")

        For Each pCod As Integer In DictMovimento.Keys
            ' Integer movement keys are stored as strings to fit the String ID column, and
            ' PreencheGridFicheiro compares them against CStr of each line's movement code.
            dt.Rows.Add(CStr(pCod), DictMovimento(pCod))
        Next

        dt.AcceptChanges()

        cmbMovimento.Tag = "-1000"
        Gui.FillCombo(cmbMovimento, dt, "Valor", "ID")
        cmbMovimento.SelectedItem = 0
    End Sub

    Private Sub PreencheComboNumBenef()
        cmbNumCGA.DataSource = Nothing
        cmbNumCGA.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", Type.GetType("System.String"))
        dt.Columns.Add("Valor", Type.GetType("System.String"))

        dt.Rows.Add("", "<Todos>")

        ' Keys are sorted first, so when several keys parse to the same number, only the first one
        ' in sorted order gets a row.
        Dim pNumBenef As Dictionary(Of String, String) = UtilService.SortDictionary(DictNumBenef)
        Dim Listt As New List(Of Long)
        For Each pCod As String In pNumBenef.Keys
            ' Example: keys "00123" and "123" both convert to 123 and yield a single row;
            ' non-numeric keys skip this check and are always added.
            If IsNumeric(pCod) Then
                If Listt.Contains(CLng(pCod)) Then Continue For
                Listt.Add(CLng(pCod))
            End If
            dt.Rows.Add(pCod, pNumBenef(pCod))
        Next

        dt.AcceptChanges()

        cmbNumCGA.Tag = "-1000"
        Gui.FillCombo(cmbNumCGA, dt, "Valor", "ID")
        cmbNumCGA.SelectedItem = 0
    End Sub

    Private Sub PreencheComboDataEfeito()
        cmbDataEfeito.DataSource = Nothing
        cmbDataEfeito.Items.Clear()

        Dim dt As New DataTable
        dt.Columns.Add("ID", Type.GetType("System.String"))
        dt.Columns.Add("Valor", Type.GetType("System.String"))

        dt.Rows.Add("", "<Todas>")

        ' Effect dates are listed in the sorted order returned by SortDictionary, after the
        ' "<Todas>" row whose empty ID disables the date filter.
        Dim pDataEfeito As Dictionary(Of String, String) = UtilService.SortDictionary(DictDataEfeito)
        For Each pDt As String In pDataEfeito.Keys
            dt.Rows.Add(pDt, pDataEfeito(pDt))
        Next

        dt.AcceptChanges()

        dt.AcceptChanges()

        cmbDataEfeito.Tag = "-1000"
        Gui.FillCombo(cmbDataEfeito, dt, "Valor", "ID")
        cmbDataEfeito.SelectedItem = 0
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the grid and the report list from the loaded file lines using the filter values.
    ''' NumeroProcesso 0 means every process, and an empty or blank string disables the Codigo,
    ''' Movimento, NumCGA or DataEfeito filter.
    ''' </summary>
    Private Sub PreencheGridFicheiro(ByVal NumeroProcesso As Integer, Codigo As String, Movimento As String, FF As Integer, NumCGA As String, DataEfeito As String)
        Cursor = Cursors.WaitCursor

        DGFicheirosCGA.Clear()
        ' The report list is emptied here so it never shows stale lines while the grid is being
        ' rebuilt; it is replaced once the loop ends.
        ReportingHelper.Reporting_MenuCGA_Listagem.Clear()

        Dim ListaAUX As New List(Of DALDTOs.DTOLinhaFicheiroCGA)

        For Each pLinhaCGA As DALDTOs.DTOLinhaFicheiroCGA In FichCGA.FicheiroCGA_Valores
            ' Both branches apply identical filters and build identical rows; the first also
            ' requires the line's process number to match.
            If NumeroProcesso <> 0 Then
                If pLinhaCGA.Numero_Processo = NumeroProcesso Then
                    ' Negative FF values pick combined sources written as "codeA/codeB" from the
                    ' selected year's codes (and month for source 123); any other value is
                    ' compared with a single source code. Case expressions are evaluated in order,
                    ' so the first match decides.
                    Select Case FF
                        ' -1 keeps only lines whose source text is the 111 code, a slash, then the
                        ' 242 code for the selected year.
                        Case -1
                            If pLinhaCGA.Fonte_Financiamento <> GLOBAL_.FFService.GetFF_111(CInt(cmbAno.SelectedValue), "") & "/" & UtilVencimentosService.GetFF242(CInt(cmbAno.SelectedValue)) Then
                                Continue For
                            End If
                        Case -2
                            If pLinhaCGA.Fonte_Financiamento <> GLOBAL_.FFService.GetFF_111(CInt(cmbAno.SelectedValue), "") & "/" & GLOBAL_.FFService.GetFF_123(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "") _
                                Then
                                Continue For
                            End If
                        Case -3
                            If pLinhaCGA.Fonte_Financiamento <> GLOBAL_.FFService.GetFF_123(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "") & "/" & UtilVencimentosService.GetFF242(CInt(cmbAno.SelectedValue)) Then
                                Continue For
                            End If
                        ' A single source selected: the line's source must equal that code's text
                        ' exactly, so combined "a/b" lines drop out.
                        Case GLOBAL_.FFService.GetFF_111(CInt(cmbAno.SelectedValue), "")
                            If pLinhaCGA.Fonte_Financiamento <> CStr(GLOBAL_.FFService.GetFF_111(CInt(cmbAno.SelectedValue), "")) Then Continue For
                        Case GLOBAL_.FFService.GetFF_123(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "")
                            If pLinhaCGA.Fonte_Financiamento <> CStr(GLOBAL_.FFService.GetFF_123(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "")) Then Continue For
                        Case UtilVencimentosService.GetFF242(CInt(cmbAno.SelectedValue))
                            If pLinhaCGA.Fonte_Financiamento <> CStr(UtilVencimentosService.GetFF242(CInt(cmbAno.SelectedValue))) Then Continue For
                    End Select


                    ' Blank or empty codes mean no filter; otherwise the situation code has to
                    ' match exactly, with no trimming.
                    If Trim(Codigo) <> "" Then
                        If pLinhaCGA.Codigo_Situacao <> Codigo Then Continue For
                    End If

                    If Trim(Movimento) <> "" Then
                        If CStr(pLinhaCGA.Codigo_Movimento) <> Movimento Then Continue For
                    End If

                    ' The CGA number filter compares numerically when both sides are numeric, so
                    ' "00123" matches "123". Otherwise it falls back to exact string equality.
                    If Trim(NumCGA) <> "" Then
                        If IsNumeric(pLinhaCGA.Numero_CGA) AndAlso IsNumeric(NumCGA) Then
                            If CLng(pLinhaCGA.Numero_CGA) <> CLng(NumCGA) Then Continue For
                        ElseIf pLinhaCGA.Numero_CGA <> NumCGA Then
                            Continue For
                        End If
                    End If

                    If Trim(DataEfeito) <> "" Then
                        If pLinhaCGA.Data_Efeito <> DataEfeito Then Continue For
                    End If

                    ' Eleven cell values are added in grid column order; the last is a blank
                    ' placeholder.
                    DGFicheirosCGA.Rows.Add(New Object() {pLinhaCGA.Numero_CGA, pLinhaCGA.Nome_Beneficiario, pLinhaCGA.Codigo_Situacao, pLinhaCGA.Data_Efeito, pLinhaCGA.Codigo_Movimento,
                                            pLinhaCGA.Numero_Dias, pLinhaCGA.Fonte_Financiamento, pLinhaCGA.Remuneracao_Final, pLinhaCGA.Quota_Final, pLinhaCGA.Contribuicao_Final, " "})

                    Dim DgvUltimaLinha As DataGridViewRow = DGFicheirosCGA.LastRow
                    ' The row Tag keeps the whole DTO, so code reading the row can reach fields
                    ' that are not shown as columns.
                    DgvUltimaLinha.Tag = pLinhaCGA

                    ' Cell 2 holds the situation code, and its tooltip shows the code's
                    ' description.
                    DgvUltimaLinha.Cells(2).ToolTipText = pLinhaCGA.Descricao_Codigo

                    ' A final value is shown in red when it differs from its three source parts
                    ' summed and rounded to 2 decimals. For example, 100.004 + 50 + 0 rounds to
                    ' 150.00, so a final of 150.00 stays DimGray while 150.01 turns red.
                    If GLOBAL_.UtilService.Arredonda(pLinhaCGA.Remuneracao_111 + pLinhaCGA._Remuneracao123 + pLinhaCGA.Remuneracao_242, 2) <> pLinhaCGA.Remuneracao_Final Then
                        DgvUltimaLinha.Cells(dgtRemuneracao.Name).Style.ForeColor = Color.Red
                    Else
                        DgvUltimaLinha.Cells(dgtRemuneracao.Name).Style.ForeColor = Color.DimGray
                    End If

                    If GLOBAL_.UtilService.Arredonda(pLinhaCGA.Quota_111 + pLinhaCGA._Quota123 + pLinhaCGA.Quota_242, 2) <> pLinhaCGA.Quota_Final Then
                        DgvUltimaLinha.Cells(dgtQuota.Name).Style.ForeColor = Color.Red
                    Else
                        DgvUltimaLinha.Cells(dgtQuota.Name).Style.ForeColor = Color.DimGray
                    End If

                    If GLOBAL_.UtilService.Arredonda(pLinhaCGA.Contribuicao_111 + pLinhaCGA._Contribuicao123 + pLinhaCGA.Contribuicao_242, 2) <> pLinhaCGA.Contribuicao_Final Then
                        DgvUltimaLinha.Cells(dgtContribuicao.Name).Style.ForeColor = Color.Red
                    Else
                        DgvUltimaLinha.Cells(dgtContribuicao.Name).Style.ForeColor = Color.DimGray
                    End If

                    ' Only lines that passed every filter reach the list that is handed to
                    ' reporting.
                    ListaAUX.Add(pLinhaCGA)
                End If

            Else
                ' Same funding-source rules as the process branch above, applied to every line.
                Select Case FF
                    Case -1
                        If pLinhaCGA.Fonte_Financiamento <> GLOBAL_.FFService.GetFF_111(CInt(cmbAno.SelectedValue), "") & "/" & UtilVencimentosService.GetFF242(CInt(cmbAno.SelectedValue)) Then Continue For
                    Case -2
                        If pLinhaCGA.Fonte_Financiamento <> GLOBAL_.FFService.GetFF_111(CInt(cmbAno.SelectedValue), "") & "/" & GLOBAL_.FFService.GetFF_123(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "") Then Continue For
                    Case -3
                        If pLinhaCGA.Fonte_Financiamento <> GLOBAL_.FFService.GetFF_123(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "") & "/" & UtilVencimentosService.GetFF242(CInt(cmbAno.SelectedValue)) Then Continue For
                    Case GLOBAL_.FFService.GetFF_111(CInt(cmbAno.SelectedValue), "")
                        If pLinhaCGA.Fonte_Financiamento <> CStr(GLOBAL_.FFService.GetFF_111(CInt(cmbAno.SelectedValue), "")) Then Continue For
                    Case GLOBAL_.FFService.GetFF_123(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "")
                        If pLinhaCGA.Fonte_Financiamento <> CStr(GLOBAL_.FFService.GetFF_123(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), "")) Then Continue For
                    Case UtilVencimentosService.GetFF242(CInt(cmbAno.SelectedValue))
                        If pLinhaCGA.Fonte_Financiamento <> CStr(UtilVencimentosService.GetFF242(CInt(cmbAno.SelectedValue))) Then Continue For
                End Select

                If Trim(Codigo) <> "" Then
                    If pLinhaCGA.Codigo_Situacao <> Codigo Then Continue For
                End If

                If Trim(Movimento) <> "" Then
                    If CStr(pLinhaCGA.Codigo_Movimento) <> Movimento Then Continue For
                End If

                ' Same numeric-or-text comparison as the process branch, so leading zeros do not
                ' block a match.
                If Trim(NumCGA) <> "" Then
                    If IsNumeric(pLinhaCGA.Numero_CGA) AndAlso IsNumeric(NumCGA) Then
                        If CLng(pLinhaCGA.Numero_CGA) <> CLng(NumCGA) Then Continue For
                    ElseIf pLinhaCGA.Numero_CGA <> NumCGA Then
                        Continue For
                    End If
                End If

                If Trim(DataEfeito) <> "" Then
                    If pLinhaCGA.Data_Efeito <> DataEfeito Then Continue For
                End If

                DGFicheirosCGA.Rows.Add(New Object() {pLinhaCGA.Numero_CGA, pLinhaCGA.Nome_Beneficiario, pLinhaCGA.Codigo_Situacao, pLinhaCGA.Data_Efeito, pLinhaCGA.Codigo_Movimento,
                                        pLinhaCGA.Numero_Dias, pLinhaCGA.Fonte_Financiamento, pLinhaCGA.Remuneracao_Final, pLinhaCGA.Quota_Final, pLinhaCGA.Contribuicao_Final, " "})

                Dim DgvUltimaLinha As DataGridViewRow = DGFicheirosCGA.LastRow
                DgvUltimaLinha.Tag = pLinhaCGA

                DgvUltimaLinha.Cells(2).ToolTipText = pLinhaCGA.Descricao_Codigo

                ' Same red/DimGray check of the rounded 111+123+242 parts against each final
                ' value.
                If GLOBAL_.UtilService.Arredonda(pLinhaCGA.Remuneracao_111 + pLinhaCGA._Remuneracao123 + pLinhaCGA.Remuneracao_242, 2) <> pLinhaCGA.Remuneracao_Final Then
                    DgvUltimaLinha.Cells(dgtRemuneracao.Name).Style.ForeColor = Color.Red
                Else
                    DgvUltimaLinha.Cells(dgtRemuneracao.Name).Style.ForeColor = Color.DimGray
                End If

                If GLOBAL_.UtilService.Arredonda(pLinhaCGA.Quota_111 + pLinhaCGA._Quota123 + pLinhaCGA.Quota_242, 2) <> pLinhaCGA.Quota_Final Then
                    DgvUltimaLinha.Cells(dgtQuota.Name).Style.ForeColor = Color.Red
                Else
                    DgvUltimaLinha.Cells(dgtQuota.Name).Style.ForeColor = Color.DimGray
                End If

                If GLOBAL_.UtilService.Arredonda(pLinhaCGA.Contribuicao_111 + pLinhaCGA._Contribuicao123 + pLinhaCGA.Contribuicao_242, 2) <> pLinhaCGA.Contribuicao_Final Then
                    DgvUltimaLinha.Cells(dgtContribuicao.Name).Style.ForeColor = Color.Red
                Else
                    DgvUltimaLinha.Cells(dgtContribuicao.Name).Style.ForeColor = Color.DimGray
                End If

                ListaAUX.Add(pLinhaCGA)
            End If
        Next

        ' The report list receives the filtered lines only after the loop, in the same order as
        ' the grid rows.
        ReportingHelper.Reporting_MenuCGA_Listagem = ListaAUX.Clone

        ' Totals are recalculated only after the grid holds the filtered rows.
        CalculaTotalRemunQuotaEntidade()

        Cursor = Cursors.Default
    End Sub

End Class
