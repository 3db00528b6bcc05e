' Fills the service-time detail form for one year. It builds the year, link, group and absence
' combos from two-column DataTables, then loads an existing DTOPessoalTempoServico into the
' controls. It also shows or hides fields depending on whether the person is Docente. PopulateForm
' is the entry point and needs Tempo set beforehand, because both the year list and the field
' values read from it. While controls are filled, Inicio is raised and dirty warnings are off, so
' ckbNestaEscola_CheckedChanged ignores those programmatic changes. Other helpers copy the
' previous year's record and work out the days to discount for an absence.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Partial Public Class JTempoServicoIgefe
    Inherits InovarMais.Core.Web.FormBase

#Region "Variáveis"

#End Region

#Region "Variáveis locais"

#End Region

#Region "Serviços"
#End Region

#Region "Eventos"
#End Region

#Region "Propriedades"

    ''' <summary>
    ''' Record being edited. When it is Nothing, PopulateForm leaves every field at its default and
    ''' takes no key from it.
    ''' </summary>
    <Browsable(False)> _
    Public Property Tempo() As DTOPessoalTempoServico
        Get
            Return Me._Tempo
        End Get
        Set(ByVal value As DTOPessoalTempoServico)
            Me._Tempo = value
        End Set
    End Property

    ''' <summary>
    ''' Other years' records for this person, searched by CopiaDadosUltimoRegisto for the year
    ''' before the selected one.
    ''' </summary>
    <Browsable(False)> _
    Public Property listaTemposServico() As List(Of DTOPessoalTempoServico)
        Get
            Return Me._listaTemposServico
        End Get
        Set(ByVal value As List(Of DTOPessoalTempoServico))
            Me._listaTemposServico = value
        End Set
    End Property
#End Region

#Region "Métodos"

    ''' <summary>
    ''' Procedimento que copia os elementos do ultimo registo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CopiaDadosUltimoRegisto()
        ' Does nothing unless the list has items and a year is selected.
        If listaTemposServico IsNot Nothing AndAlso listaTemposServico.Count <> 0 AndAlso CmbAnoLectivo.SelectedItem IsNot Nothing Then
            Dim AnoLectivo As Integer = CInt(CmbAnoLectivo.SelectedValue)
            Dim Tempo As DTOPessoalTempoServico = Nothing

            For Each tmp As DTOPessoalTempoServico In listaTemposServico
                ' Looks for the previous year, e.g. selecting 2023 copies the 2022 record. The
                ' first match wins.
                If tmp.Ano = AnoLectivo - 1 Then
                    Tempo = tmp
                    Exit For
                End If
            Next

            ' If no previous-year record exists, the fields keep their values. Only school, link,
            ' schedule hours and group are copied; dates, totals and holidays are not.
            If Tempo IsNot Nothing Then
                TxtEscola.Text = Tempo.Escola
                ckbNestaEscola.Checked = Tempo.Esta_Escola
                cmbVinculo.SelectedValue = Tempo.FK_Vinculo
                txtHorario111.Text = Tempo.Horario_FF111
                txtHorario123.Text = Tempo.Horario_FF123
                txtHorario242.Text = Tempo.Horario_FF242
                txtHorarioCompleto.Text = Tempo.Horario_Completo
                cmbGrupo.SelectedValue = Tempo.FK_Grupo
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes into txtDiasDescontar how many of the given absence days count against service time,
    ''' using the discount rule the service returns for that absence type.
    ''' </summary>
    Private Sub CalculaDescontoDiasFaltas(ByVal IDFalta As Integer, ByVal Dias As Integer)
        Dim DescontoFalta As DTOFaltaDescontoTempoServ
        Dim Descontar As Boolean = True

        ' Zero days short-circuits before the service is called.
        If Dias = 0 Then
            txtDiasDescontar.Text = "0"
            Exit Sub
        End If

        'Verificar se tem desconto da falta
        DescontoFalta = ServicoFaltas.VerificaTipoDescontoFalta(IDFalta)

        ' An absence type with no discount rule discounts nothing.
        If DescontoFalta Is Nothing Then
            txtDiasDescontar.Text = "0"
            Exit Sub
        End If

        ' These FK_Falta values never discount, whatever flags their rule carries.
        Dim FaltasNaoDescontar As New List(Of Int32) From {13, 14, 15, 16, 24, 25, 26, 69}

        If FaltasNaoDescontar.Contains(DescontoFalta.FK_Falta) Then
            txtDiasDescontar.Text = "0"
            Exit Sub
        End If

        ' Descontar is always True, so this tests whether Antig_30Mais is set. Only the days
        ' beyond 30 are discounted: 45 days gives 15, and 20 days gives 0.
        If Descontar = DescontoFalta.Antig_30Mais Then
            If Dias > 30 Then
                txtDiasDescontar.Text = Dias - 30
            Else
                txtDiasDescontar.Text = "0"
            End If
        Else
            ' With Antig_Total every day is discounted. If neither flag is set, txtDiasDescontar
            ' keeps whatever it held before.
            If Descontar = DescontoFalta.Antig_Total Then
                txtDiasDescontar.Text = Dias
            End If
        End If
    End Sub

    ''' <summary>
    ''' Procedimento que povoa a lista de faltas para desconto no tempo de serviço
    ''' </summary>
    ''' <param name="ListaFaltas"></param>
    ''' <remarks></remarks>
    Private Sub PreencheFaltas(ByVal ListaFaltas As List(Of DTOPessoalTempoServFaltas))
        ' The grid is cleared before refilling, and each row's Tag keeps its DTO so the row can be
        ' traced back to its record.
        DGFaltas.Clear()

        For Each Falta As DTOPessoalTempoServFaltas In ListaFaltas
            DGFaltas.Rows.Add(Falta.Nome_Falta, Falta.Dias_Falta, Falta.Tempos_Falta, Falta.Descontar_Dias, Falta.Descontar_Tempos)
            DGFaltas.LastRow.Tag = Falta
        Next

        ' Sorting runs after all rows are added, by the first column (absence name) ascending.
        ' Wrapping and row resizing let long names show in full.
        DGFaltas.Sort(DGFaltas.Columns.Item(0), System.ComponentModel.ListSortDirection.Ascending)
        DGFaltas.RowsDefaultCellStyle.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.True
        DGFaltas.AutoResizeRows()
    End Sub

    ''' <summary>
    ''' Procedimento que preenche a Combo dos Vículos
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CarregaComboVinculos()
        ' Same ID/Descricao table pattern as the other combo loaders; ValueMember "ID" is what
        ' SelectedValue matches against.
        Dim table As DataTable = New DataTable()
        table.Columns.Add("ID", GetType(Integer))
        table.Columns.Add("Descricao", GetType(String))
        table.AcceptChanges()

        ' The link list is filtered by Docente and by two school flags from UserHelper.
        For Each tmp As DTOVinculo In ServicoComboBox.DaListaVinculos(Docente, UserHelper.EscolaEscolaContinente, UserHelper.EscolaPortuguesaAngola)
            table.Rows.Add(tmp.PK_Vinculo, tmp.Vinculo)
        Next

        table.AcceptChanges()

        cmbVinculo.DataSource = table.DefaultView
        cmbVinculo.DisplayMember = "Descricao"
        cmbVinculo.ValueMember = "ID"
        ' Leaves the combo without a selection until a record or the copy routine sets one.
        cmbVinculo.SelectedItem = -1
    End Sub

    ''' <summary>
    ''' Procedimento que preenche a Combo dos Grupos de Docência
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CarregaComboGrupos()
        Dim table As DataTable = New DataTable()
        table.Columns.Add("ID", GetType(Integer))
        table.Columns.Add("Descricao", GetType(String))
        table.AcceptChanges()

        For Each tmp As DTOGrupoDocencia In ServicoComboBox.DaListaCodigosGrupo()
            ' Shown as "(code) description".
            table.Rows.Add(tmp.PK_CodigoGrupo, "(" & tmp.CodGrupo & ") " & tmp.DescricaoGrupo)
        Next
        table.AcceptChanges()

        ' For Docente, music and dance groups are appended with negative IDs: music PK 5 becomes
        ' -1005 and dance PK 5 becomes -2005. This keeps them apart from the positive regular IDs
        ' in the same column, so a stored FK_Grupo must use the same encoding to be selected.
        If Docente Then
            For Each tmp As DTOGrupoDocencia In ServicoComboBox.DaListaCodigosGrupoMusica(True)
                table.Rows.Add(-1 * (1000 + tmp.PK_CodigoGrupo), "(" & tmp.CodGrupo & ") " & tmp.DescricaoGrupo)
            Next
            table.AcceptChanges()

            For Each tmp As DTOGrupoDocencia In ServicoComboBox.DaListaCodigosGrupoDanca(True)
                table.Rows.Add(-1 * (2000 + tmp.PK_CodigoGrupo), "(" & tmp.CodGrupo & ") " & tmp.DescricaoGrupo)
            Next
            table.AcceptChanges()
        End If

        cmbGrupo.DataSource = table.DefaultView
        cmbGrupo.DisplayMember = "Descricao"
        cmbGrupo.ValueMember = "ID"
        cmbGrupo.SelectedItem = -1
    End Sub

    ''' <summary>
    ''' Carrega o combo com os Vinculos a Função Pública na tabela de Faltas
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CarregaComboFaltas()
        Dim table As DataTable = New DataTable()
        table.Columns.Add("ID", GetType(Integer))
        table.Columns.Add("Descricao", GetType(String))
        table.AcceptChanges()
        ' Blank row with ID 0 is the default selection set at the end.
        table.Rows.Add(0, " ")
        table.AcceptChanges()
        Dim CodigosFaltas As New List(Of String)

        ' Absences with these codes are left out of the combo.
        CodigosFaltas.Add("F001") 'Nao estão a ser consideradas as faltas Serviço
        CodigosFaltas.Add("F00")

        For Each tmp As DTOFaltas In ServicoComboBox.DaListaFaltas(UserHelper.EscolaMultiMoeda)
            Dim desc As String = ""

            If CodigosFaltas.Contains(tmp.Letra) = False Then
                ' Padding keeps the "»" separator aligned for 2–4 character codes, e.g. "F12"
                ' gives "F12  »  desc". Any other length yields an empty description, but the row
                ' is still added.
                Select Case Len(tmp.Letra)
                    Case 2
                        desc = tmp.Letra & "    »  " & tmp.Descricao
                    Case 3
                        desc = tmp.Letra & "  »  " & tmp.Descricao
                    Case 4
                        desc = tmp.Letra & " »  " & tmp.Descricao
                End Select

                table.Rows.Add(tmp.PK_Falta, desc)
                table.AcceptChanges()
            End If
        Next

        cmbTipoFalta.DataSource = table.DefaultView
        cmbTipoFalta.DisplayMember = "Descricao"
        cmbTipoFalta.ValueMember = "ID"
        cmbTipoFalta.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Procedimento que preenche os campos do formulário
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        ' Inicio makes the ckbNestaEscola handler skip filling the school name and recalculating
        ' while the checkbox is set from the record.
        Inicio = True
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        PodePreencherAvaliacao = False

        txtDecorrido.Validator = Utils.PositiveInteger
        txtDescontar.Validator = Utils.PositiveInteger
        TxtAntiguidade.Validator = Utils.PositiveInteger
        TxtAposentacao.Validator = Utils.PositiveInteger
        TxtProgressao.Validator = Utils.PositiveInteger
        TxtAntesProfissionalizacao.Validator = Utils.PositiveInteger
        TxtDepoisProfissionalizacao.Validator = Utils.PositiveInteger
        txtHorario111.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtHorario242.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtHorario123.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtHorarioCompleto.Validator = Utils.PositiveInteger
        txtFeriasConcedidas.Validator = Utils.PositiveInteger
        txtFeriasAcumuladas.Validator = Utils.PositiveInteger
        txtFeriasGozadas.Validator = Utils.PositiveInteger
        txtFeriasGozadas.Validator = Utils.PositiveInteger
        txtDiasDescontar.Validator = Utils.PositiveInteger
        txtTemposDescontar.Validator = Utils.PositiveInteger
        txtDiasFalta.Validator = Utils.PositiveInteger
        ' For non-Docente the field is later labelled in hours, so decimals are allowed; for
        ' Docente it takes whole numbers.
        If Docente Then
            txtTemposFalta.Validator = Utils.PositiveInteger
        Else
            txtTemposFalta.Validator = Utils.PositiveAndNegativeDecimal_V2()
        End If


        ' Zero defaults are what a new record shows, since the block below runs only for an
        ' existing one.
        txtDecorrido.Text = "0"
        txtDescontar.Text = "0"
        TxtAntiguidade.Text = "0"
        TxtAposentacao.Text = "0"
        TxtProgressao.Text = "0"
        TxtAntesProfissionalizacao.Text = "0"
        TxtDepoisProfissionalizacao.Text = "0"
        txtHorario111.Text = "0"
        txtHorario242.Text = "0"
        txtHorario123.Text = "0"
        txtHorarioCompleto.Text = "0"
        txtFeriasConcedidas.Text = "0"
        txtFeriasAcumuladas.Text = "0"
        txtFeriasGozadas.Text = "0"
        txtFeriasFaltas.Text = "0"

        ' Combos must be loaded before SelectedValue is assigned from Tempo, or no matching item
        ' would exist. CarregaComboAnos also reads Tempo to include out-of-range years.
        CarregaComboAnos()

        CarregaComboVinculos()

        CarregaComboGrupos()

        CarregaComboFaltas()

        chkFaltasInjustFerias.Visible = UserHelper.EscolaMultiMoeda


        If Tempo IsNot Nothing Then
            _PK_PessoalTempoServico = Tempo.PK_PessoalTempoServico
            PodePreencherAvaliacao = True
            CmbAnoLectivo.SelectedValue = Tempo.Ano
            txtCodEscola.Text = Tempo._CodigoEscolaME
            TxtEscola.Text = Tempo.Escola
            ckbNestaEscola.Checked = Tempo.Esta_Escola
            txtDataInicio.Text = Tempo.DataInicio
            txtDataTermo.Text = Tempo.DataFim
            txtDecorrido.Text = Tempo.Tempo_Decorrido
            txtDescontar.Text = Tempo.Tempo_Descontar
            TxtAntiguidade.Text = Tempo.Antiguidade
            TxtAposentacao.Text = Tempo.Aposentacao
            TxtProgressao.Text = Tempo.Progressao
            TxtAntesProfissionalizacao.Text = Tempo.ConcursoAntes
            TxtDepoisProfissionalizacao.Text = Tempo.ConcursoDepois
            cmbVinculo.SelectedValue = Tempo.FK_Vinculo
            cmbGrupo.SelectedValue = Tempo.FK_Grupo
            msktxtDataDiarioRepublica.Text = Tempo.Data_DR
            txtHorario111.Text = Tempo.Horario_FF111
            txtHorario242.Text = Tempo.Horario_FF242
            txtHorario123.Text = Tempo.Horario_FF123
            txtHorarioCompleto.Text = Tempo.Horario_Completo
            txtFeriasConcedidas.Text = Tempo.Ferias_Concedidas
            txtFeriasAcumuladas.Text = Tempo.Ferias_Acumuladas
            txtFeriasGozadas.Text = Tempo.Ferias_Gozadas
            txtFeriasFaltas.Text = Tempo.Ferias_Faltas
            txtObservacoes.Text = Tempo.Observacoes
            chkMeiaJornada.Checked = Tempo._MeiaJornada
            chkNovoPostoTrabalho.Checked = Tempo._NovoPostoTrabalho
            ' The absence grid is loaded only for an existing record, keyed by its PK.
            PreencheFaltas(ServicoPessoal.DaListaPessoalTempoServicoFaltas(_PK_PessoalTempoServico))
            chkFaltasInjustFerias.Checked = Tempo._FaltasInjustDescFerias
        End If

        ' The year can be chosen only while no record key is set, i.e. for a new entry.
        CmbAnoLectivo.Enabled = (_PK_PessoalTempoServico = 0)

        ' Non-Docente works by civil year and hours and has no group or pre/post-qualification
        ' fields.
        If Not Docente Then
            chkDocenteAEC.Visible = True
            lblAntesP.Visible = False
            TxtAntesProfissionalizacao.Visible = False
            lblDepoisP.Visible = False
            TxtDepoisProfissionalizacao.Visible = False
            If Tempo IsNot Nothing Then
                chkDocenteAEC.Checked = Tempo._DocenteAEC
            End If

            lblAno.Text = "Ano Civíl"
            lbGrupo.Visible = False
            cmbGrupo.Visible = False
            dgtTemposFalta.HeaderText = "H"
            lblTempos.Text = "Horas"
        Else
            lblAno.Text = "Ano Lectivo"
            chkDocenteAEC.Visible = False

            ' The "Acumulado" row (-1) allows both qualification fields. For a real year with this
            ' school checked, the service decides which one is editable. A new record keeps the
            ' current ConcursoDepoisProf. When unchecked, the enabled state is not changed here.
            If CInt(CmbAnoLectivo.SelectedValue) = -1 Then
                TxtAntesProfissionalizacao.Enabled = True
                TxtDepoisProfissionalizacao.Enabled = True
            Else
                If ckbNestaEscola.Checked Then
                    If (_PK_PessoalTempoServico <> 0) Then
                        ConcursoDepoisProf = ServicoTempoServico.VerificaConcursoDepoisProfissionalizacao(_FK_Funcionario, CInt(CmbAnoLectivo.SelectedValue))
                    End If

                    TxtAntesProfissionalizacao.Enabled = Not (ConcursoDepoisProf)
                    TxtDepoisProfissionalizacao.Enabled = ConcursoDepoisProf
                End If
            End If

        End If

        ' Runs after all fields are filled. Afterwards evaluation filling is allowed, dirty
        ' warnings are re-enabled and Inicio is cleared, so later user edits trigger the handlers.
        CalculaVencBaseHorario()
        PodePreencherAvaliacao = True
        Me.Enabled = False
        Me.dirtyWarning.SetWarningsToEnableTo(True)
        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Procedimento que carrega os anos lectivos a apresentar
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CarregaComboAnos()
        Dim table As DataTable = New DataTable()
        table.Columns.Add("ID", GetType(Integer))
        table.Columns.Add("Descricao", GetType(String))
        table.AcceptChanges()

        ' "Acumulado" (ID -1) is added first and stays at the top, since only the years list is
        ' sorted.
        table.Rows.Add(-1, "Acumulado")

        Dim listaInteiros As List(Of Integer) = New List(Of Integer)
        ' Years run from the session's active civil year down to 1950.
        Dim Ano As Integer = UserHelper.AnoCivilAtivoNaSessao

        While (Ano >= 1950)
            listaInteiros.Add(Ano)
            Ano -= 1
        End While

        'Garantir que possa existir acesso a detalhe com Anos Lectivos antigos e futuros. (Por norma é preenchido até ao máximo de 2999 na
        ' rotina de Reposicionamento de Ano Lectivo
        If Tempo IsNot Nothing AndAlso Tempo.Ano > 0 AndAlso Not listaInteiros.Contains(Tempo.Ano) Then
            ' A record year outside that range is added so its detail can still be selected.
            listaInteiros.Add(Tempo.Ano)
        End If

        ' Descending sort puts any added year into its place among the others.
        For Each tmp As Integer In listaInteiros.OrderByDescending(Function(x) x)
            Dim desc As String = ""

            If Docente Then
                ' Docente years are labelled as school years by taking digits 3–4 and adding one:
                ' 2023 gives "2023/24" and 2008 gives "2008/09". For 1999 the result is 100, so
                ' the label becomes "1999/00".
                Dim AnoD As Integer = CInt(Mid(CStr(tmp), 3, 2)) + 1
                desc = CStr(tmp) & "/" & If(AnoD < 10, "0", "") & If(AnoD > 99, "00", CStr(AnoD))
            Else
                desc = tmp
            End If

            table.Rows.Add(tmp, desc)
            table.AcceptChanges()
        Next

        CmbAnoLectivo.DataSource = table.DefaultView
        CmbAnoLectivo.DisplayMember = "Descricao"
        CmbAnoLectivo.ValueMember = "ID"
        ' No year is preselected; PopulateForm sets it from Tempo when there is one.
        CmbAnoLectivo.SelectedItem = Nothing
    End Sub

    Private Sub ckbNestaEscola_CheckedChanged(sender As Object, e As EventArgs) Handles ckbNestaEscola.CheckedChanged
        ' Only a user check (not during loading) fills an empty school name, preferring the print
        ' name over the plain name, and then recalculates service time.
        If ckbNestaEscola.Checked And Not Inicio Then
            If Trim(TxtEscola.Text) = "" Then
                If Trim(UserHelper.EscolaNomeEscolaImpressao) = "" Then
                    TxtEscola.Text = UserHelper.EscolaNomeEscola
                Else
                    TxtEscola.Text = UserHelper.EscolaNomeEscolaImpressao
                End If
            End If

            CalculaTempoServico()
        End If

        ' Unchecking enables both qualification fields, even during loading.
        If ckbNestaEscola.Checked = False Then
            TxtAntesProfissionalizacao.Enabled = True
            TxtDepoisProfissionalizacao.Enabled = True
        End If
    End Sub
#End Region

End Class
