' Lists each staff member's discount records, lets the user filter them, tick rows to edit, and
' save the ticked rows. PopulateForm must run first: it fills the type combo, loads ListaTodos
' from DescontosService, fills the grid, then fills the discount filter combo, all while Inicio is
' set so selection handlers stay idle. FillLista is the single place that builds grid rows, and it
' stores each row's DTO in its Tag. Saving and Excel export both read from that Tag object.
' Ticking chkSemDesc with a discount selected switches the grid to ListaTodosNovos, which holds
' unsaved records for staff lacking that discount. After a save, ListaTodos is reloaded and the
' grid is rebuilt.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports Utilizadores_BL.Shared
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_


Public Class JConfigDescontos

    Dim sDesc As New DescontosService
    ''' <summary>
    ''' Records already stored for all staff, reloaded after each save; the grid source while
    ''' chkSemDesc is unticked, and the base from which new candidates are derived.
    ''' </summary>
    Dim ListaTodos As New List(Of DTOPessoalDescontos)
    ''' <summary>
    ''' Candidate records with key 0, built for staff who lack the selected discount; the grid shows
    ''' them only while chkSemDesc is ticked.
    ''' </summary>
    Dim ListaTodosNovos As New List(Of DTOPessoalDescontos)
    Dim _FezAlteracoes As Boolean = False

    ''' <summary>
    ''' Linked to BtGravar and the grid in the Load handler; its warnings are switched off while
    ''' PopulateForm fills the form and switched back on at the end.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' True while the form is being filled or refilled; CmbDesconto_SelectedValueChanged and
    ''' chkSemDesc_CheckedChanged return early while it is set, so filling controls does not rebuild
    ''' lists.
    ''' </summary>
    Dim Inicio As Boolean = True

#Region "Grava dados na BD"
    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click

        ' An empty grid has nothing to save; GravaAlteracoes runs only if the user answers yes to
        ' the confirmation box.
        If (DGListaProfessores.Rows.Count = 0) Then Exit Sub

        Dim sMsg = New MyYesOrNoMessageBox With {
            .TituloMensagem = "Descontos",
            .ConteudoMensagem = "Gravar Alterações ?"
        }

        AddHandler sMsg.BotaoSimClicked, AddressOf GravaAlteracoes
        sMsg.ShowDialog()

    End Sub
    ''' <summary>
    ''' Validates every ticked row, copies its cells into the row's DTO and queues it, collecting
    ''' one error line per rejected row; rejected rows are skipped, but the accepted ones are still
    ''' saved afterwards, then the data is reloaded.
    ''' </summary>
    Private Sub GravaAlteracoes()
        Dim List As New List(Of DTOPessoalDescontos)
        Dim ListErros As New List(Of String)

        Me.Cursor = Cursors.WaitCursor

        '----------------------------------------------
        'Valida Dados
        '----------------------------------------------
        For Each fLinha As DataGridViewRow In DGListaProfessores.Rows

            ' CBool of an empty checkbox cell gives False, so untouched rows are ignored.
            If CBool(fLinha.Cells(dgtChkAtualizar.Name).Value) Then

                ' The DTO placed in Tag by FillLista is changed in place, and that same object is
                ' what gets saved.
                Dim Leq As DTOPessoalDescontos = fLinha.Tag

                'strings
                Dim vNumBeneficiario As String = ""
                Dim svTipo_ValorPercentagem As String = ""
                Dim vData_Limite As String = ""

                'doubles
                Dim ValorPercentagem As Double = 0
                Dim ValorMT As Double = 0

                'bools
                Dim RecebeMultiMoeda As Boolean = False

                vNumBeneficiario = fLinha.Cells(dgtNumBenef.Name).Value
                svTipo_ValorPercentagem = fLinha.Cells(dgtcmbTipo.Name).Value
                ' Only P or V passes; the "--" placeholder from FillComboTipo or an empty cell
                ' rejects the row, and the message starts with FK_TaxaSS and the description so
                ' the user can find it.
                If ({"P", "V"}).Contains(svTipo_ValorPercentagem) = False Then
                    ListErros.Add($"{Leq.FK_TaxaSS} » {Leq.DescricaoDesconto} (Tipo Desconto inválido)")
                    Continue For
                End If

                ' A blank or non-numeric value raises no error and leaves the value at 0.
                If Trim(fLinha.Cells(dgtValor.Name).Value) <> "" AndAlso IsNumeric(CStr(fLinha.Cells(dgtValor.Name).Value)) Then
                    ValorPercentagem = CStr(fLinha.Cells(dgtValor.Name).Value)
                End If

                'valida data
                If Trim(fLinha.Cells(dgtLimite.Name).Value) <> "" Then
                    vData_Limite = fLinha.Cells(dgtLimite.Name).Value
                    If vData_Limite.Contains("-") = False Then
                        ListErros.Add($"{Leq.FK_TaxaSS} » {Leq.DescricaoDesconto} (Data Limite inválida (dd-mm-aaaa))")
                        Continue For
                    End If
                    If Not IsDate(vData_Limite) Then
                        ListErros.Add($"{Leq.FK_TaxaSS} » {Leq.DescricaoDesconto} (Data Limite inválida (dd-mm-aaaa))")
                        Continue For
                    End If
                End If

                ' multimoeda
                RecebeMultiMoeda = fLinha.Cells(dgtChkMT.Name).Value
                ' A non-numeric other-currency value leaves ValorMT at 0, which the multi-currency
                ' check below then rejects if the checkbox is ticked.
                If IsNumeric(fLinha.Cells(dgtValorMT.Name).Value) Then
                    ValorMT = fLinha.Cells(dgtValorMT.Name).Value
                End If

                '------------------------------------
                'Atualiza informação para gravar
                '------------------------------------
                Leq.NumBeneficiario = vNumBeneficiario
                ' These assignments happen before the multi-currency check, so they are already in
                ' the DTO when that check runs.
                Leq.Tipo_ValorPercentagem = svTipo_ValorPercentagem
                Leq.Valor_Percentagem = ValorPercentagem
                Leq.Data_Limite = vData_Limite

                ' Applies only to multi-currency schools. For example, with the box ticked,
                ' ValorMT 50 and value 10, the DTO stores _ValorMultiMoeda 50 and
                ' Valor_Percentagem 0. With the box ticked and ValorMT 0, the row is rejected.
                If UserHelper.EscolaMultiMoeda Then
                    If RecebeMultiMoeda AndAlso ValorMT = 0 Then
                        ListErros.Add($"{Leq.FK_TaxaSS} » {Leq.DescricaoDesconto} (Valor ({UserHelper.EscolaMultiMoedaSiglaMoeda}) inválido)")
                        Continue For
                    End If

                    Leq._RecebeMultiMoeda = RecebeMultiMoeda
                    Leq._ValorMultiMoeda = ValorMT

                    If RecebeMultiMoeda Then Leq.Valor_Percentagem = 0
                End If

                List.Add(Leq)

            End If
        Next

        If ListErros.Count <> 0 Then
            ' One line per rejected row, under a single heading.
            Dim LErros = $"Os seguintes registos têm problemas :{vbNewLine}{vbNewLine}" & String.Join(vbNewLine, ListErros)

            Me.Cursor = Cursors.Default
            ' The error popup does not stop the save below; valid rows are still written.
            Utils.OpenPopupErrosProgressBar(LErros, "ERROS")
        End If

        '----------------------------------------------
        '' grava
        '----------------------------------------------
        If List.Count <> 0 Then

            Dim sPessoal As New PessoalService
            For Each Leq In List
                ' Each record is saved separately with its own FK_Pessoal; Mid keeps at most the
                ' first 50 characters of the prefix plus the user's IP, and returns shorter
                ' strings whole.
                sPessoal.GravaPessoalDescontos(Leq, Leq.FK_Pessoal, Mid("J.C.Desc. - " & UserHelper.LogUtilizadorIP, 1, 50))
            Next

            ' Reloading makes the grid show what was stored, including keys for records that were
            ' new.
            ListaTodos = sDesc.GetListaPessoalDescontosParaConfigurar(UserHelper.EscolaMultiMoeda)

            ' chkSemDesc is unticked under Inicio, so its handler does not rebuild candidates, and
            ' FillLista then reads ListaTodos.
            Inicio = True
            chkSemDesc.Checked = False
            FillLista()
            Inicio = False

        End If

        Me.Cursor = Cursors.Default
        ' The unsaved flag and the button colour are reset even when some rows were rejected or
        ' nothing was saved.
        _FezAlteracoes = False
        BtGravar.BackColor = Color.White
    End Sub
#End Region

#Region "Combos"

    ''' <summary>
    ''' The cell stores ID (P or V) and shows % or V; the "--" entry is what fails validation on
    ''' save.
    ''' </summary>
    Private Sub FillComboTipo()

        Dim DT As New DataTable
        DT.Columns.Add("ID", GetType(String))
        DT.Columns.Add("Tipo", GetType(String))
        DT.Rows.Add("--", "--")
        DT.Rows.Add("P", "%")
        DT.Rows.Add("V", "V")
        DT.AcceptChanges()

        Gui.FillCombo(dgtcmbTipo, DT, "Tipo", "ID")
    End Sub

    ''' <summary>
    ''' Fills the discount filter combo; the 0/"--" entry means no discount filter.
    ''' </summary>
    Private Sub FillComboDescontos()
        Dim Svc As New ComboBoxService
        Dim ListaDescontos = Svc.DaListaDescontos(0, False, UserHelper.EscolaMultiMoeda, UserHelper.EscolaPortuguesaAngola)

        'excluir os descontos:
        Dim dtDescontos As New DataTable
        dtDescontos.Columns.Add("ID", GetType(Integer))
        dtDescontos.Columns.Add("Tipo", GetType(String))

        dtDescontos.Rows.Add(0, "--")
        For Each Rdr In ListaDescontos
            Dim Nome = $"({Rdr.Abreviatura}) " & Rdr.Desconto
            ' Discounts whose TipoDesconto is in this fixed set are left out of the combo.
            If New Integer() {3, 4, 5, 12, 33, 555, 9}.Contains(Rdr.TipoDesconto) Then Continue For

            dtDescontos.Rows.Add(Rdr.PK_Desconto, Nome)
        Next
        dtDescontos.AcceptChanges()

        ' The Tag holds the last value handled by CmbDesconto_SelectedValueChanged; this sentinel
        ' makes the first real selection count as a change.
        CmbDesconto.Tag = -9999
        Gui.FillCombo(Me.CmbDesconto, dtDescontos, "Tipo", "ID")
    End Sub

#End Region
#Region "Mostra Dados na Lista"
    ''' <summary>
    ''' Rebuilds the grid from ListaTodosNovos or ListaTodos, keeping only records that pass every
    ''' active filter: chkPD/chkPND, then the search text, then the discount combo.
    ''' </summary>
    Private Sub FillLista()

        Me.Cursor = Cursors.WaitCursor

        Me.DGListaProfessores.Clear()

        Dim Lista As New List(Of DTOPessoalDescontos)

        If chkSemDesc.Checked Then Lista = ListaTodosNovos Else Lista = ListaTodos

        For Each Leq In Lista

            ' chkPD keeps only ADSE_Obrigatoria records (shown as "S"), and chkPND only the
            ' others; their handlers allow just one of the two to be ticked.
            If chkPD.Checked Then
                If Not Leq.ADSE_Obrigatoria Then Continue For
            End If

            If chkPND.Checked Then
                If Leq.ADSE_Obrigatoria Then Continue For
            End If

            'PROCURAR
            If Trim(txtProcurar.Text) <> "" Then

                ' Numeric text must equal FK_TaxaSS exactly, so "42" matches only 42; other text
                ' is a case-insensitive substring match on the description.
                If IsNumeric(txtProcurar.Text) Then
                    If Leq.FK_TaxaSS <> CInt(txtProcurar.Text) Then Continue For
                Else
                    If Not UCase(Leq.DescricaoDesconto).Contains(UCase(txtProcurar.Text)) Then Continue For
                End If

            End If

            'TIPO DE DESCONTO
            If CmbDesconto.SelectedItem IsNot Nothing AndAlso CInt(CmbDesconto.SelectedValue) <> 0 Then
                If Leq.FK_Desconto <> CInt(CmbDesconto.SelectedValue) Then Continue For
            End If


            Dim Doc As String = "N"
            If Leq.ADSE_Obrigatoria Then Doc = "S"

            ' Values are positional and must follow the grid's column order; the update checkbox
            ' starts False, so every row starts unticked.
            Me.DGListaProfessores.Rows.Add(Leq.FK_TaxaSS,
                                           Leq.DescricaoDesconto,
                                           Doc,
                                           Leq.AbreviaturaDesconto,
                                           False,
                                           Leq.NumBeneficiario,
                                           Leq.Tipo_ValorPercentagem,
                                           Leq.Valor_Percentagem,
                                           Leq.Data_Limite,
                                           Leq._RecebeMultiMoeda,
                                           Leq._ValorMultiMoeda)

            Dim UltimaLinhaInserida As DataGridViewRow = UiExtensions.LastRow(Me.DGListaProfessores)
            UltimaLinhaInserida.Cells(dgtChkAtualizar.Name).ToolTipText = "Assinalar registo como sendo para Atualizar"
            UltimaLinhaInserida.Tag = Leq

            ' Key 0 means the record is not stored yet; these are the chkSemDesc candidates, and
            ' they are painted orange.
            If Leq.PK_PessoalDesconto = 0 Then
                UltimaLinhaInserida.DefaultCellStyle.BackColor = Color.FromArgb(255, 192, 128)
            End If
        Next

        ' Rows end up sorted by name, not in list order.
        DGListaProfessores.Sort(DGListaProfessores.Columns(dgtNome.Name), ListSortDirection.Ascending)


        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "Carregar"
    ''' <summary>
    ''' Loads the form. The type combo is filled before the rows are added, and the discount filter
    ''' combo after FillLista, all while Inicio is True.
    ''' </summary>
    Public Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()


        ' Headers take the school's currency abbreviation; for schools without multiple
        ' currencies, the two columns are hidden below.
        dgtChkMT.HeaderText = UserHelper.EscolaMultiMoedaSiglaMoeda
        dgtValorMT.HeaderText = "Valor (" + UserHelper.EscolaMultiMoedaSiglaMoeda + ")"

        Inicio = True
        FillComboTipo()
        ListaTodos = sDesc.GetListaPessoalDescontosParaConfigurar(UserHelper.EscolaMultiMoeda)
        FillLista()
        FillComboDescontos()

        'multi-moeda
        If UserHelper.EscolaMultiMoeda = False Then
            dgtChkMT.Visible = False
            dgtValorMT.Visible = False
        End If
        Inicio = False

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Procurar" 'nome, docente ou não docente

    Private Sub chkPD_CheckedChanged(sender As Object, e As EventArgs) Handles chkPD.CheckedChanged

        ' Only ticking refills the grid; unticking leaves the current filtered rows until the next
        ' refill. Unticking chkPND here fires its handler, which does nothing because the box is
        ' not checked.
        If chkPD.Checked Then
            chkPND.Checked = False

            FillLista()
        End If
    End Sub

    Private Sub chkPND_CheckedChanged(sender As Object, e As EventArgs) Handles chkPND.CheckedChanged

        ' Mirror of chkPD_CheckedChanged, with the opposite filter.
        If chkPND.Checked Then
            chkPD.Checked = False

            FillLista()
        End If
    End Sub


#End Region

#Region "Botões"
    Private Sub DGListaProfessores_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DGListaProfessores.CellBeginEdit

    End Sub
    Private Sub DGListaProfessores_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaProfessores.CellEndEdit

        ' Ticking the update box unlocks the six editable cells of that row, and unticking locks
        ' them again; this runs when the checkbox cell's edit ends.
        If e.ColumnIndex = dgtChkAtualizar.Index Then
            If CBool(DGListaProfessores.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtNumBenef.Name).ReadOnly = False
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtcmbTipo.Name).ReadOnly = False
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtValor.Name).ReadOnly = False
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtLimite.Name).ReadOnly = False
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtChkMT.Name).ReadOnly = False
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtValorMT.Name).ReadOnly = False
            Else
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtNumBenef.Name).ReadOnly = True
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtcmbTipo.Name).ReadOnly = True
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtValor.Name).ReadOnly = True
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtLimite.Name).ReadOnly = True
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtChkMT.Name).ReadOnly = True
                DGListaProfessores.Rows(e.RowIndex).Cells(dgtValorMT.Name).ReadOnly = True
            End If
        End If

    End Sub

    Private Sub JConfigDescontos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' With unsaved changes the close is cancelled; only a yes answer runs FechaJanela,
        ' otherwise the form stays open.
        If _FezAlteracoes Then
            e.Cancel = True
            Dim sMsg = New MyYesOrNoMessageBox With {
                .TituloMensagem = "Sub. Refeição",
                .ConteudoMensagem = $"Atenção!{vbNewLine}Existem alterações por gravar.{vbNewLine}{vbNewLine} - Pretende continuar?"
            }
            AddHandler sMsg.BotaoSimClicked, AddressOf FechaJanela
            sMsg.ShowDialog()
        End If
    End Sub
    Private Sub FechaJanela()
        ' Cleared first so the FormClosing raised by Close does not ask again.
        _FezAlteracoes = False
        MyBase.Dispose()
        Me.Close()
    End Sub

    Private Sub JConfigSubRefMultiMoeda_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Edits in the grid mark BtGravar as dirty.
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(DGListaProfessores)

    End Sub

    ''' <summary>
    ''' Exports the rows currently shown, after filtering, using the values in each row's Tag DTO
    ''' rather than the cell text. Multi-currency schools get two extra columns named after the
    ''' currency, and values are added by position, so they must match the column order.
    ''' </summary>
    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        Me.Cursor = Cursors.WaitCursor

        Dim DT = New DataTable
        Dim EscolaIsMultiMoeda As Boolean = UserHelper.EscolaMultiMoeda
        DT.Columns.Add("Processo", GetType(String))
        DT.Columns.Add("Nome", GetType(String))
        DT.Columns.Add("Docente", GetType(String))
        DT.Columns.Add("Desconto", GetType(String))
        DT.Columns.Add("Nr_Beneficiario", GetType(String))
        DT.Columns.Add("Tipo", GetType(String))
        DT.Columns.Add("Valor", GetType(String))
        DT.Columns.Add("Limite", GetType(String))
        If EscolaIsMultiMoeda Then
            DT.Columns.Add("Recebe_" & UserHelper.EscolaMultiMoedaSiglaMoeda & "", GetType(Boolean))
            DT.Columns.Add("Valor_" & UserHelper.EscolaMultiMoedaSiglaMoeda & "", GetType(String))
        End If

        DT.AcceptChanges()
        For Each Row As DataGridViewRow In DGListaProfessores.Rows
            Dim Leq As DTOPessoalDescontos = CType(Row.Tag, DTOPessoalDescontos)
            If EscolaIsMultiMoeda Then
                DT.Rows.Add(Leq.FK_TaxaSS,
                            Leq.DescricaoDesconto,
                            If(Leq.ADSE_Obrigatoria, "S", "N"),
                            Leq.AbreviaturaDesconto,
                            Leq.NumBeneficiario,
                            Leq.Tipo_ValorPercentagem,
                            Leq.Valor_Percentagem,
                            Leq.Data_Limite,
                            Leq._RecebeMultiMoeda,
                            Leq._ValorMultiMoeda)
            Else
                DT.Rows.Add(Leq.FK_TaxaSS,
                            Leq.DescricaoDesconto,
                            If(Leq.ADSE_Obrigatoria, "S", "N"),
                            Leq.AbreviaturaDesconto,
                            Leq.NumBeneficiario,
                            Leq.Tipo_ValorPercentagem,
                            Leq.Valor_Percentagem,
                            Leq.Data_Limite)
            End If

        Next
        DT.AcceptChanges()

        Dim dados = DT.ExportToNewByteArrayExcel()
        MyBase.SendFile(dados, "Listagem.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' The search filter is applied only when Enter is pressed.
    ''' </summary>
    Private Sub txtProcurar_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtProcurar.EnterKeyDown
        FillLista()
    End Sub

    Private Sub CmbDesconto_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbDesconto.SelectedValueChanged
        ' Returns during initialisation, with no selection, or when the value equals the last
        ' handled value kept in Tag; otherwise it records the new value and refills the grid.
        If Inicio Then Exit Sub

        If CmbDesconto.SelectedItem Is Nothing Then Exit Sub
        If CInt(CmbDesconto.Tag) = CInt(CmbDesconto.SelectedValue) Then Exit Sub

        CmbDesconto.Tag = CInt(CmbDesconto.SelectedValue)

        If chkSemDesc.Checked Then
            Dim desc As Integer = CInt(CmbDesconto.SelectedValue)

            Dim Lista As New List(Of Integer)
            Dim ListaNovoDesconto As New List(Of DTOPessoalDescontos)

            ' Supplies the type, abbreviation and Desconta_ValorPerc copied into every new
            ' candidate.
            Dim TipoDesconto = sDesc.DaDadosDesconto(desc)

            ' Builds one candidate per FK_Pessoal that lacks the selected discount, from that
            ' person's first row, with key 0 so FillLista shows it as a new record.
            For Each Linha In ListaTodos.Where(Function(x) desc <> 0 AndAlso Not ListaTodos.Any(Function(y) y.FK_Pessoal = x.FK_Pessoal AndAlso y.FK_Desconto = desc))

                ' Lista remembers which FK_Pessoal values are done, so a person with several rows
                ' yields one candidate; when desc is 0, the Where filter keeps nothing.
                If Not Lista.Contains(Linha.FK_Pessoal) Then

                    ListaNovoDesconto.Add(New DTOPessoalDescontos(0, Linha.FK_Pessoal, desc, TipoDesconto.TipoDesconto, TipoDesconto.Abreviatura, Linha.DescricaoDesconto, "", Linha.FK_TaxaSS, Linha.ADSE_Obrigatoria, 0, "", TipoDesconto.Desconta_ValorPerc, False, 0, "", Nothing))
                    Lista.Add(Linha.FK_Pessoal)
                End If
            Next
            ' Replaces the previous candidates, so switching discounts never mixes candidate sets.
            ListaTodosNovos = ListaNovoDesconto
        End If

        FillLista()
    End Sub

    Private Sub chkSemDesc_CheckedChanged(sender As Object, e As EventArgs) Handles chkSemDesc.CheckedChanged

        ' Without a selected discount, it warns and returns before the Inicio check, leaving the
        ' checkbox in its new state.
        If CmbDesconto.SelectedItem Is Nothing OrElse CInt(CmbDesconto.SelectedValue) = 0 Then
            Utils.MostraMessageBox("Aviso", "Não selecionou nenhum desconto")
            Exit Sub
        End If

        If Inicio Then Exit Sub


        Dim desc As Integer = CInt(CmbDesconto.SelectedValue)
        Dim DadosDescontos = sDesc.DaDadosDesconto(desc)

        Dim ListaNovoDesconto As New List(Of DTOPessoalDescontos)

        If chkSemDesc.Checked Then
            Dim Lista As New List(Of Integer)
            ' For example, with discount 5 selected, a person holding discounts 2 and 5 is
            ' skipped, while a person holding 2 and 3 yields one candidate from the first row.
            For Each Linha In ListaTodos.Where(Function(x) Not ListaTodos.Any(Function(y) y.FK_Pessoal = x.FK_Pessoal AndAlso y.FK_Desconto = desc))

                If Not Lista.Contains(Linha.FK_Pessoal) Then

                    ListaNovoDesconto.Add(New DTOPessoalDescontos(0, Linha.FK_Pessoal, desc, DadosDescontos.TipoDesconto, DadosDescontos.Abreviatura, Linha.DescricaoDesconto, "", Linha.FK_TaxaSS, Linha.ADSE_Obrigatoria, 0, "", DadosDescontos.Desconta_ValorPerc, False, 0, "", Nothing))
                    Lista.Add(Linha.FK_Pessoal)
                End If
            Next
            ListaTodosNovos = ListaNovoDesconto
        End If

        ' When unticked, no candidates are built; FillLista simply reads ListaTodos again.
        FillLista()
    End Sub

#End Region


End Class
