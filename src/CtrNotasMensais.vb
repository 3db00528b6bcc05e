' Lists the monthly notes returned for UserHelper.IDDaEscola and UserHelper.AnoCivilAtivoNaSessao
' and narrows them with text boxes and combos. The control can also add, edit, delete and export
' notes, and copy them from the previous year. PopulateForm stores the filter given by the main
' form, CarregaDados loads every note into _lstDados and rebuilds the combos, and the combos then
' apply that filter. Filtra narrows _lstDados in memory and FillDG shows the result. Each grid row
' keeps its DTO in Tag, so edit and delete act on the loaded object, and a save in the editor
' reloads everything.
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Extensions

Public Class CtrNotasMensais
    Inherits UserControlWithAnoLectivo

    'filtros efetuados no form principal
    Dim _servNotas As New NotasMensaisService
    ''' <summary>
    ''' Set to True only while PopulateForm runs.
    ''' </summary>
    Dim _inicio As Boolean
    ''' <summary>
    ''' Full unfiltered set from the service. Filtra never changes it because FindAll builds new
    ''' lists. ApagaNota removes deleted notes from it, and the Excel export writes all of it.
    ''' </summary>
    Private _lstDados As New Generic.List(Of DTONotasMensais)
    ''' <summary>
    ''' Must be assigned by PopulateForm before any other method runs, because FillCombosFiltros and
    ''' btnAdicionar_Click read its members without checking it for Nothing.
    ''' </summary>
    Private _filtro As DTONotasMensais.FiltroDados

    ''' <summary>
    ''' Combo keys that mean "no restriction" or a conclusion state. Filtra compares the selected
    ''' value against them. "&lt;0&gt;" in the conclusion combo is neither a date nor either state,
    ''' so it filters nothing.
    ''' </summary>
    Private Const COMBO_VAL_CONCLUIDOS = "<Concluidos>"
    Private Const COMBO_VAL_NAO_CONCLUIDOS = "<Não concluidos>"
    Private Const COMBO_VAL_TODOS_STRING = "<0>"
    Private Const COMBO_VAL_TODOS_INT = 0

    ''' <summary>
    ''' The order is fixed: the filter must be stored before CarregaDados, which builds the combos
    ''' and selects the initial values, and only then does Filtra read those combos.
    ''' </summary>
    Public Sub PopulateForm(ByVal filtro As DTONotasMensais.FiltroDados)
        _inicio = True

        _filtro = filtro

        CarregaDados()

        'faz o filtro e preenche o DG
        FillDG(Filtra)

        _inicio = False

    End Sub

    Private Sub CarregaDados()

        ' Replaces the list reference, so grid rows tagged before this call point to objects no
        ' longer in _lstDados until FillDG runs again.
        _lstDados = _servNotas.GetNotasMensais(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao)

        FillCombosFiltros()

    End Sub

    ''' <summary>
    ''' Selects combo values from _filtro. The combos are not focused here, so their
    ''' SelectedValueChanged handlers do not refilter. When several months or employees are given,
    ''' only the first one is used.
    ''' </summary>
    Private Sub AplicaFiltrosIniciais()

        'se tiver um mes especifico unico coloca ele ativo
        If Not _filtro.LstMeses Is Nothing AndAlso _filtro.LstMeses.Count > 0 Then
            cmbMes.SelectedValue = _filtro.LstMeses.First
        End If

        'se tiver um processo especifico unico coloca ele ativo
        If Not _filtro.LstFkPessoal Is Nothing AndAlso _filtro.LstFkPessoal.Count > 0 Then

            ' The process number comes from a loaded note with that Fk_Pessoal. If the employee
            ' has no note, the process combo stays unselected here, and the fallback in
            ' FillCombosFiltros may set it.
            Dim fkPessoal As Integer = _filtro.LstFkPessoal.First()
            Dim nota As DTONotasMensais = (From n As DTONotasMensais In _lstDados Where n.Fk_Pessoal = fkPessoal).FirstOrDefault

            If Not nota Is Nothing Then

                Dim processo As String = nota.Processo

                cmbProcesso.SelectedValue = processo
            End If

        End If

        'se tiver determinado local filtra
        If Not _filtro.Local Is Nothing Then
            cmbLocal.SelectedValue = _filtro.Local
        End If

        'se tiver determinado estado conclusao filtra
        If _filtro.Estado = DTONotasMensais.FiltroDados.EstadoAtual.concluidos Then
            cmbConclusao.SelectedValue = COMBO_VAL_CONCLUIDOS
        ElseIf _filtro.Estado = DTONotasMensais.FiltroDados.EstadoAtual.NaoConcluidos Then
            cmbConclusao.SelectedValue = COMBO_VAL_NAO_CONCLUIDOS
        End If

    End Sub

    Private Sub FillCombosFiltros()


        'faz inicializações dos dicionarios todos
        Dim dicProcessos As New Generic.Dictionary(Of String, String)
        dicProcessos.Add(COMBO_VAL_TODOS_STRING, "<Todos>")

        Dim dicLocais As New Generic.Dictionary(Of String, String)
        dicLocais.Add(COMBO_VAL_TODOS_STRING, "<Todos>")

        Dim dicMeses As New Generic.Dictionary(Of Integer, String)
        dicMeses.Add(COMBO_VAL_TODOS_INT, "<Todos>")

        Dim dicConclusoes As New Generic.Dictionary(Of String, String)
        dicConclusoes.Add(COMBO_VAL_TODOS_STRING, "<Todos>")
        dicConclusoes.Add(COMBO_VAL_CONCLUIDOS, COMBO_VAL_CONCLUIDOS)
        dicConclusoes.Add(COMBO_VAL_NAO_CONCLUIDOS, COMBO_VAL_NAO_CONCLUIDOS)

        'apanha processos numéricos da tabela de notas
        Dim lstProcessos As Generic.List(Of String) = (From n As DTONotasMensais In _lstDados Select n.Processo).Distinct.OrderBy(Function(x) x).ToList

        For Each strProcesso In lstProcessos
            If Not dicProcessos.ContainsKey(strProcesso) Then dicProcessos.Add(strProcesso, strProcesso)
        Next

        'apanha processos numericos correspondentes a funcionários que estão na lista de filtro
        Dim strNumProcesso As String = Nothing

        ' The process number of each filtered employee is added even without notes, so the user
        ' can still pick it. A value of "0" is not added.
        If Not _filtro.LstFkPessoal Is Nothing AndAlso _filtro.LstFkPessoal.Count > 0 Then

            Dim servPessoal As New PessoalService
            For Each fkPessoal In _filtro.LstFkPessoal

                ' strNumProcesso keeps the value from the last employee queried, and that value is
                ' used in the fallback after AplicaFiltrosIniciais.
                strNumProcesso = servPessoal.GetNumProcessoFuncionario(fkPessoal)

                If strNumProcesso <> "0" AndAlso Not dicProcessos.ContainsKey(strNumProcesso) Then
                    dicProcessos.Add(strNumProcesso, strNumProcesso)
                End If

            Next

        End If

        Dim lstLocais As Generic.List(Of String) = (From n As DTONotasMensais In _lstDados Select n.Local).Distinct.OrderBy(Function(x) x).ToList
        For Each local In lstLocais
            If Not dicLocais.ContainsKey(local) Then dicLocais.Add(local, local)
        Next

        Dim lstMeses As Generic.List(Of Integer) = (From n As DTONotasMensais In _lstDados Select n.Mes).Distinct.OrderBy(Function(x) x).ToList
        For Each mes In lstMeses
            If Not dicMeses.ContainsKey(mes) Then dicMeses.Add(mes, Utils.DaNomeMes(mes, True))
        Next

        'se tiver filtro inicial de meses junta no combo ainda que nao tenha dados
        If Not _filtro.LstMeses Is Nothing AndAlso _filtro.LstMeses.Count > 0 Then
            For Each mes In _filtro.LstMeses
                If Not dicMeses.ContainsKey(mes) Then dicMeses.Add(mes, Utils.DaNomeMes(mes, True))
            Next
        End If

        'apanha conclusoes únicas da table de notas
        Dim nConclusoes As Generic.List(Of DTONotasMensais) = _lstDados.FindAll(Function(x) x.Conclusao.HasValue)
        ' Distinct works on Date values, but the keys are dd-MM-yyyy text. Two values on the same
        ' day with different times give one key, and the ContainsKey guard keeps the second from
        ' throwing.
        Dim lstConclusoes As Generic.List(Of Date) = (From n As DTONotasMensais In nConclusoes Select n.Conclusao.Value).Distinct.OrderBy(Function(n) n).ToList
        For Each dt In lstConclusoes
            If Not dicConclusoes.ContainsKey(dt.ToString("dd-MM-yyyy")) Then dicConclusoes.Add(dt.ToString("dd-MM-yyyy"), dt.ToString("dd-MM-yyyy"))
        Next

        'junta o local do filtro sempre se tiver
        If Not String.IsNullOrEmpty(_filtro.Local) AndAlso Not dicLocais.ContainsKey(_filtro.Local) Then
            dicLocais.Add(_filtro.Local, _filtro.Local)
        End If

        'preenche os combos
        FillCombo(cmbProcesso, dicProcessos)
        FillCombo(cmbLocal, dicLocais)
        FillCombo(cmbMes, dicMeses)
        FillCombo(cmbConclusao, dicConclusoes)

        ' Must run after FillCombo, because FillCombo clears every selection.
        AplicaFiltrosIniciais()

        'se nao tiver indicado filtro este utilizador tem numero de processo unico associado - apenas mostra o dele
        If cmbProcesso.SelectedItem Is Nothing AndAlso Not strNumProcesso Is Nothing Then
            cmbProcesso.SelectedValue = strNumProcesso
        End If


    End Sub

    ''' <summary>
    ''' Clears the grid and adds one row of seven cells per note. Montante uses the "n" format,
    ''' which has group separators and two decimals in the current culture. Tag holds the DTO read
    ''' by the edit and delete handlers.
    ''' </summary>
    Private Sub FillDG(ByVal lst As Generic.List(Of DTONotasMensais))

        UiExtensions.Clear(DGLista)

        dgImgEditar.Image = MyResources.GetIcon(MyResourcesIcons.lapis)
        dgImgApagar.Image = MyResources.GetIcon(MyResourcesIcons.delete)

        For Each nota In lst

            Dim strMes As String = Utils.DaNomeMes(nota.Mes, True)
            Dim strConclusao As String = If(nota.Conclusao.HasValue, nota.Conclusao.Value.ToString("dd-MM-yyyy"), "")

            DGLista.Rows.Add(New Object() {nota.Processo, nota.Nome, nota.Local, nota.Descricao, nota.Montante.ToString("n"), strMes, strConclusao})

            DGLista.LastRow.Tag = nota

        Next

    End Sub

    ''' <summary>
    ''' Each active criterion narrows the previous result, so all criteria combine with AND. Text
    ''' matches ignore case through ToLower, and a combo with no selection or the "all" key adds no
    ''' condition.
    ''' </summary>
    Private Function Filtra() As Generic.List(Of DTONotasMensais)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim lstRet As Generic.List(Of DTONotasMensais) = _lstDados

        'Desc
        If txtDescricao.Text <> "" Then
            Dim strDescr As String = txtDescricao.Text.ToLower

            lstRet = lstRet.FindAll(Function(x) x.Descricao.ToLower.Contains(strDescr))
        End If

        'Nome
        If txtNome.Text <> "" Then
            Dim strNome As String = txtNome.Text.ToLower

            lstRet = lstRet.FindAll(Function(x) x.Nome.ToLower.Contains(strNome))
        End If

        'Montante
        If IsNumeric(txtMontante.Text) Then
            ' The text is converted implicitly to Double, and only exact matches remain: "12.5"
            ' keeps only notes whose Montante is exactly 12.5.
            Dim dbMontante As Double = txtMontante.Text

            lstRet = lstRet.FindAll(Function(x) x.Montante = dbMontante)
        End If

        'controla o combo da conclusao
        If Not cmbConclusao.SelectedItem Is Nothing Then

            Dim conclusao As String = cmbConclusao.SelectedValue

            ' Date keys from the combo keep notes concluded on that date. The two state keys keep
            ' notes with or without a Conclusao value.
            If IsDate(conclusao) Then
                'filtra por data exata
                Dim dtConclusao = Utils.CDateMinha(conclusao)
                lstRet = lstRet.FindAll(Function(x) If(x.Conclusao.HasValue, x.Conclusao.Value = dtConclusao, False))

            Else

                If conclusao = COMBO_VAL_CONCLUIDOS Then
                    'faz conclusao not null
                    lstRet = lstRet.FindAll(Function(x) x.Conclusao.HasValue)
                ElseIf conclusao = COMBO_VAL_NAO_CONCLUIDOS Then
                    'faz conclusao null
                    lstRet = lstRet.FindAll(Function(x) Not x.Conclusao.HasValue)
                End If

            End If

        End If

        'Mes
        If Not cmbMes.SelectedItem Is Nothing AndAlso CInt(cmbMes.SelectedValue) <> COMBO_VAL_TODOS_INT Then
            Dim intMes As Integer = cmbMes.SelectedValue

            lstRet = lstRet.FindAll(Function(x) x.Mes = intMes)
        End If

        'Local

        If Not cmbLocal.SelectedItem Is Nothing AndAlso CStr(cmbLocal.SelectedValue) <> COMBO_VAL_TODOS_STRING Then
            Dim strLocal As String = cmbLocal.SelectedValue

            lstRet = lstRet.FindAll(Function(x) x.Local = strLocal)
        End If

        'controla a seleção do processo
        If Not cmbProcesso.SelectedItem Is Nothing AndAlso CStr(cmbProcesso.SelectedValue) <> COMBO_VAL_TODOS_STRING Then

            Dim strProcesso As String = cmbProcesso.SelectedValue

            lstRet = lstRet.FindAll(Function(x) x.Processo = strProcesso)

        End If

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

        Return lstRet

    End Function

    ''' <summary>
    ''' Builds a new note with primary key 0 and opens the editor. The month defaults to
    ''' UserHelper.VencimentosMesActivo unless the filter has exactly one month. The employee, name
    ''' and process are filled only for exactly one positive Fk_Pessoal that PessoalService returns.
    ''' </summary>
    Private Sub btnAdicionar_Click(sender As Object, e As EventArgs) Handles btnAdicionar.Click

        'cria um registo vazio a mandar para o bd para editar
        Dim intMes As Integer = UserHelper.VencimentosMesActivo

        If Not _filtro.LstMeses Is Nothing AndAlso _filtro.LstMeses.Count = 1 Then
            intMes = _filtro.LstMeses.First
        End If

        Dim intFKFuncionario As Integer = 0
        Dim strNome As String = ""
        Dim strProcesso As String = ""

        If Not _filtro.LstFkPessoal Is Nothing AndAlso _filtro.LstFkPessoal.Count = 1 Then
            intFKFuncionario = _filtro.LstFkPessoal.First
            If intFKFuncionario > 0 Then

                Dim lstP As Generic.List(Of DTOListaPessoal) = New PessoalService().DaListaPessoalSoUmFuncionario(intFKFuncionario)
                If lstP.Count > 0 Then
                    Dim pF As DTOListaPessoal = lstP.First
                    strNome = pF.Nome
                    strProcesso = pF.NumProcesso.ToString
                End If

            End If
        End If

        ' Local is taken from the filter as is, so it can be Nothing when no local was given.
        Dim info As New DTONotasMensais(0, intFKFuncionario, strNome, strProcesso, _filtro.Local, "", 0, intMes, Nothing, DTONotasMensais.Tipo.Mensal, False)

        AbreEditaNotaMensal(info)

    End Sub

    Private Sub ApagaNota(ByVal row As Gizmox.WebGUI.Forms.DataGridViewRow)

        ' TryCast yields Nothing for a row whose Tag is not a note, and then nothing is deleted.
        Dim info As DTONotasMensais = TryCast(row.Tag, DTONotasMensais)

        If Not info Is Nothing Then
            ' The grid row and the loaded note are both removed, so later filters and the export
            ' no longer list it.
            If _servNotas.DeleteNotaMensal(info.PK_NotasMensais) Then
                ' The local list and the grid change only after the service reports success. The
                ' combos are not rebuilt, so options from the deleted note remain.
                _lstDados.Remove(info)
                DGLista.Rows.Remove(row)
            Else
                Utils.MostraMessageBox("Erro", "Erro ao eliminar registo")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The callback is set before ShowDialog, so a save made in the dialog reaches GravouNota.
    ''' </summary>
    Private Sub AbreEditaNotaMensal(ByVal info As DTONotasMensais)

        Dim edit As New JEditarNotasMensais

        edit.GravouDados = AddressOf GravouNota

        edit.PopulateForm(info)

        edit.ShowDialog()

    End Sub

    ''' <summary>
    ''' The saved note is ignored, and everything is reloaded. Rebuilding the combos reapplies the
    ''' initial filter selections in place of the user's current combo choices, while the text boxes
    ''' keep their values.
    ''' </summary>
    Private Sub GravouNota(ByVal info As DTONotasMensais)

        'carrega a bd e refaz a consulta para atualizar a info
        CarregaDados()

        FillDG(Filtra)
    End Sub

    Private Sub DGLista_CellContentClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGLista.CellContentClick

        ' A negative RowIndex comes from the header row and is ignored.
        If e.RowIndex >= 0 Then

            Dim row = DGLista.Rows(e.RowIndex)

            If e.ColumnIndex = dgImgEditar.Index Then

                Dim nota As DTONotasMensais = TryCast(row.Tag, DTONotasMensais)

                If Not nota Is Nothing Then

                    AbreEditaNotaMensal(nota)
                End If

            ElseIf e.ColumnIndex = dgImgApagar.Index Then

                Dim msg As New MyYesOrNoMessageBox

                msg.TituloMensagem = "Apagar"
                msg.ConteudoMensagem = "Deseja apagar a nota?"

                ' The lambda captures this row, so deletion happens only if the user clicks Sim,
                ' and it acts on the row that was clicked.
                AddHandler msg.BotaoSimClicked, Sub()

                                                    ApagaNota(row)

                                                End Sub
                msg.ShowDialog()

            End If

        End If

    End Sub

    Private Sub txtDescricao_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtDescricao.EnterKeyDown
        FillDG(Filtra)
    End Sub

    ''' <summary>
    ''' Exports every loaded note from _lstDados, not just the filtered grid rows, with the same
    ''' text formatting as FillDG.
    ''' </summary>
    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim dt As New DataTable

        dt.Columns.Add("Processo", GetType(String))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("Local", GetType(String))
        dt.Columns.Add("Descrição", GetType(String))
        dt.Columns.Add("Montante", GetType(String))
        dt.Columns.Add("Mês", GetType(String))
        dt.Columns.Add("Conclusão", GetType(String))

        dt.AcceptChanges()

        For Each nota In _lstDados

            Dim strMes As String = Utils.DaNomeMes(nota.Mes, True)
            Dim strConclusao As String = If(nota.Conclusao.HasValue, nota.Conclusao.Value.ToString("dd-MM-yyyy"), "")

            dt.Rows.Add(New Object() {nota.Processo, nota.Nome, nota.Local, nota.Descricao, nota.Montante.ToString("n"), strMes, strConclusao})

        Next

        dt.AcceptChanges()

        Dim arrBytes As Byte() = UiExtensions.ExportToNewByteArrayExcel(dt)

        MyBase.SendFile(arrBytes, "NotasMensais.xls", InovarMais.Core.Shared.DownloadContentType.excel)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    Private Sub btCopiarAnoAnterior_Click(sender As Object, e As EventArgs) Handles btCopiarAnoAnterior.Click

        ' For active year N, notes are copied from year N - 1 into year N after the user confirms.
        Dim anoAnterior As Integer = UserHelper.AnoCivilAtivoNaSessao - 1
        Dim anoAtual As Integer = UserHelper.AnoCivilAtivoNaSessao

        Dim msg As New MyYesOrNoMessageBox
        msg.TituloMensagem = "Copiar notas"
        msg.ConteudoMensagem = "Deseja copiar notas criadas no ano {0} para o ano {1}?".FormatWith(anoAnterior, anoAtual)
        AddHandler msg.BotaoSimClicked, Sub()
                                            CopiaNotasMensais(anoAnterior, anoAtual)
                                        End Sub

        msg.ShowDialog()


    End Sub

    Private Sub CopiaNotasMensais(ByVal anoAnterior As Integer, ByVal anoAtual As Integer)

        ' The shown code does not reload _lstDados after the copy.
        _servNotas.CopiaNotasMensais(UserHelper.IDDaEscola, anoAnterior, anoAtual, UserHelper.LogUtilizadorIP)
        Utils.MostraMessageBox("", "Concluido")

    End Sub

    Private Sub cmbProcesso_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbProcesso.SelectedValueChanged
        ' Only a change made while the user has the combo focused refilters. Programmatic changes
        ' during the combo rebuild do not fire FillDG twice.
        If cmbProcesso.Focused Then
            FillDG(Filtra)
        End If
    End Sub

    Private Sub txtNome_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNome.EnterKeyDown
        FillDG(Filtra)
    End Sub

    Private Sub cmbLocal_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbLocal.SelectedValueChanged
        If cmbLocal.Focused Then
            FillDG(Filtra)
        End If
    End Sub

    Private Sub txtMontante_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtMontante.EnterKeyDown
        FillDG(Filtra)
    End Sub

    Private Sub cmbMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMes.SelectedValueChanged
        If cmbMes.Focused Then
            FillDG(Filtra)
        End If
    End Sub

    Private Sub cmbConclusao_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbConclusao.SelectedValueChanged
        If cmbConclusao.Focused Then
            FillDG(Filtra)
        End If
    End Sub

    ''' <summary>
    ''' The ID column takes the dictionary's key type, so SelectedValue is Integer for months and
    ''' String for the others. Clearing SelectedItem leaves every combo unselected until
    ''' AplicaFiltrosIniciais or the user picks a value.
    ''' </summary>
    Private Sub FillCombo(Of T, T1)(ByVal combo As Gizmox.WebGUI.Forms.ComboBox, ByVal dados As Generic.Dictionary(Of T, T1))

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(T))
        dt.Columns.Add("Descricao", GetType(String))

        dt.AcceptChanges()

        For Each item In dados
            dt.Rows.Add(New Object() {item.Key, item.Value})
        Next

        dt.AcceptChanges()

        combo.DataSource = dt.DefaultView
        combo.DisplayMember = "Descricao"
        combo.ValueMember = "ID"

        combo.SelectedItem = Nothing

    End Sub

End Class
