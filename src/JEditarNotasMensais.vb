' An edit form for a monthly note. PopulateForm fills the type, month and location combos and then
' copies a DTO's fields into the controls. The save button validates the controls, writes them
' back into that same DTO, stores it through NotasMensaisService, calls the GravouDados callback
' and closes the form. The DTO is held in _info and shared by loading, saving and the
' type-visibility logic, so PopulateForm must run first. The process panel is shown only for the
' Escola type; Escola notes are linked to a staff key found by process number, and Outro notes
' have that link cleared.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal


Public Class JEditarNotasMensais
    Inherits InovarMais.Core.Web.FormBase
    Dim sUtil As New UtilService
    ''' <summary>
    ''' Assigned only by PopulateForm; the save and visibility code dereference it, so calling them
    ''' before PopulateForm would fail on Nothing.
    ''' </summary>
    Dim _info As DTONotasMensais = Nothing
    Dim _serv As New NotasMensaisService

    ''' <summary>
    ''' Combos are filled before any SelectedValue is assigned, so each value has rows to match; the
    ''' defaults set while filling are then overwritten by the DTO's values.
    ''' </summary>
    Public Sub PopulateForm(ByVal info As DTONotasMensais)

        _info = info
        txtMontante.Validator = Utils.PositiveAndNegativeDecimal_V2
        FillComboTipo()
        FillComboMes()
        FillComboLocais()
        cmbTipo.SelectedValue = info.TipoNota
        txtProcesso.Text = info.Processo
        txtNome.Text = info.Nome
        cmbLocal.SelectedValue = info.Local
        txtDescricao.Text = info.Descricao
        ' Always shown with two decimals, e.g. 12.5 becomes "12.50" in the current culture's
        ' separator.
        txtMontante.Text = info.Montante.ToString("0.00")
        cmbMes.SelectedValue = info.Mes
        ' An empty Conclusao leaves the date box blank.
        Dim scriacao As String = If(info.Conclusao.HasValue, info.Conclusao.To_ddmmyyyyhhmmss(), "")
        txtDataConclusao.Text = scriacao
        CheckVisibilidadeProcesso()
    End Sub

    Private Sub FillComboTipo()
        Dim dtTipos As New DataTable
        dtTipos.Columns.Add("ID", GetType(DTONotasMensais.Tipo))
        dtTipos.Columns.Add("Descricao", GetType(String))
        dtTipos.AcceptChanges()
        Dim dict As Dictionary(Of DTONotasMensais.Tipo, String) = DTONotasMensais.GetDictTiposNotas()
        For Each kv As KeyValuePair(Of DTONotasMensais.Tipo, String) In dict
            dtTipos.Rows.Add(New Object() {kv.Key, kv.Value})
        Next
        dtTipos.AcceptChanges()
        cmbTipo.DataSource = dtTipos.DefaultView
        cmbTipo.DisplayMember = "Descricao"
        cmbTipo.ValueMember = "ID"
        cmbTipo.SelectedValue = DTONotasMensais.Tipo.Escola
    End Sub

    Private Sub FillComboMes()
        Dim dtMeses As New DataTable
        dtMeses.Columns.Add("ID", GetType(Integer))
        dtMeses.Columns.Add("Descricao", GetType(String))
        dtMeses.AcceptChanges()
        ' Row 0 comes before months 1 to 12, so a month value of 0 is a selectable entry.
        dtMeses.Rows.Add(New Object() {0, "<Todos>"})
        For i As Integer = 1 To 12
            dtMeses.Rows.Add(New Object() {i, Utils.DaNomeMes(i, False)})
        Next
        dtMeses.AcceptChanges()
        cmbMes.DataSource = dtMeses.DefaultView
        cmbMes.DisplayMember = "Descricao"
        cmbMes.ValueMember = "ID"
        cmbMes.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, showing only that message.
    ''' </summary>
    Private Function DadosValidos() As Boolean
        'tipo
        Dim tipo As DTONotasMensais.Tipo = cmbTipo.SelectedValue
        'processo
        If tipo = DTONotasMensais.Tipo.Escola AndAlso Not IsNumeric(txtProcesso.Text) Then
            Utils.MostraMessageBox("Dados inválidos", "Nº de processo inválido")
            Return False
        End If
        'descricao
        If txtDescricao.Text = "" Then
            Utils.MostraMessageBox("Dados inválidos", "Indique a descrição")
            Return False
        End If

        If txtNome.Text = "" AndAlso tipo = DTONotasMensais.Tipo.Escola Then
            Utils.MostraMessageBox("Dados inválidos", "Indique o nome")
            Return False
        End If

        'local
        If cmbLocal.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Dados inválidos", "Local inválido")
            Return False
        End If
        'mes
        If cmbMes.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Dados inválidos", "Indique o mês")
            Return False
        End If
        'montante
        If Not IsNumeric(txtMontante.Text) Then
            Utils.MostraMessageBox("Dados inválidos", "Montante inválido")
            Return False
        End If

        Return True
    End Function

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        If Not DadosValidos() Then Return

        ' The parse result is kept and reused below to decide whether Conclusao gets a date or
        ' Nothing.
        Dim MyDate As Boolean = sUtil.EData(txtDataConclusao.Text)
        ' The text "  -  -" is let through as no date; any other text that does not parse stops
        ' the save.
        If txtDataConclusao.Text <> "  -  -" AndAlso Not MyDate Then
            Utils.MostraMessageBox("Formato da data: dd-mm-aaaa.", "Data inválida!" & vbCrLf)
            Exit Sub
        End If
        Dim tipo As DTONotasMensais.Tipo = cmbTipo.SelectedValue
        ' For Outro the process and staff key are cleared first, so the field copy below stores an
        ' empty Processo.
        If tipo = DTONotasMensais.Tipo.Outro Then
            txtProcesso.Text = ""
            _info.Fk_Pessoal = Nothing
            _info.Processo = ""
        End If
        If tipo = DTONotasMensais.Tipo.Escola Then

            If Not IsNumeric(txtProcesso.Text) Then
                Utils.MostraMessageBox("Dados inválidos", "Nº de processo inválido")
                Return
            End If
            Dim dadosPes As New PessoalService
            Dim dadosPessoa As DTODadosFuncIdentificacao = dadosPes.GetDadosIdentificacaoPessoal(txtProcesso.Text)
            ' A PK_Pessoal of 0 is treated as no staff member for that process number.
            If dadosPessoa.PK_Pessoal = 0 Then
                Utils.MostraMessageBox("Dados inválidos", "Nº de processo inválido")
                Return
            End If
            _info.Fk_Pessoal = dadosPessoa.PK_Pessoal

        End If


        _info.TipoNota = tipo
        _info.Local = cmbLocal.SelectedValue
        _info.Processo = txtProcesso.Text
        _info.Descricao = txtDescricao.Text
        _info.Mes = cmbMes.SelectedValue
        ' The text is converted implicitly to the DTO's Montante type; DadosValidos has already
        ' checked it with IsNumeric.
        _info.Montante = txtMontante.Text
        _info.Nome = txtNome.Text
        If (MyDate) Then
            _info.Conclusao = UtilService.CDateMinha(txtDataConclusao.Text)
        Else
            _info.Conclusao = Nothing
        End If
        ' The save happens before the callback, so the caller receives the DTO as stored.
        _serv.SaveNotaMensal(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao, _info, UserHelper.LogUtilizadorIP)
        If GravouDados IsNot Nothing Then
            GravouDados.Invoke(_info)
        End If
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub cmbTipo_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTipo.SelectedValueChanged
        ' Runs only while the combo has focus, so values assigned in code during PopulateForm
        ' don't trigger it; PopulateForm calls CheckVisibilidadeProcesso itself.
        If cmbTipo.Focused Then
            CheckVisibilidadeProcesso()
        End If
    End Sub

    Private Sub CheckVisibilidadeProcesso()
        If cmbTipo.SelectedItem Is Nothing Then
            pnlProcesso.Visible = False
            Exit Sub
        End If
        Dim tipo As DTONotasMensais.Tipo = cmbTipo.SelectedValue
        pnlProcesso.Visible = tipo = DTONotasMensais.Tipo.Escola
        ' This clearing reads the type held in _info, not the current combo selection.
        If _info.TipoNota = DTONotasMensais.Tipo.Outro Then
            txtProcesso.Text = ""
        End If
    End Sub
    Dim _sPessoal As New PessoalService
    ''' <summary>
    ''' Pressing Enter looks up the staff member by a numeric process number and fills the name; any
    ''' non-numeric text clears the name.
    ''' </summary>
    Private Sub txtProcesso_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtProcesso.EnterKeyDown


        If IsNumeric(txtProcesso.Text) Then
            Dim dadosPessoa As DTODadosFuncIdentificacao = _sPessoal.GetDadosIdentificacaoPessoal(txtProcesso.Text)
            txtNome.Text = dadosPessoa.Nome
        Else
            txtNome.Text = ""
        End If

    End Sub

    Private Sub FillComboLocais()
        Dim dtMonitores As New DataTable
        dtMonitores.Columns.Add("ID", GetType(String))
        dtMonitores.Columns.Add("Descricao", GetType(String))
        dtMonitores.AcceptChanges()
        ' Each default location string serves as both the value and the displayed text.
        For Each s As String In DTONotasMensais.GetLocaisPorDefeito()
            dtMonitores.Rows.Add(New Object() {s, s})
        Next
        dtMonitores.AcceptChanges()
        cmbLocal.DataSource = dtMonitores.DefaultView
        cmbLocal.DisplayMember = "Descricao"
        cmbLocal.ValueMember = "ID"
        cmbLocal.SelectedValue = 0
    End Sub


    ''' <summary>
    ''' Optional callback set by the caller; it is invoked with the saved DTO just before the form
    ''' closes.
    ''' </summary>
    Public GravouDados As Action(Of InovarServices.DALDTOsPESSOAL.DTONotasMensais)
End Class
