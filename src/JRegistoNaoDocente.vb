' Records or edits an absence for a non-teaching staff member. The absence can be standalone, come
' from a pending absence communication, or be an existing absence record. The caller sets
' idComunicacaoFalta, idFaltaFuncionario, PK_Pessoal and Ano_Lectivo, then calls PopulateForm,
' which fills the combos and loads stored data while the Inicio flag keeps change handlers quiet.
' The days, hours and half-day handlers keep those three modes mutually exclusive and refresh the
' end-date label. Saving validates, writes one day or a date range through FaltasService, attaches
' a justification gathered by a child dialog, raises an event for the caller, closes the form and
' then shows limit warnings for certain absence letters.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Public Class JRegistoNaoDocente
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised by VerificaEventos after saving a new absence that has no communication and no
    ''' existing record.
    ''' </summary>
    Public Event GravouDados()
    ''' <summary>
    ''' Raised only from RegistouGenerico, after the generic multi-communication dialog has saved
    ''' and this form has closed itself.
    ''' </summary>
    Public Event GravouDadosGlobal()
    ''' <summary>
    ''' Raised with the saved record id and the absence description when an existing record is
    ''' updated or a communication is registered.
    ''' </summary>
    Public Event ActualizouDados(ByVal IDFaltaFuncionario As Integer, ByVal TipoFalta As String)

    ''' <summary>
    ''' Shared service used for every lookup, date calculation, validation and save on this form.
    ''' </summary>
    Private ServicoFaltas As New FaltasService
    Private ServicoComboBox As New ComboBoxService

    ''' <summary>
    ''' Tracks edits so the save button can warn about unsaved changes; PopulateForm switches it off
    ''' while loading and back on afterwards.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Together with idFaltaFuncionario this selects the form's mode, so both must be set before
    ''' PopulateForm; zero means no communication.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property idComunicacaoFalta As Integer

    ''' <summary>
    ''' Non-zero means an existing absence record is being edited, which locks the date and duration
    ''' controls in FillTextBoxes.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property idFaltaFuncionario As Integer

    ''' <summary>
    ''' True while PopulateForm is loading, so the type, convention and hours handlers skip their
    ''' side effects when the combos are filled programmatically.
    ''' </summary>
    Private Inicio As Boolean
    ''' <summary>
    ''' Cleared by cmbTipoFalta_SelectedValueChanged while it writes the code box, so
    ''' txtCodigoFalta_TextChanged does not look the code up again and reselect the combo.
    ''' </summary>
    Private MostraFalta As Boolean = True
    ''' <summary>
    ''' Pending absences of the same person, passed through to the generic registration dialog and
    ''' used to decide whether its button is shown.
    ''' </summary>
    Private _LFaltasND As New List(Of FaltaNaoDocente)
    Private _Processo As Integer = 0
    Private _Nome As String = ""
    ''' <summary>
    ''' Justification returned by JJustificacaoFalta; it is saved after the absence record exists,
    ''' because it needs that record's id.
    ''' </summary>
    Private _dtoJustificacaoFalta As DTOJustificacaoFalta = Nothing

    <System.ComponentModel.Browsable(False)>
    Public Property PK_Pessoal As Integer

    <System.ComponentModel.Browsable(False)>
    Public Property Ano_Lectivo As Integer

    ''' <summary>
    ''' Calcula a data de fim da falta
    ''' </summary>
    Private Sub CalculaDataFimFalta()
        ' Builds the "from ... to ..." label. For example, start 03/03 with 2 days of a type gives
        ' an end date computed by the service. With hours or half day the day count is 0, so the
        ' end equals the start. With no type selected the label is cleared.
        Dim msg As String = ""
        Dim dtm As Date = Me.dtpDataInicioFalta.Value.Date
        Dim strDataFim As String = dtm.ToShortDateString
        Dim VarIntNumDias As Integer = 0
        Dim VarIntTipoFalta As Integer = 0

        ' Non-numeric or empty text leaves the day count at 0, which skips the service call and
        ' keeps the end date equal to the start.
        If IsNumeric(txtNumeroDias.Text) Then
            VarIntNumDias = CInt(txtNumeroDias.Text)
        End If

        If Me.cmbTipoFalta.SelectedItem IsNot Nothing Then
            VarIntTipoFalta = cmbTipoFalta.SelectedValue
        End If

        ' For Portuguese-Mozambique schools, program administrators compute end dates without the
        ' school-year calendar; everyone else uses it. BtGravar repeats the same rule.
        Dim CalendarioAnoLectivo As Boolean = True
        If UserHelper.Escola_PortuguesaMocambique Then
            If UserHelper.TipoUtilizadorProgramaAdministrador Then
                CalendarioAnoLectivo = False
            End If
        End If

        If VarIntTipoFalta <> 0 Then


            If VarIntNumDias <> 0 Then
                strDataFim = (ServicoFaltas.DaDataFimMarcacaoFaltas(dtm, VarIntNumDias, VarIntTipoFalta, CalendarioAnoLectivo)).ToShortDateString
            End If
            msg = "(Marcação de " & dtm & " até " & strDataFim & ")"
        End If


        lblDiasMarcacao.Text = msg
    End Sub

    Public Sub PopulateForm(ByVal LFaltasND As List(Of FaltaNaoDocente),
                            ByVal Processo As Integer,
                            ByVal Nome As String)
        ' Sets up the form for its mode and loads data; the caller must set the id properties
        ' beforehand.
        Me.Cursor = Cursors.WaitCursor

        ' Must stay True until the combos and text boxes are filled, otherwise selecting values
        ' would clear the medical fields and recompute labels mid-load.
        Inicio = True

        'Assinala o controle de dados modificados
        dirtyWarning.SetWarningsToEnableTo(False)
        ' Captures the control state before loading so later edits can be detected against it.
        dirtyWarning.SetOriginalWarningControlTemplate()

        'Visibilidade
        btRegistarGenerico.Visible = False

        'Validações
        txtNumeroDias.Validator = PositiveInteger()

        _LFaltasND = LFaltasND
        _Processo = Processo
        _Nome = Nome

        ' No communication and no record means a standalone absence. A communication without a
        ' record means a new registration from it. Any record id means editing.
        If idComunicacaoFalta = 0 And idFaltaFuncionario = 0 Then
            Me.Text = "REGISTAR FALTA SEM COMUNICADO"
            Me.btInformacao.Visible = False
        ElseIf idFaltaFuncionario = 0 Then
            Me.Text = "REGISTAR FALTA"
            Me.btInformacao.Visible = True

            If _LFaltasND IsNot Nothing Then
                'Verifica se tem mais que um comunicado por marcar com o mesmo processo para marcar varios comunicados ao mesmo tempo
                Me.btRegistarGenerico.Visible = (From x In _LFaltasND Where x.idComunicacaoFalta <> 0 AndAlso x.idFaltaFuncionario = 0 AndAlso UCase(x.TipoAutorizacao) = "SIM").Count > 1
            End If
        Else
            Me.Text = "ALTERAR FALTA"
            Me.btInformacao.Visible = True
        End If

        ' Hours must be filled before FillTextBoxes, because it selects hour values by ID.
        FillComboBoxHoras()
        FillComboFaltas()
        FillComboConvencoes()

        'Carregar os dados existentes
        Me.FillTextBoxes()

        ' FillTextBoxes may already have cleared this flag; resetting it here covers the path
        ' where it did not.
        Inicio = False

        'Start tracking changes
        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default

        'MUNICIPIO sem acesso à marcação de faltas
        If UserHelper.PortalMunicipio Then
            ' Municipality portal users can view but not change anything; buttons other than the
            ' justification button are hidden rather than disabled.
            RecurseDisable(Me, False)
        End If
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first. It sets Enabled on text boxes, combos, check boxes and
    ''' grids, and sets Visible on buttons, leaving btJustificacao untouched.
    ''' </summary>
    Private Sub RecurseDisable(ByVal container As Control, ByVal state As Boolean)
        Dim ctrl As Control
        For Each ctrl In container.Controls
            If ctrl.HasChildren Then RecurseDisable(ctrl, state)

            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = state
            End If

            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = state
            End If

            If TypeOf ctrl Is Button Then
                If ctrl.Name <> Me.btJustificacao.Name Then
                    ctrl.Visible = state
                End If
            End If

            If TypeOf ctrl Is CheckBox Then
                ctrl.Enabled = state
            End If

            If TypeOf ctrl Is DataGridView Then
                ctrl.Enabled = state
            End If
        Next ctrl
    End Sub

    ''' <summary>
    ''' Offers 0 to 8 hours, with ID and text equal. Index 0 is zero hours, which the days and
    ''' half-day handlers rely on when they reset the combo to index 0.
    ''' </summary>
    Private Sub FillComboBoxHoras()
        Dim table As New DataTable
        table.Columns.Add("ID", GetType(Integer))
        table.Columns.Add("Descricao", GetType(String))
        table.AcceptChanges()

        Dim i As Integer
        For i = 0 To 8
            table.Rows.Add(i, i)
            table.AcceptChanges()
        Next

        Gui.FillCombo(Me.cmbHoras, table, "Descricao", "ID")
    End Sub

    ''' <summary>
    ''' Builds the absence-type list with a blank row of ID 0, which BtGravar treats as "no absence
    ''' chosen".
    ''' </summary>
    Private Sub FillComboFaltas()
        Dim table As New DataTable
        table.Columns.Add("ID", GetType(Integer))
        table.Columns.Add("Descricao", GetType(String))
        table.AcceptChanges()

        table.Rows.Add(0, " ")
        table.AcceptChanges()

        Dim ListaFaltasNaoMostra As List(Of Integer) = ServicoFaltas.GetListFaltasNaoMostra(False)
        Dim LFA As New List(Of String)
        ' Absences with letters F001 and F00 are never listed.
        LFA.Add("F001")
        LFA.Add("F00")

        For Each FaltaDto As DTOFaltas In ServicoComboBox.DaListaFaltas(UserHelper.EscolaMultiMoeda)
            Dim linha As String = ""

            If LFA.Contains(FaltaDto.Letra) Then Continue For

            ' Types on the service's hidden list are shown only when editing an existing record,
            ' so a stored type that is now hidden can still be displayed.
            If idFaltaFuncionario <> 0 OrElse (Not ListaFaltasNaoMostra.Contains(FaltaDto.PK_Falta)) Then

                ' Pads the separator so descriptions line up: "F1" gets four spaces and "F123"
                ' one. Letters of any other length get an empty description.
                Select Case Len(FaltaDto.Letra)
                    Case 2 : linha = FaltaDto.Letra & "    »  " & FaltaDto.Descricao
                    Case 3 : linha = FaltaDto.Letra & "  »  " & FaltaDto.Descricao
                    Case 4 : linha = FaltaDto.Letra & " »  " & FaltaDto.Descricao
                End Select

                table.Rows.Add(FaltaDto.PK_Falta, linha)
                table.AcceptChanges()
            End If
        Next

        cmbTipoFalta.DataSource = table.DefaultView
        cmbTipoFalta.DisplayMember = "Descricao"
        cmbTipoFalta.ValueMember = "ID"

        ' Starts on the blank row, so no type is selected until the user or FillTextBoxes picks
        ' one.
        cmbTipoFalta.SelectedValue = 0
    End Sub

    Private Sub FillComboConvencoes()
        Dim table As New DataTable
        table.Columns.Add("ID", GetType(Integer))
        table.Columns.Add("Descricao", GetType(String))
        table.AcceptChanges()

        For Each ConvencaoDto As DTOConvencaoMedicos In ServicoComboBox.DaListaConvencoesMedicos
            table.Rows.Add(ConvencaoDto.PK_Convencao, ConvencaoDto.Convencao)
            table.AcceptChanges()
        Next

        Gui.FillCombo(Me.cmbConvencao, table, "Descricao", "ID")
    End Sub

    Private Sub FillTextBoxes()
        ' Loaded even when idComunicacaoFalta is 0; in that case its values are not used.
        Dim CFalta As New InovarDal.DALPESSOAL.ComunicacaoFalta(idComunicacaoFalta)
        ' A standalone absence defaults to today and one day, with every duration control
        ' editable.
        If idComunicacaoFalta = 0 Then
            Me.dtpDataInicioFalta.Value = Date.Now.Date
            Me.txtNumeroDias.Text = "1"
            Me.cmbHoras.SelectedValue = 0
            Me.ckbMeioDia.Checked = False

            Me.dtpDataInicioFalta.Enabled = True
            Me.txtNumeroDias.Enabled = True
            Me.cmbHoras.Enabled = True
            Me.ckbMeioDia.Enabled = True
        Else
            Me.dtpDataInicioFalta.Value = CFalta.DiaFalta
            ' A communication with hours or half day shows 0 days; otherwise it shows its own day
            ' count. The start date stays fixed to the communication's day.
            Me.txtNumeroDias.Text = If(CFalta.Horas = 0 And CFalta.MeioDia = False, CFalta.NumDias, 0)
            Me.cmbHoras.SelectedValue = CFalta.Horas
            Me.ckbMeioDia.Checked = CFalta.MeioDia

            Me.dtpDataInicioFalta.Enabled = False
        End If

        txtCodigoFalta.Text = ""
        ' Clears any selection before an existing record's type is applied below.
        cmbTipoFalta.SelectedItem = Nothing

        'Se for uma falta já registada buscar todos os dados
        If idFaltaFuncionario <> 0 Then
            Me.dtpDataInicioFalta.Enabled = False
            Me.txtNumeroDias.Enabled = False
            Me.cmbHoras.Enabled = False
            Me.ckbMeioDia.Enabled = False

            ' An existing record always covers a single date, so it shows 1 day unless it is
            ' stored as hours or half day.
            Dim FF As New InovarDal.DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)
            Me.dtpDataInicioFalta.Value = FF.Data_Falta
            Me.txtNumeroDias.Text = If(FF.Horas = 0 And FF.MeioDia = False, 1, 0)
            Me.cmbHoras.SelectedValue = FF.Horas
            Me.ckbMeioDia.Checked = FF.MeioDia

            ' Cleared before selecting the stored type so the type handler runs. That handler sets
            ' PAMedico visibility, which the next check depends on.
            Inicio = False
            cmbTipoFalta.SelectedValue = FF.Id_Falta

            ' Medical convention data is loaded only when the stored type requires it; the centre
            ' fields are copied only if they are not DBNull.
            If PAMedico.Visible Then
                Dim JW As New InovarDal.DALPESSOAL.JustificacoesWeb(InovarDal.DALPESSOAL.JustificacoesWeb.Columns.Id_FaltaFuncionario, idFaltaFuncionario)

                cmbConvencao.SelectedValue = JW.Convencao
                Me.txtConvencao.Text = JW.NumConvencao
                Me.txtCedulaMedica.Text = JW.CedulaMedico

                If JW.CentroSaudeCodigo IsNot DBNull.Value Then
                    Me.txtCodigoCS.Text = JW.CentroSaudeCodigo
                End If

                If JW.CentroSaudeDescricao IsNot DBNull.Value Then
                    Me.txtDescricaoCS.Text = JW.CentroSaudeDescricao
                End If

            End If
        End If
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' Allowed window for standalone absences: 1 January of Ano_Lectivo to 31 December of the
        ' next year. For example, 2023 gives 01-01-2023 to 31-12-2024, because + binds tighter
        ' than &.
        Dim dtPeriodoInicio As Date = CDateMinha("01-01-" & Me.Ano_Lectivo)
        Dim dtPeriodoFim As Date = CDateMinha("31-12-" & Me.Ano_Lectivo + 1)
        Dim LDatas As New List(Of Date)
        Dim IDConvencao As Integer = 0
        Dim NConv As String = ""
        Dim CMed As String = ""
        Dim Obs As String = ""
        Dim IDFF As Integer = 0
        Dim IDFalta As Integer = 0
        Dim Horas As Integer = 0
        ' An unselected hours combo counts as 0 hours.
        If Me.cmbHoras.SelectedItem IsNot Nothing Then
            Horas = Me.cmbHoras.SelectedValue
        End If

        ' Date and duration checks apply only to standalone absences. A communication already
        ' fixed these values, so only its observations are copied.
        If idComunicacaoFalta = 0 Then 'Não está associada a um comunicado
            If VerificaDatasValidasAnoLectivo(Me.dtpDataInicioFalta.Value.Date, dtPeriodoInicio, dtPeriodoFim) = False Then Return

            If Trim(Me.txtNumeroDias.Text) = "" Then
                MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Return
            ElseIf CInt(Me.txtNumeroDias.Text) <= 0 And Me.cmbHoras.SelectedItem Is Nothing And Me.ckbMeioDia.Checked = False Then
                MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Return
            ElseIf CInt(Me.txtNumeroDias.Text) <= 0 And Me.cmbHoras.SelectedValue = 0 And Me.ckbMeioDia.Checked = False Then
                MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                Return
            ElseIf Horas <> 0 And Me.ckbMeioDia.Checked = True Then
                MostraMessageBox("Validação de Campos", "Não pode marcar Horas e Meio-Dia em simultâneo.")
                Return
            End If
        Else
            Obs = New InovarDal.DALPESSOAL.ComunicacaoFalta(idComunicacaoFalta).Observacoes
        End If

        ' Both an empty selection and the blank row with ID 0 count as no absence.
        If Me.cmbTipoFalta.SelectedItem Is Nothing Then
            MostraMessageBox("Validação de Campos", "Não indicou a Falta.")
            Return
        End If
        IDFalta = Me.cmbTipoFalta.SelectedValue
        If IDFalta = 0 Then
            MostraMessageBox("Validação de Campos", "Não indicou a Falta.")
            Return
        End If

        ' Absence types that need a medical convention collect convention, centre number and
        ' doctor's licence. Only continental schools must pass the format checks: 6 numeric digits
        ' for the centre and exactly 5 digits for the licence.
        If ServicoFaltas.FaltaComConvencaoMedica(IDFalta) Then
            If UserHelper.EscolaEscolaContinente Then
                If (Me.cmbConvencao.SelectedItem Is Nothing) Then
                    MostraMessageBox("Validação de Campos", "Convenção inválida.")
                    Me.cmbConvencao.Focus()
                    Exit Sub
                ElseIf (Trim(Me.txtConvencao.Text) = "") Then
                    MostraMessageBox("Validação de Campos", "Não indicou o Número do Centro de Saúde.")
                    Me.txtConvencao.Focus()
                    Exit Sub
                ElseIf (Len(Me.txtConvencao.Text) < 6) Then
                    MostraMessageBox("Validação de Campos", "O Número do Centro de Saúde é inválido (tem que ter 6 algarismos).")
                    Me.txtConvencao.Focus()
                    Exit Sub
                ElseIf Not IsNumeric(Me.txtConvencao.Text) Then
                    MostraMessageBox("Validação de Campos", "O Número do Centro de Saúde é inválido (tem que ter 6 algarismos).")
                    Me.txtConvencao.Focus()
                    Exit Sub
                ElseIf (Trim(Me.txtCedulaMedica.Text) = "") Then
                    MostraMessageBox("Validação de Campos", "Não indicou a Cédula do Médico.")
                    Me.txtCedulaMedica.Focus()
                    Exit Sub
                ElseIf (Not (Len(Me.txtCedulaMedica.Text) = 5)) Then
                    MostraMessageBox("Validação de Campos", "A Cédula do Médico é inválida (tem que ter 5 algarismos).")
                    Me.txtCedulaMedica.Focus()
                    Exit Sub
                ElseIf (Not IsNumeric(Me.txtCedulaMedica.Text)) Then
                    MostraMessageBox("Validação de Campos", "A Cédula do Médico é inválida (tem que ter 5 algarismos sem letras).")
                    Me.txtCedulaMedica.Focus()
                    Exit Sub
                Else

                    ' Last continental check: the service confirms the health-centre code or
                    ' description fits the chosen convention.
                    If Not (New FaltasService().CheckCentroSaudeValidoPelaConvencao(Me.cmbConvencao.SelectedValue, Me.txtCodigoCS.Text, Me.txtDescricaoCS.Text)) Then
                        MostraMessageBox("Validação de Campos", "Não indicou o Código ou Designação do Centro de Saude")
                        Me.txtCodigoCS.Focus()
                        Exit Sub
                    End If
                End If
            End If

            ' Values are gathered whether or not the checks ran; empty fields stay as 0 or an
            ' empty string.
            If (Not (Me.cmbConvencao.SelectedItem Is Nothing)) Then
                IDConvencao = Me.cmbConvencao.SelectedValue
            End If

            If Trim(Me.txtConvencao.Text) <> "" Then
                NConv = Me.txtConvencao.Text
            End If

            If (Trim(Me.txtCedulaMedica.Text) <> "") Then
                CMed = Me.txtCedulaMedica.Text
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim FaltasNormal As Boolean = False
        Dim NumDias As Integer = 0
        ' More than one day takes the date-range path. Anything else, including 0 days with hours
        ' or half day, is saved as a single day with NumDias 1.
        If IsNumeric(Me.txtNumeroDias.Text) AndAlso CInt(Me.txtNumeroDias.Text) > 1 Then
            FaltasNormal = False
            NumDias = Me.txtNumeroDias.Text
        Else
            FaltasNormal = True
            NumDias = 1
        End If

        Dim DataFalta As String = Me.dtpDataInicioFalta.Value.ToShortDateString
        Dim CalendarioAnoLectivo As Boolean = True
        If UserHelper.Escola_PortuguesaMocambique Then
            If UserHelper.TipoUtilizadorProgramaAdministrador Then
                CalendarioAnoLectivo = False
            End If
        End If
        ' Computed for both paths; the range path uses it as the last date, and the post-save
        ' checks use its month.
        Dim DFalta = ServicoFaltas.DaDataFimMarcacaoFaltas(Me.dtpDataInicioFalta.Value.Date, NumDias, IDFalta, CalendarioAnoLectivo)

        If FaltasNormal = True Then 'Faltas somente de um dia

            If CalendarioAnoLectivo = True Then
                If ServicoFaltas.FaltaDeDiasUteis(IDFalta) Then

                    ' On the school-year calendar, working-day absence types cannot start on a
                    ' Saturday, a Sunday or a holiday.
                    If (Me.dtpDataInicioFalta.Value.DayOfWeek = DayOfWeek.Sunday) Or (Me.dtpDataInicioFalta.Value.DayOfWeek = DayOfWeek.Saturday) Or (ServicoFaltas.VerificaDataEFeriado(CDateMinha(DataFalta)) = True) Then
                        Me.Cursor = Cursors.Default
                        MostraMessageBox("Validação de Dados", "Não pode marcar esta Falta neste dia.")
                        Return
                    End If
                End If
            End If

            If (idFaltaFuncionario = 0) Then
                ' Only new single-day records are checked for a clash. Result 4 is the case
                ' reported as an absence already existing that day.
                Dim VerificaPodeGravarNoDia = ServicoFaltas.VerificaPodeGravarFaltaNoDia(Me.PK_Pessoal, CDateMinha(DataFalta), False, 0, False, Horas, Me.ckbMeioDia.Checked)
                If VerificaPodeGravarNoDia = 4 Then
                    Me.Cursor = Cursors.Default
                    MostraMessageBox("Validação de Dados", "Já existe uma falta neste dia.")
                    Return
                End If
            End If
        Else 'Escreve nos dias que o funcionário estiver disponível para marcar faltas anual/ano letivo
            ' A range is rejected if any date between start and end is already marked.
            Dim LDatasMarcadas As List(Of Date) = ServicoFaltas.VerificaJaExistemFaltasMarcadas(Me.PK_Pessoal, CDateMinha(DataFalta), DFalta.Date)

            If LDatasMarcadas.Count <> 0 Then
                Me.Cursor = Cursors.Default
                MostraMessageBox("Validação de Dados", "Já existem faltas entre " & DataFalta & " e " & DFalta & ".")
                Return
            End If
        End If

        Dim IDTM As Integer = 0
        If FaltasNormal Then 'Somente um dia de falta
            Dim DiaGrupo As Integer
            ' Records from a communication reuse that communication's group number; standalone
            ' records open a new group, one above the last one used.
            If idComunicacaoFalta <> 0 Then
                DiaGrupo = ServicoFaltas.DaGrupoRegistoFaltasPelaComunicacao(idComunicacaoFalta)
            Else
                DiaGrupo = ServicoFaltas.DaUltimoGrupoRegistoFalta + 1
            End If

            If idFaltaFuncionario <> 0 Then
                ' Editing keeps the record's existing deferral date; a new record passes an empty
                ' one.
                Dim FF As New InovarDal.DALPESSOAL.FaltasFuncionario(idFaltaFuncionario)
                'Caso dia Idêntico o utilizador é Avisado
                'Caso sucesso regista a falta
                IDTM = ServicoFaltas.GravaFaltasNormal(idFaltaFuncionario, Me.PK_Pessoal, DataFalta, 0, IDFalta, False, IDConvencao, NConv, CMed, Me.ckbMeioDia.Checked, Horas, FF.DataDeferido.ToShortDateString, Obs, idComunicacaoFalta, DiaGrupo, False, Trim(txtCodigoCS.Text), Trim(txtDescricaoCS.Text), UserHelper.LogUtilizadorIP, False)
            Else
                IDTM = ServicoFaltas.GravaFaltasNormal(0, Me.PK_Pessoal, DataFalta, 0, IDFalta, False, IDConvencao, NConv, CMed, Me.ckbMeioDia.Checked, Horas, "", Obs, idComunicacaoFalta, DiaGrupo, False, Trim(txtCodigoCS.Text), Trim(txtDescricaoCS.Text), UserHelper.LogUtilizadorIP, False)
            End If

            ' IDFF stays 0 if the save returned 0, which also prevents saving the justification
            ' below.
            If IDTM <> 0 Then
                IDFF = IDTM
            End If
        Else
            Dim LFaltasFunc As New List(Of DTOFaltasFuncionario) 'Usado porque no futuro quando gravar escola de cabo verde stamos a enviar faltas
            ' The list passed in is empty; the service returns the id used to attach the
            ' justification.
            IDFF = ServicoFaltas.GravaFaltasEntraDatas(CDateMinha(DataFalta), DFalta.Date, Me.PK_Pessoal, IDFalta, IDConvencao, NConv, CMed, LFaltasFunc, False, "", Obs, idComunicacaoFalta, False, UserHelper.LogUtilizadorIP, False, Trim(txtCodigoCS.Text), Trim(txtDescricaoCS.Text))
        End If

        ' The justification collected earlier is linked to the saved record's id and saved only
        ' when the save produced an id.
        If _dtoJustificacaoFalta IsNot Nothing AndAlso IDFF > 0 Then
            Dim jFaltasService As New InovarServices.Pessoal.FaltasService
            _dtoJustificacaoFalta._FKFaltaFuncionario = IDFF
            jFaltasService.SaveJustificacaoFalta(_dtoJustificacaoFalta, UserHelper.LogUtilizadorIP)
        End If

        ' Notifies the caller before closing, using the id from the single-day path; the range
        ' path passes 0 here.
        VerificaEventos(IDTM, IDFalta)

        Me.Cursor = Cursors.Default

        ' The record is already saved, so the limit checks below can only warn; they cannot undo
        ' or block the save.
        Me.Close()
        Me.Dispose()

        Dim DataInicioAno As Date = New Date(UserHelper.AnoCivilAtivoNaSessao, 1, 1).Date
        Dim DataFimAno As Date = New Date(UserHelper.AnoCivilAtivoNaSessao, 12, 31).Date
        Dim DataInicioAnoDFalta As Date = New Date(DFalta.Year, DFalta.Month, 1).Date
        ' Last day of DFalta's month: the first of the next month minus one day. For example,
        ' DFalta 14/02/2024 gives 29/02/2024.
        Dim DataFinalAnoDFalta As Date = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, New Date(DFalta.Year, DFalta.Month, 1))).Date
        ' Select Case True runs only the first case whose letter list contains the chosen absence
        ' id.
        Select Case True
            Case ServicoFaltas.DaIDFaltaPelaLetra({"F51", "F52"}.ToList).Contains(IDFalta)
                Dim check As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew).CheckFaltas102AtingiuLimite(Me.PK_Pessoal, False, DataInicioAno, DFalta.Date)
                If check.Item1 Then
                    MostraMessageBox("Aviso - Faltas artº.102", check.Item2)
                    Exit Sub
                End If
            ' For these sickness letters the service decides whether a medical board report may be
            ' needed. Hours or half day with them triggers a further warning.
            Case ServicoFaltas.DaIDFaltaPelaLetra({"F1", "F8", "F9", "F10", "F11", "F19"}.ToList).Contains(IDFalta)
                Dim check As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew).CheckFaltasDoencaPedirJuntaMedica(Me.PK_Pessoal, dtPeriodoInicio, Me.dtpDataInicioFalta.Value.Date, DFalta.Date)
                If check.Item1 Then
                    MostraMessageBox("Aviso - Faltas Doença", "Verificar a necessidade de relatório da junta médica.")
                End If

                If ckbMeioDia.Checked OrElse Horas <> 0 Then
                    MostraMessageBox("Aviso - Faltas doença", "Marcou faltas de docença a horas ou meios dias.")
                    Exit Sub
                End If
            Case ServicoFaltas.DaIDFaltaPelaLetra({"F12"}.ToList).Contains(IDFalta)
                Dim check As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew).CheckFaltasF12AtingiuLimite(Me.PK_Pessoal, DataInicioAno, Me.dtpDataInicioFalta.Value.Date, DFalta.Date)
                If check.Item1 Then
                    MostraMessageBox("Aviso - Faltas Doença", "Verificar a necessidade de relatório da junta médica.")
                    Exit Sub
                End If
            Case ServicoFaltas.DaIDFaltaPelaLetra({"F49"}.ToList).Contains(IDFalta)
                Dim check As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew).CheckFaltasF49AtingiuLimite(Me.PK_Pessoal, False, DataInicioAno, DataFinalAnoDFalta)
                If check.Item1 Then
                    MostraMessageBox("Aviso - Faltas Atividade Sindical (Delegado)", check.Item2)
                    Exit Sub
                End If
            Case ServicoFaltas.DaIDFaltaPelaLetra({"F50"}.ToList).Contains(IDFalta)
                Dim check As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew).CheckFaltasF50AtingiuLimite(Me.PK_Pessoal, False, DataInicioAno, DataFinalAnoDFalta)
                If check.Item1 Then
                    MostraMessageBox("Aviso - Faltas Atividade Sindical (Dirigente)", check.Item2)
                    Exit Sub
                End If
            Case ServicoFaltas.DaIDFaltaPelaLetra({"F48"}.ToList).Contains(IDFalta)
                Dim check As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew).CheckFaltasF48AtingiuLimite(Me.PK_Pessoal, False, DataInicioAno, DataFimAno)
                If check.Item1 Then
                    MostraMessageBox("Aviso - Faltas Atividade Sindical (Reuniões)", check.Item2)
                    Exit Sub
                End If
            Case ServicoFaltas.DaIDFaltaPelaLetra({"F123"}.ToList).Contains(IDFalta)
                Dim check As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew).CheckFaltasF123AtingiuLimite(Me.PK_Pessoal, DataInicioAno, DataFimAno)
                If check.Item1 Then
                    MostraMessageBox("Aviso - Autodeclaração de Doença", check.Item2)
                    Exit Sub
                End If
            Case ServicoFaltas.DaIDFaltaPelaLetra({"F129"}.ToList).Contains(IDFalta)
                ' F129 is checked only against the month of DFalta, unlike the other letters,
                ' which start from 1 January.
                Dim check As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew).CheckFaltasF129AtingiuLimite(Me.PK_Pessoal, DataInicioAnoDFalta, DataFinalAnoDFalta)
                If check.Item1 Then
                    MostraMessageBox("Aviso - Faltas endometriose / adenomiose", check.Item2)
                    Exit Sub
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Chooses the event from the form's mode. A standalone edit or any communication raises
    ''' ActualizouDados with the absence description; a brand-new standalone absence raises
    ''' GravouDados.
    ''' </summary>
    Private Sub VerificaEventos(ByVal IDFFuncionario As Integer, ByVal IDFalta As Integer)
        Dim falta As New InovarDal.DALPESSOAL.Falta(IDFalta)

        If idComunicacaoFalta = 0 Then
            If idFaltaFuncionario <> 0 Then
                'Actualizou falta orfão
                RaiseEvent ActualizouDados(IDFFuncionario, falta.Descr)
            Else
                'Gravou falta sem comunicado
                RaiseEvent GravouDados()
            End If
        Else
            RaiseEvent ActualizouDados(IDFFuncionario, falta.Descr)
        End If
    End Sub

    Private Sub txtCodigoFalta_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoFalta.TextChanged
        ' Reacts only to numeric input and only when the type combo is not the one writing the
        ' text.
        If IsNumeric(Me.txtCodigoFalta.Text) = False Or Trim(Me.txtCodigoFalta.Text) = "" Or MostraFalta = False Then Exit Sub

        ' The box holds just the number, so typing 12 looks up letter F12. An unknown letter
        ' clears both the box and the combo.
        Dim IDFalta As Integer = ServicoFaltas.DaIDFaltaPelaLetra("F" & Me.txtCodigoFalta.Text)

        If IDFalta = 0 Then
            MostraMessageBox("Registo Faltas", "Falta inválida.")
            Me.txtCodigoFalta.Text = ""
            Me.cmbTipoFalta.SelectedValue = 0
            Me.txtCodigoFalta.Focus()
            Exit Sub
        Else
            Me.cmbTipoFalta.SelectedValue = IDFalta
        End If
    End Sub

    Private Sub cmbTipoFalta_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTipoFalta.SelectedValueChanged
        ' Ignored during loading and when nothing is selected.
        If Inicio = True Or Me.cmbTipoFalta.SelectedIndex = -1 Or Me.cmbTipoFalta.SelectedItem Is Nothing Then Exit Sub

        Dim CodLetraFalta As Integer = ServicoFaltas.DaLetraFaltaNumeroPeloID(CInt(Me.cmbTipoFalta.SelectedValue))

        ' Blocks txtCodigoFalta_TextChanged while the numeric code is written back, avoiding a
        ' second lookup.
        MostraFalta = False
        If CodLetraFalta <> 0 Then
            Me.txtCodigoFalta.Text = CodLetraFalta
        End If

        'validação para faltas com convenção médica
        If ServicoFaltas.FaltaComConvencaoMedica(Me.cmbTipoFalta.SelectedValue) Then
            Me.cmbConvencao.SelectedIndex = -1
            Me.txtConvencao.Text = ""
            Me.txtCedulaMedica.Text = ""
            Me.txtCodigoCS.Text = ""
            Me.txtDescricaoCS.Text = ""

            Me.PAMedico.Visible = True
        Else
            Me.PAMedico.Visible = False
        End If

        CalculaDataFimFalta()

        ' These sickness types grey out the hours and half-day controls by colour only; the
        ' controls stay usable, and BtGravar warns after saving if they were used.
        If ServicoFaltas.DaIDFaltaPelaLetra({"F1", "F8", "F9", "F10", "F11", "F12", "F19"}.ToList).Contains(Me.cmbTipoFalta.SelectedValue) = True Then 'faltas sem horas e meio dia
            Me.cmbHoras.BackColor = Drawing.Color.LightGray
            Me.ckbMeioDia.ForeColor = Drawing.Color.LightGray
        Else
            Me.cmbHoras.BackColor = Me.txtNumeroDias.BackColor
            Me.ckbMeioDia.ForeColor = Me.txtNumeroDias.ForeColor
        End If

        MostraFalta = True
    End Sub

    Private Sub cmbConvencao_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbConvencao.SelectedValueChanged
        ' During loading, or with no selection, the stored convention number is left unchanged.
        If Inicio = True Or Me.cmbConvencao.SelectedItem Is Nothing Then Exit Sub

        Dim NConvencao As String = ServicoFaltas.DaNumeroConvencaoMedica(Me.cmbConvencao.SelectedValue)

        ' Conventions with a fixed number fill it in and lock the box; the others let the user
        ' type one.
        If NConvencao = "" Then
            Me.txtConvencao.Text = ""
            Me.txtConvencao.Enabled = True
        Else
            Me.txtConvencao.Text = NConvencao
            Me.txtConvencao.Enabled = False
        End If

    End Sub

    Private Sub btInformacao_Click(sender As Object, e As EventArgs) Handles btInformacao.Click
        Dim FaltasCompleta As JFaltasCompletaNaoDocente = New JFaltasCompletaNaoDocente() With {
            .idComunicacaoFalta = idComunicacaoFalta,
            .idFaltaFuncionario = idFaltaFuncionario
        }

        ' Opens the full details view for the same communication or record, as a modal dialog.
        FaltasCompleta.PopulateForm(Nothing, Me._PK_Pessoal)

        FaltasCompleta.ShowDialog()
    End Sub

    Private Sub txtNumeroDias_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumeroDias.EnterKeyDown
        ' A non-zero day count switches off hours and half day. The resulting hours change is
        ' index 0, so its handler does nothing.
        If Me.txtNumeroDias.Text <> "0" Then
            Me.cmbHoras.SelectedIndex = 0
            Me.ckbMeioDia.Checked = False
            CalculaDataFimFalta()
        End If
    End Sub

    Private Sub ckbMeioDia_CheckedChanged(sender As Object, e As EventArgs) Handles ckbMeioDia.CheckedChanged
        ' Half day sets days to 0 and hours to index 0. Unchecking does nothing, so the hours
        ' handler can clear this box without a loop.
        If Me.ckbMeioDia.Checked Then
            Me.txtNumeroDias.Text = "0"
            Me.cmbHoras.SelectedIndex = 0
            CalculaDataFimFalta()
        End If
    End Sub

    Private Sub cmbHoras_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbHoras.SelectedValueChanged
        If Not Inicio Then
            ' Any non-zero hour sets days to 0 and clears half day; index 0 is ignored, so the
            ' other handlers can reset it freely.
            If Me.cmbHoras.SelectedIndex <> 0 Then
                Me.txtNumeroDias.Text = "0"
                Me.ckbMeioDia.Checked = False
                CalculaDataFimFalta()
            End If
        End If
    End Sub

    Private Sub dtpDataInicioFalta_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataInicioFalta.ValueChanged
        CalculaDataFimFalta()
    End Sub

    Private Sub txtConvencao_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtConvencao.EnterKeyDown
        ' When the selected convention's ID is 6, the number typed is also copied into the
        ' health-centre code box.
        If Me.cmbConvencao.SelectedItem IsNot Nothing AndAlso Me.cmbConvencao.SelectedValue = 6 Then
            Me.txtCodigoCS.Text = Me.txtConvencao.Text
        End If
    End Sub

    Private Sub JRegistoNaoDocente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Save button and change handlers are wired on Load; tracking only starts once
        ' PopulateForm re-enables it.
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    Private Sub btRegistarGenerico_Click(sender As Object, e As EventArgs) Handles btRegistarGenerico.Click
        Dim JRFG As New JRegistarFaltasGenerico

        ' When the generic dialog saves, RegistouGenerico closes this form and raises
        ' GravouDadosGlobal, because those records replace this single registration.
        AddHandler JRFG.GravouRegistoFaltas, AddressOf RegistouGenerico

        JRFG.PopulateForm(Me.PK_Pessoal, _Processo, _Nome, False, Nothing, _LFaltasND)
        JRFG.ShowDialog()

    End Sub

    Private Sub RegistouGenerico()
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDadosGlobal()
    End Sub


    Private Sub btJustificacao_Click(sender As Object, e As EventArgs) Handles btJustificacao.Click
        Dim jjf As New JJustificacaoFalta

        AddHandler jjf.GravouDados, AddressOf RegistouJustificacaoFalta

        ' The justification dialog opens for this person and start date; its result is only kept
        ' in memory until BtGravar saves the absence.
        jjf.PopulateForm(0, Me._PK_Pessoal, Me.dtpDataInicioFalta.Value.Date, False, True)
        jjf.ShowDialog()

    End Sub

    ''' <summary>
    ''' Overwrites any previous justification, so the last one registered before saving is the one
    ''' stored.
    ''' </summary>
    Private Sub RegistouJustificacaoFalta(dtoJustificacaoFalta As DTOJustificacaoFalta)
        _dtoJustificacaoFalta = dtoJustificacaoFalta
    End Sub
End Class
