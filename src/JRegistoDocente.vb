' Registers a new absence for a staff member, or changes an existing one, optionally starting from
' an absence communication. The caller sets idComunicacaoFalta, idFaltaFuncionario, PK_Pessoal and
' Ano_Lectivo and then calls PopulateForm, which picks the mode, fills both combos and loads the
' field values. The absence-type combo and the numeric code box keep each other in sync, and edits
' to the date, days or periods recompute the end-date label. The Inicio and MostraFalta flags stop
' the change handlers from reacting to values the code sets itself. btGravar_Click validates the
' input and saves either one day or a date range through FaltasService, attaches any justification
' captured from JJustificacaoFalta, raises the form's events, closes the form and then shows limit
' warnings for the absence type.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarDal.DALPESSOAL
Imports Gizmox.WebGUI.Common.Resources
Imports System.Drawing
Imports i9.Utilizadores.UI
Imports Gizmox.WebGUI.Common.Interfaces
Imports InovarServices.DALDTOsPESSOAL
Public Class JRegistoDocente
    Inherits InovarMais.Core.Web.FormBase


    ''' <summary>
    ''' Raised by VerificaEventos only for a new absence registered with no communication and no
    ''' existing record.
    ''' </summary>
    Public Event GravouDados()
    ''' <summary>
    ''' Raised after the generic multi-communication registration dialog reports a save; this form
    ''' has already closed by then.
    ''' </summary>
    Public Event GravouDadosGlobal()
    ''' <summary>
    ''' Raised when a communication or an existing record was saved, with the id returned by the
    ''' single-day save and the description of the absence type.
    ''' </summary>
    Public Event ActualizouDados(IDFaltaFuncionario As Integer, TipoFalta As String)
    Private ServicoFaltas As New InovarServices.Pessoal.FaltasService
    Private ServicoComboBox As New InovarServices.GLOBAL_.ComboBoxService
    ''' <summary>
    ''' Turned off while PopulateForm loads values so those assignments are not flagged as user
    ''' edits, and turned on again at its end; the Load handler binds it to btGravar.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' True while PopulateForm runs so the combo change handlers exit early; FillTextBoxes clears
    ''' it before selecting the stored type so the type handler runs once for that type.
    ''' </summary>
    Private Inicio As Boolean
    ''' <summary>
    ''' Cleared while the type handler writes the code box, so that txtCodigoFalta_TextChanged does
    ''' not look the code up again and reselect the combo.
    ''' </summary>
    Private MostraFalta As Boolean = True
    ''' <summary>
    ''' List, process number and name kept only to pass on to the generic registration dialog.
    ''' </summary>
    Private _LFaltasD As New List(Of FaltaDocente)
    Private _Processo As Integer = 0
    Private _Nome As String = ""
    ''' <summary>
    ''' Justification returned by the justification dialog; it is saved only after a successful
    ''' save, once its foreign key is set to the new record id.
    ''' </summary>
    Private _dtoJustificacaoFalta As DALDTOsPESSOAL.DTOJustificacaoFalta = Nothing

    ''' <summary>
    ''' Must be set before PopulateForm; zero means the absence does not come from a communication.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property idComunicacaoFalta As Integer
    ''' <summary>
    ''' Must be set before PopulateForm; non-zero puts the form in change mode, which locks the date
    ''' and amount fields.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property idFaltaFuncionario As Integer
    <System.ComponentModel.Browsable(False)>
    Public Property PK_Pessoal As Integer
    ''' <summary>
    ''' Only used to bound the start date to 1 September of this year through 31 August of the next
    ''' year.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property Ano_Lectivo As Integer

    ''' <summary>
    ''' Writes the marking span into the label. The end date comes from the service and is used only
    ''' when both a type and a non-zero day count are present; otherwise the end date equals the
    ''' start date. For example, with a type chosen and 3 days, the service receives the start date,
    ''' 3 and the type id. When no type is selected, the label is cleared.
    ''' </summary>
    Private Sub CalculaDataFimFalta()
        Dim datafim As String = ""
        Dim DataInicio As Date = dtpDataInicioFalta.Value.Date
        Dim dtsemana As String = DataInicio.ToShortDateString
        Dim Numerodias As Integer = 0
        Dim IDFalta As Integer = 0

        ' Non-numeric text counts as zero days, so the end date stays equal to the start date.
        If IsNumeric(txtNumeroDias.Text) Then
            Numerodias = CInt(txtNumeroDias.Text)
        End If

        If Not cmbTipoFalta.SelectedItem Is Nothing Then
            IDFalta = CInt(cmbTipoFalta.SelectedValue)
        End If

        If IDFalta <> 0 Then
            If Numerodias <> 0 Then
                dtsemana = ServicoFaltas.DaDataFimMarcacaoFaltas(DataInicio, Numerodias, IDFalta, True).ToShortDateString
            End If

            datafim = "(Marcação de " & DataInicio & " até " & dtsemana & ")"
        End If

        lblDiasMarcacao.Text = datafim
    End Sub

    ''' <summary>
    ''' Sets the caption and buttons by mode and fills the combos before the fields, because
    ''' FillTextBoxes selects values that must already exist in the combos.
    ''' </summary>
    Public Sub PopulateForm(LFaltasD As List(Of FaltaDocente), Processo As Integer, Nome As String)
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        txtNumeroDias.Validator = Utils.PositiveInteger()
        txtNumeroTempos.Validator = Utils.PositiveInteger()


        _LFaltasD = LFaltasD
        _Processo = Processo
        _Nome = Nome

        ' Both ids zero means a free registration, a communication id alone means registering from
        ' a communication, and any record id means changing that record.
        If idComunicacaoFalta = 0 And idFaltaFuncionario = 0 Then
            Me.Text = "REGISTAR FALTA SEM COMUNICADO"
            btInformacao.Visible = False
        ElseIf idFaltaFuncionario = 0 Then
            Me.Text = "REGISTAR FALTA"
            btInformacao.Visible = True
            If _LFaltasD IsNot Nothing Then
                ' The generic button appears only when the list holds more than one communication
                ' that has no record yet and whose TipoAutorizacao is "SIM" in any letter case.
                btRegistarGenerico.Visible = _LFaltasD.Where(Function(x) x.idComunicacaoFalta <> 0 AndAlso x.idFaltaFuncionario = 0 AndAlso UCase(x.TipoAutorizacao) = "SIM").Count > 1
            End If
        Else
            Me.Text = "ALTERAR FALTA"
            btInformacao.Visible = True
        End If

        FillComboFaltas()
        FillComboConvencoes()
        FillTextBoxes()

        Inicio = False
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds the type list with a blank row of ID 0, which the save and end-date code treat as no
    ''' selection. Codes F001 and F00 are always left out. Types returned by GetListFaltasNaoMostra
    ''' are hidden only for new absences, so that in change mode the stored type can still be
    ''' selected.
    ''' </summary>
    Private Sub FillComboFaltas()
        Dim Lista As New DataTable
        Lista.Columns.Add("ID", GetType(Int32))
        Lista.Columns.Add("Descricao", GetType(String))
        Lista.AcceptChanges()
        Lista.Rows.Add(0, " ")
        Lista.AcceptChanges()

        Dim LFaltasSNM As List(Of Integer) = ServicoFaltas.GetListFaltasNaoMostra(True)
        Dim ListaFaltasNaoMarcar As New List(Of String)
        ListaFaltasNaoMarcar.Add("F001")
        ListaFaltasNaoMarcar.Add("F00")
        Dim LFaltas As List(Of DTOFaltas) = ServicoComboBox.DaListaFaltas(UserHelper.EscolaMultiMoeda)

        For Each item As DTOFaltas In LFaltas
            Dim descricao As String = ""

            If ListaFaltasNaoMarcar.Contains(item.Letra) = False Then
                If idFaltaFuncionario <> 0 OrElse Not LFaltasSNM.Contains(item.PK_Falta) Then
                    ' Pads according to the code length so the separator lines up, for example
                    ' "F1" becomes "F1    »  " plus the description. Codes that are not 2 to 4
                    ' characters long get an empty description.
                    Select Case Len(item.Letra)
                        Case 2
                            descricao = item.Letra & "    »  " & item.Descricao
                        Case 3
                            descricao = item.Letra & "  »  " & item.Descricao
                        Case 4
                            descricao = item.Letra & " »  " & item.Descricao
                    End Select

                    Lista.Rows.Add(item.PK_Falta, descricao)
                    Lista.AcceptChanges()
                End If
            End If
        Next

        cmbTipoFalta.DataSource = Lista.DefaultView
        cmbTipoFalta.DisplayMember = "Descricao"
        cmbTipoFalta.ValueMember = "ID"
        ' Selects the blank row.
        cmbTipoFalta.SelectedValue = 0
    End Sub

    ''' <summary>
    ''' Lists the medical conventions with no blank row.
    ''' </summary>
    Private Sub FillComboConvencoes()
        Dim Lista As New DataTable

        Lista.Columns.Add("ID", GetType(System.Int32))
        Lista.Columns.Add("Descricao", GetType(System.String))
        Lista.AcceptChanges()

        For Each Conv As DTOConvencaoMedicos In ServicoComboBox.DaListaConvencoesMedicos()
            Lista.Rows.Add(Conv.PK_Convencao, Conv.Convencao)
            Lista.AcceptChanges()
        Next

        Gui.FillCombo(cmbConvencao, Lista, "Descricao", "ID")
    End Sub

    ''' <summary>
    ''' Loads the start date and amounts from the communication when there is one and locks its
    ''' date. It then clears the type, and in change mode it locks all amount fields and overwrites
    ''' them from the stored record, including the medical fields.
    ''' </summary>
    Private Sub FillTextBoxes()
        Dim FaltaEnvioComunicacao As New ComunicacaoFalta(idComunicacaoFalta)

        If idComunicacaoFalta = 0 Then
            dtpDataInicioFalta.Value = Now.Date
            txtNumeroDias.Text = "1"
            txtNumeroTempos.Text = "0"
            ckbSegundaFaltaDia.Checked = False
            dtpDataInicioFalta.Enabled = True
            txtNumeroDias.Enabled = True
            txtNumeroTempos.Enabled = True
            ckbSegundaFaltaDia.Enabled = True
        Else
            dtpDataInicioFalta.Value = FaltaEnvioComunicacao.DiaFalta

            ' Days are shown only for a full-day absence, meaning no periods and no second absence
            ' that day. For example, Tempos 3 gives days "0" and periods "3".
            txtNumeroDias.Text = If(FaltaEnvioComunicacao.Tempos = 0 And Not FaltaEnvioComunicacao.SegFaltaDia, FaltaEnvioComunicacao.NumDias, 0)

            txtNumeroTempos.Text = FaltaEnvioComunicacao.Tempos
            ckbSegundaFaltaDia.Checked = FaltaEnvioComunicacao.SegFaltaDia
            dtpDataInicioFalta.Enabled = False
        End If

        txtCodigoFalta.Text = ""
        cmbTipoFalta.SelectedItem = Nothing

        'Se for Alteração vai buscar os dados
        If idFaltaFuncionario <> 0 Then
            dtpDataInicioFalta.Enabled = False
            txtNumeroDias.Enabled = False
            txtNumeroTempos.Enabled = False
            ckbSegundaFaltaDia.Enabled = False

            Dim FaltasFunc As New FaltasFuncionario(idFaltaFuncionario)

            dtpDataInicioFalta.Value = FaltasFunc.Data_Falta
            ' A stored full-day record shows 1 day and any other record shows 0, so a single
            ' record is never shown as several days.
            txtNumeroDias.Text = If(FaltasFunc.Tempo = 0 And Not FaltasFunc.FaltaSegDia, 1, 0)
            txtNumeroTempos.Text = FaltasFunc.Tempo
            ckbSegundaFaltaDia.Checked = FaltasFunc.FaltaSegDia

            Inicio = False

            ' Inicio is already false here, so the type handler runs. It shows the medical panel
            ' and clears those fields, which are filled again from the justification just below.
            cmbTipoFalta.SelectedValue = FaltasFunc.Id_Falta

            ' Depends on the handler above having set the panel's visibility for the stored type.
            If PAMedico.Visible Then
                Dim Justfic As New JustificacoesWeb(JustificacoesWeb.Columns.Id_FaltaFuncionario, idFaltaFuncionario)

                cmbConvencao.SelectedValue = Justfic.Convencao
                txtConvencao.Text = Justfic.NumConvencao
                txtCedulaMedica.Text = Justfic.CedulaMedico
                ' The health-centre code and description are copied only when they are not DBNull.
                If Justfic.CentroSaudeCodigo IsNot DBNull.Value Then
                    txtCodigoCS.Text = Justfic.CentroSaudeCodigo
                End If
                If Justfic.CentroSaudeDescricao IsNot DBNull.Value Then
                    txtDescricaoCS.Text = Justfic.CentroSaudeDescricao
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Validates the input, saves one day or a range, stores the captured justification, raises the
    ''' events, closes the form and warns about type-specific limits. Date and amount checks run
    ''' only when there is no communication, because in that case the user typed those values.
    ''' </summary>
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' For example, Ano_Lectivo 2023 gives the bounds "01-09-2023" and "31-08-2024".
        Dim _DataMinima As DateTime = Utils.CDateMinha("01-09-" & Ano_Lectivo)
        Dim _DataMaxima As DateTime = Utils.CDateMinha("31-08-" & (Ano_Lectivo + 1))

        'Marcar Faltas
        Dim datasfaltasmarcadas As New List(Of Date)
        Dim Docente As Integer = 0
        Dim StrNumeracaoConvencao As String = ""
        Dim StrNumeroMedico As String = ""
        Dim MotivoFalta As String = ""
        Dim NovoIDFaltaFunc As Integer = 0
        Dim IDFalta As Integer = 0

        If idComunicacaoFalta = 0 Then
            ' se for para marcar faltas ou para corrigir as faltas sem comunicado
            If Utils.VerificaDatasValidasAnoLectivo(Me.dtpDataInicioFalta.Value.Date, _DataMinima, _DataMaxima) Then

                If Utils.VerificaDatasValidasAnoLectivo(Me.dtpDataInicioFalta.Value.Date, _DataMinima, _DataMaxima) Then
                    'valida o numero de dias/tempos

                    If Trim(txtNumeroDias.Text) = "" Then
                        Utils.MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                        Exit Sub
                    ElseIf (CInt(txtNumeroDias.Text) <= 0) And (txtNumeroTempos.Text = "0") Then
                        Utils.MostraMessageBox("Validação de Campos", "Número de dias inválido.")
                        Exit Sub
                    End If

                    ' Blank periods become "0" because CInt is applied to this field later; more
                    ' than 7 periods is rejected.
                    If Trim(txtNumeroTempos.Text) = "" Then
                        txtNumeroTempos.Text = "0"
                    ElseIf CInt(txtNumeroTempos.Text) > 7 Then
                        Utils.MostraMessageBox("Validação de Campos", "Tempos inválidos.")
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        Else
            ' A communication supplies the observations that are saved as the reason for the
            ' absence.
            Dim FaltaEnvioComunicacao As New ComunicacaoFalta(idComunicacaoFalta)
            MotivoFalta = FaltaEnvioComunicacao.Observacoes
        End If
        If cmbTipoFalta.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Falta.")
            Exit Sub
        Else
            IDFalta = CInt(cmbTipoFalta.SelectedValue)

            ' ID 0 is the blank row added by FillComboFaltas.
            If IDFalta = 0 Then
                Utils.MostraMessageBox("Validação de Campos", "Não indicou a Falta.")
                Exit Sub
            End If

            ' CHECK SE FALTA A TEMPOS TEM MAIS DO QUE OS TEMPOS DE PLANOS DE AULAS
            If ServicoFaltas.CheckTemposValidadosParaFalta(CInt(txtNumeroTempos.Text), IDFalta, PK_Pessoal, CType(Strings.Left(UserHelper.AnoLectivoTexto(), 4), Integer)) = False Then
                Utils.MostraMessageBox("Validação de Campos", "O total de tempos é inválido.")
                Exit Sub
            End If

            If ServicoFaltas.FaltaComConvencaoMedica(IDFalta) = True Then
                ' The strict medical checks apply only when EscolaEscolaContinente is true: a
                ' convention must be selected, the centre number must have at least 6 characters
                ' and be numeric, the doctor's number must be exactly 5 numeric characters, and
                ' the centre must be valid for the convention.
                If UserHelper.EscolaEscolaContinente Then
                    If cmbConvencao.SelectedItem Is Nothing = True Then
                        Utils.MostraMessageBox("Validação de Campos", "Convenção inválida.")
                        cmbConvencao.Focus()
                        Exit Sub
                    End If
                    If Trim(txtConvencao.Text) = "" = True Then
                        Utils.MostraMessageBox("Validação de Campos", "Não indicou o Número do Centro de Saúde.")
                        txtConvencao.Focus()
                        Exit Sub
                    End If
                    If Len(txtConvencao.Text) < 6 = True Then
                        Utils.MostraMessageBox("Validação de Campos", "O Número do Centro de Saúde é inválido (tem que ter 6 algarismos).")
                        txtConvencao.Focus()
                        Exit Sub
                    End If
                    If IsNumeric(txtConvencao.Text) = False Then
                        Utils.MostraMessageBox("Validação de Campos", "O Número do Centro de Saúde é inválido (tem que ter 6 algarismos).")
                        txtConvencao.Focus()
                        Exit Sub
                    End If
                    If Trim(txtCedulaMedica.Text) = "" = True Then
                        Utils.MostraMessageBox("Validação de Campos", "Não indicou a Cédula do Médico.")
                        txtCedulaMedica.Focus()
                        Exit Sub
                    End If
                    If txtCedulaMedica.Text.Length <> 5 Then
                        Utils.MostraMessageBox("Validação de Campos", "A Cédula do Médico é inválida (tem que ter 5 algarismos).")
                        txtCedulaMedica.Focus()
                        Exit Sub
                    End If
                    If IsNumeric(txtCedulaMedica.Text) = False Then
                        Utils.MostraMessageBox("Validação de Campos", "A Cédula do Médico é inválida (tem que ter 5 algarismos sem letras).")
                        txtCedulaMedica.Focus()
                        Exit Sub
                    End If

                    If (New InovarServices.Pessoal.FaltasService).CheckCentroSaudeValidoPelaConvencao(CInt(cmbConvencao.SelectedValue), txtCodigoCS.Text, txtDescricaoCS.Text) = False Then
                        Utils.MostraMessageBox("Validação de Campos", "Não indicou o Código ou Designação do Centro de Saude")
                        txtCodigoCS.Focus()
                        Exit Sub
                    End If

                End If

                ' Whatever medical values were entered are collected for any type that needs a
                ' medical convention, whatever the region; Docente holds the selected convention
                ' id.
                If Not cmbConvencao.SelectedItem Is Nothing Then
                    Docente = CInt(cmbConvencao.SelectedValue)
                End If
                If Trim(txtConvencao.Text) <> "" Then
                    StrNumeracaoConvencao = txtConvencao.Text
                End If
                If Trim(txtCedulaMedica.Text) <> "" Then
                    StrNumeroMedico = txtCedulaMedica.Text
                End If
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim NumerodeDias As Integer = 0
            Dim MarcouUmdia As Boolean = False

            ' More than one day takes the range path. Any other value, including 0 days with
            ' periods, is saved as a single day. For example, "3" takes the range path, and "0"
            ' with periods "2" is saved as one day.
            If IsNumeric(txtNumeroDias.Text) AndAlso CInt(txtNumeroDias.Text) > 1 Then
                MarcouUmdia = False
                NumerodeDias = CInt(txtNumeroDias.Text)
            Else
                MarcouUmdia = True
                NumerodeDias = 1
            End If

            Dim dataFalta As String = dtpDataInicioFalta.Value.ToShortDateString

            'Verifica se é Falta de dias Continuos. Só depois marca (por causa do Marcar até)
            Dim DataFimMarcacaoFaltas As Date = ServicoFaltas.DaDataFimMarcacaoFaltas(dtpDataInicioFalta.Value.Date, NumerodeDias, IDFalta, True)

            If MarcouUmdia = True Then
                ' A single day of a business-day type is rejected on a Saturday, a Sunday or a
                ' holiday.
                If ServicoFaltas.FaltaDeDiasUteis(IDFalta) = True Then
                    If dtpDataInicioFalta.Value.DayOfWeek = DayOfWeek.Sunday Or dtpDataInicioFalta.Value.DayOfWeek = DayOfWeek.Saturday Or ServicoFaltas.VerificaDataEFeriado(Utils.CDateMinha(dataFalta)) Then
                        Me.Cursor = Cursors.Default
                        Utils.MostraMessageBox("Validação de Dados", "Não pode marcar esta Falta neste dia.")
                        Exit Sub
                    End If
                End If

                ' Only new records are checked for a clash on the day; a result of 4 is answered
                ' with the message that an absence already exists that day.
                If idFaltaFuncionario = 0 Then
                    Dim ResultadoVerificacao As Integer

                    ResultadoVerificacao = ServicoFaltas.VerificaPodeGravarFaltaNoDia(PK_Pessoal, Utils.CDateMinha(dataFalta), True, CInt(txtNumeroTempos.Text), ckbSegundaFaltaDia.Checked, 0, False)
                    If ResultadoVerificacao = 4 Then
                        Me.Cursor = Cursors.Default
                        Utils.MostraMessageBox("Validação de Dados", "Já existe uma falta neste dia.")
                        Exit Sub
                    End If
                End If
            Else
                ' Any non-zero count converts to True and blocks the save.
                If ServicoFaltas.VerificaJaExistemFaltasMarcadas(PK_Pessoal, Utils.CDateMinha(dataFalta), DataFimMarcacaoFaltas.Date).Count Then
                    Me.Cursor = Cursors.Default
                    Utils.MostraMessageBox("Validação de Dados", "Já existem faltas entre " & dataFalta & " e " & DataFimMarcacaoFaltas & ".")
                    Exit Sub
                End If
            End If

            Dim IDComunicacao As Integer = 0

            If MarcouUmdia = True Then
                Dim NovoGrupoRegfaltas As Integer

                ' A communication reuses its existing registration group; otherwise a new group is
                ' opened after the last one.
                If idComunicacaoFalta <> 0 Then
                    NovoGrupoRegfaltas = ServicoFaltas.DaGrupoRegistoFaltasPelaComunicacao(idComunicacaoFalta)
                Else
                    NovoGrupoRegfaltas = ServicoFaltas.DaUltimoGrupoRegistoFalta + 1
                End If

                ' Change mode passes the existing id and keeps that record's deferral date; a new
                ' record passes id 0 and an empty date.
                If idFaltaFuncionario <> 0 Then
                    Dim FaltaAltera As New FaltasFuncionario(idFaltaFuncionario)
                    NovoIDFaltaFunc = ServicoFaltas.GravaFaltasNormal(idFaltaFuncionario, PK_Pessoal, dataFalta, CInt(txtNumeroTempos.Text), IDFalta, ckbSegundaFaltaDia.Checked, Docente, StrNumeracaoConvencao, StrNumeroMedico, False, 0, FaltaAltera.DataDeferido.ToShortDateString, MotivoFalta, idComunicacaoFalta, NovoGrupoRegfaltas, False, Trim(txtCodigoCS.Text), Trim(txtDescricaoCS.Text), UserHelper.LogUtilizadorIP, chkLetiva.Checked)
                Else
                    NovoIDFaltaFunc = ServicoFaltas.GravaFaltasNormal(0, PK_Pessoal, dataFalta, CInt(txtNumeroTempos.Text), IDFalta, ckbSegundaFaltaDia.Checked, Docente, StrNumeracaoConvencao, StrNumeroMedico, False, 0, "", MotivoFalta, idComunicacaoFalta, NovoGrupoRegfaltas, False, Trim(txtCodigoCS.Text), Trim(txtDescricaoCS.Text), UserHelper.LogUtilizadorIP, chkLetiva.Checked)
                End If
                ' Holds the new record id, which becomes the justification's foreign key below.
                If (NovoIDFaltaFunc <> 0) Then
                    IDComunicacao = NovoIDFaltaFunc
                End If
            Else
                Dim ListaIDSFaltas As New List(Of DTOFaltasFuncionario)
                ' In this path the range save returns the id, and NovoIDFaltaFunc stays 0, so
                ' VerificaEventos receives 0.
                IDComunicacao = ServicoFaltas.GravaFaltasEntraDatas(Utils.CDateMinha(dataFalta), DataFimMarcacaoFaltas.Date, PK_Pessoal, IDFalta, Docente, StrNumeracaoConvencao, StrNumeroMedico, ListaIDSFaltas, False, "", MotivoFalta, idComunicacaoFalta, False, UserHelper.LogUtilizadorIP, chkLetiva.Checked, Trim(txtCodigoCS.Text), Trim(txtDescricaoCS.Text))
            End If

            If _dtoJustificacaoFalta IsNot Nothing AndAlso IDComunicacao > 0 Then
                Dim cservice As New InovarServices.Pessoal.FaltasService()
                _dtoJustificacaoFalta._FKFaltaFuncionario = IDComunicacao
                cservice.SaveJustificacaoFalta(_dtoJustificacaoFalta, UserHelper.LogUtilizadorIP)
            End If

            ' Events are raised before the form closes, so listeners see the save first.
            VerificaEventos(NovoIDFaltaFunc, IDFalta)

            Me.Cursor = Cursors.Default
            Me.Close()
            Me.Dispose()



            ' This local shadows the Inicio field. Both bounds come from the first four characters
            ' of the school-year text, running from 1 September to 31 August.
            Dim Inicio As Date = New Date(CInt(Strings.Left(UserHelper.AnoLectivoTexto(), 4)), 9, 1).Date
            Dim Fim As Date = New Date(CInt(Strings.Left(UserHelper.AnoLectivoTexto(), 4)) + 1, 8, 31).Date
            ' The month containing the last marked day. For example, an end of 15 Feb 2024 gives 1
            ' Feb 2024 to 29 Feb 2024.
            Dim InicioMes As Date = New Date(DataFimMarcacaoFaltas.Year, DataFimMarcacaoFaltas.Month, 1).Date
            Dim FimMes As Date = New Date(DataFimMarcacaoFaltas.Year, DataFimMarcacaoFaltas.Month, 1).AddMonths(1).AddDays(-1).Date
            ' The type is matched against each group of codes in turn and only the first match is
            ' checked. Each check uses its own window: the school year up to the last marked day,
            ' the end date's month, or the whole school year.
            If ServicoFaltas.DaIDFaltaPelaLetra(New List(Of String)({"F51", "F52"})).Contains(IDFalta) Then
                Dim Respostatuple As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew()).CheckFaltas102AtingiuLimite(PK_Pessoal, True, Inicio, DataFimMarcacaoFaltas.Date)
                If Respostatuple.Item1 = True Then
                    Utils.MostraMessageBox("Aviso - Faltas artº.102", Respostatuple.Item2)
                End If
            ElseIf ServicoFaltas.DaIDFaltaPelaLetra(New List(Of String)({"F1", "F8", "F9", "F10", "F11", "F19"})).Contains(IDFalta) Then
                Dim RespostatupleJuntaMedica As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew()).CheckFaltasDoencaPedirJuntaMedica(PK_Pessoal, Inicio, dtpDataInicioFalta.Value.Date, DataFimMarcacaoFaltas.Date)
                If RespostatupleJuntaMedica.Item1 = True Then
                    Utils.MostraMessageBox("Aviso - Faltas Doença", "Verificar a necessidade de relatório da junta médica.")
                End If
                ' Aviso de doença só a dias e a tempos
                If IsNumeric(txtNumeroTempos.Text) AndAlso CInt(txtNumeroTempos.Text) <> 0 Then
                    Utils.MostraMessageBox("Aviso - Faltas doença", "Marcou faltas de docença a tempos.")
                End If
            ElseIf ServicoFaltas.DaIDFaltaPelaLetra(New List(Of String)({"F12"})).Contains(IDFalta) Then
                Dim RespostatupleJuntaMedica As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew()).CheckFaltasF12AtingiuLimite(PK_Pessoal, Inicio, dtpDataInicioFalta.Value.Date, DataFimMarcacaoFaltas.Date)
                If RespostatupleJuntaMedica.Item1 = True Then
                    Utils.MostraMessageBox("Aviso - Faltas Doença", "Verificar a necessidade de relatório da junta médica.")
                End If
            ElseIf ServicoFaltas.DaIDFaltaPelaLetra(New List(Of String)({"F49"})).Contains(IDFalta) Then
                Dim RespostatupleJuntaMedica As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew()).CheckFaltasF49AtingiuLimite(PK_Pessoal, True, Inicio, FimMes)
                If RespostatupleJuntaMedica.Item1 = True Then
                    Utils.MostraMessageBox("Aviso - Faltas Atividade Sindical (Delegado)", RespostatupleJuntaMedica.Item2)
                End If
            ElseIf ServicoFaltas.DaIDFaltaPelaLetra(New List(Of String)({"F50"})).Contains(IDFalta) Then
                Dim RespostatupleJuntaMedica As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew()).CheckFaltasF50AtingiuLimite(PK_Pessoal, True, Inicio, FimMes)
                If RespostatupleJuntaMedica.Item1 = True Then
                    Utils.MostraMessageBox("Aviso - Faltas Atividade Sindical (Dirigente)", RespostatupleJuntaMedica.Item2)
                End If
            ElseIf ServicoFaltas.DaIDFaltaPelaLetra(New List(Of String)({"F48"})).Contains(IDFalta) Then
                Dim RespostatupleJuntaMedica As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew()).CheckFaltasF48AtingiuLimite(PK_Pessoal, True, Inicio, Fim)
                If RespostatupleJuntaMedica.Item1 = True Then
                    Utils.MostraMessageBox("Aviso - Faltas Atividade Sindical (Reuniões)", RespostatupleJuntaMedica.Item2)
                End If
            ElseIf ServicoFaltas.DaIDFaltaPelaLetra(New List(Of String)({"F123"})).Contains(IDFalta) Then
                Dim RespostatupleJuntaMedica As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew()).CheckFaltasF123AtingiuLimite(PK_Pessoal, Inicio, Fim)
                If RespostatupleJuntaMedica.Item1 = True Then
                    Utils.MostraMessageBox("Aviso - Autodeclaração de Doença", RespostatupleJuntaMedica.Item2)
                End If
            ElseIf ServicoFaltas.DaIDFaltaPelaLetra(New List(Of String)({"F129"})).Contains(IDFalta) Then
                Dim RespostatupleJuntaMedica As Tuple(Of Boolean, String) = (New InovarServices.Pessoal.FaltasServiceNew()).CheckFaltasF129AtingiuLimite(PK_Pessoal, InicioMes, FimMes)
                If RespostatupleJuntaMedica.Item1 = True Then
                    Utils.MostraMessageBox("Aviso - Faltas endometriose / adenomiose", RespostatupleJuntaMedica.Item2)
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' The description of the absence type is read from the Falta record for IDFalta. A
    ''' communication, or a change to an existing record, raises ActualizouDados; only a brand-new
    ''' free registration raises GravouDados.
    ''' </summary>
    Private Sub VerificaEventos(IDFFuncionario As Integer, IDFalta As Integer)
        Dim CorrecaoFaltaaux As New InovarDal.DALPESSOAL.Falta(IDFalta)
        'Verifica se é Alteração (não envia Comunicação) ou Nova Comunicação
        If idComunicacaoFalta = 0 Then
            If idFaltaFuncionario <> 0 Then
                RaiseEvent ActualizouDados(IDFFuncionario, CorrecaoFaltaaux.Descr)
            Else
                RaiseEvent GravouDados()
            End If
        Else
            RaiseEvent ActualizouDados(IDFFuncionario, CorrecaoFaltaaux.Descr)
        End If
    End Sub
    ''' <summary>
    ''' Numeric text is turned into a type code by adding "F" in front, so "8" looks up "F8". An
    ''' unknown code shows an error, clears the box and resets the combo to the blank row.
    ''' </summary>
    Private Sub txtCodigoFalta_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoFalta.TextChanged
        Dim IDFalta As Integer = 0

        If IsNumeric(txtCodigoFalta.Text) = False Or Trim(txtCodigoFalta.Text) = "" Or MostraFalta = False Then Exit Sub

        IDFalta = ServicoFaltas.DaIDFaltaPelaLetra("F" & txtCodigoFalta.Text)

        If IDFalta = 0 Then
            Utils.MostraMessageBox("Registo Faltas", "Falta inválida.")
            txtCodigoFalta.Text = ""
            cmbTipoFalta.SelectedValue = 0
            txtCodigoFalta.Focus()
            Exit Sub
        End If

        cmbTipoFalta.SelectedValue = IDFalta
    End Sub

    ''' <summary>
    ''' Writes the numeric part of the type code into the code box, resets the medical panel for
    ''' convention types, and recomputes the end date and the teaching-component checkbox.
    ''' </summary>
    Private Sub cmbTipoFalta_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTipoFalta.SelectedValueChanged
        If Inicio = True Or cmbTipoFalta.SelectedIndex = -1 Or cmbTipoFalta.SelectedItem Is Nothing Then Exit Sub

        ' Despite the variable name, this holds the code number returned for the selected id, not
        ' a type id.
        Dim IDFalta As Integer = ServicoFaltas.DaLetraFaltaNumeroPeloID(CInt(cmbTipoFalta.SelectedValue))

        ' Stops the code box handler from reselecting the combo while the code box is written
        ' below.
        MostraFalta = False

        If IDFalta <> 0 Then
            txtCodigoFalta.Text = IDFalta
        End If

        If ServicoFaltas.FaltaComConvencaoMedica(cmbTipoFalta.SelectedValue) = True Then
            cmbConvencao.SelectedIndex = -1
            txtConvencao.Text = ""
            txtCedulaMedica.Text = ""
            txtCodigoCS.Text = ""
            txtDescricaoCS.Text = ""
            PAMedico.Visible = True
        Else
            PAMedico.Visible = False
        End If

        CalculaDataFimFalta()
        CheckFaltaComponenteLetiva()

        ' The periods field is greyed for these sickness codes as a visual cue only; it stays
        ' enabled.
        If ServicoFaltas.DaIDFaltaPelaLetra(New List(Of String)({"F1", "F8", "F9", "F10", "F11", "F12", "F19"})).Contains(CInt(cmbTipoFalta.SelectedValue)) Then
            txtNumeroTempos.BackColor = Color.LightGray
        Else
            txtNumeroTempos.BackColor = txtNumeroDias.BackColor
        End If
        MostraFalta = True
    End Sub

    ''' <summary>
    ''' A convention with a fixed number fills the number in and locks it; an empty number leaves
    ''' the field free for typing.
    ''' </summary>
    Private Sub cmbConvencao_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbConvencao.SelectedValueChanged
        If Inicio = True Or cmbConvencao.SelectedItem Is Nothing Then Exit Sub

        Dim NumConvencao As String = ServicoFaltas.DaNumeroConvencaoMedica(CInt(cmbConvencao.SelectedValue))

        If NumConvencao = "" Then
            txtConvencao.Text = ""
            txtConvencao.Enabled = True
        Else
            txtConvencao.Text = NumConvencao
            txtConvencao.Enabled = False
        End If
    End Sub

    Private Sub btInformacao_Click(sender As Object, e As EventArgs) Handles btInformacao.Click
        Dim Informacao As New JFaltasCompletaDocente
        Informacao.idComunicacaoFalta = idComunicacaoFalta
        Informacao.idFaltaFuncionario = idFaltaFuncionario
        ' Passes the auto-property's backing field, which holds the same value as PK_Pessoal.
        Informacao.PopulateForm(Nothing, _PK_Pessoal)
        Informacao.ShowDialog()
    End Sub

    ''' <summary>
    ''' A second absence in one day is never counted as whole days.
    ''' </summary>
    Private Sub ckbSegundaFaltaDia_CheckedChanged(sender As Object, e As EventArgs) Handles ckbSegundaFaltaDia.CheckedChanged
        If ckbSegundaFaltaDia.Checked Then
            txtNumeroDias.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Days and periods exclude each other: a non-zero day count on Enter resets periods and the
    ''' second-absence flag.
    ''' </summary>
    Private Sub txtNumeroDias_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumeroDias.EnterKeyDown
        If txtNumeroDias.Text <> "0" Then
            txtNumeroTempos.Text = "0"
            ckbSegundaFaltaDia.Checked = False
            CalculaDataFimFalta()
        End If
    End Sub
    ''' <summary>
    ''' A non-zero periods count on Enter resets days to 0 and rechecks the teaching-component
    ''' option, which depends on periods.
    ''' </summary>
    Private Sub txtNumeroTempos_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNumeroTempos.EnterKeyDown
        If txtNumeroTempos.Text <> "0" Then
            txtNumeroDias.Text = "0"
            CalculaDataFimFalta()
            CheckFaltaComponenteLetiva()
        End If
    End Sub

    ''' <summary>
    ''' Uses the queued change event, so the label updates after the date value has settled.
    ''' </summary>
    Private Sub dtpDataInicioFalta_ValueChangedQueued(sender As Object, e As EventArgs) Handles dtpDataInicioFalta.ValueChangedQueued
        CalculaDataFimFalta()
    End Sub

    ''' <summary>
    ''' The teaching-component checkbox is shown only for type F45 with a non-blank, non-zero
    ''' periods count; in every other case it is hidden.
    ''' </summary>
    Private Sub CheckFaltaComponenteLetiva()
        chkLetiva.Visible = False
        If cmbTipoFalta.SelectedItem Is Nothing OrElse Trim(txtNumeroTempos.Text) = "" OrElse txtNumeroTempos.Text = "0" Then
            chkLetiva.Visible = False
        End If
        If CInt(cmbTipoFalta.SelectedValue) = ServicoFaltas.DaIDFaltaPelaLetra("F45") And Trim(txtNumeroTempos.Text) <> "" And txtNumeroTempos.Text <> "0" Then
            chkLetiva.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Only when the selected convention id is 6 is the convention number copied into the
    ''' health-centre code.
    ''' </summary>
    Private Sub txtConvencao_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtConvencao.EnterKeyDown
        If Not cmbConvencao.SelectedItem Is Nothing Then
            If CInt(cmbConvencao.SelectedValue) = 6 Then
                txtCodigoCS.Text = txtConvencao.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any change to a control on the form marks it dirty, with btGravar as the warning control.
    ''' </summary>
    Private Sub JRegistoDocente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

    ''' <summary>
    ''' Opens the multi-communication registration dialog; when it saves, RegistouGenerico closes
    ''' this form.
    ''' </summary>
    Private Sub btRegistarGenerico_Click(sender As Object, e As EventArgs) Handles btRegistarGenerico.Click
        Dim GenericoNovas As New JRegistarFaltasGenerico
        AddHandler GenericoNovas.GravouRegistoFaltas, AddressOf RegistouGenerico
        GenericoNovas.PopulateForm(PK_Pessoal, _Processo, _Nome, True, _LFaltasD, Nothing)
        GenericoNovas.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closes and disposes this form before raising the event, so handlers must not rely on the
    ''' form still being open.
    ''' </summary>
    Private Sub RegistouGenerico()
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDadosGlobal()
    End Sub

    ''' <summary>
    ''' The justification dialog receives the chosen start date, and its result is only kept in
    ''' memory; it is saved by btGravar_Click after the absence record exists.
    ''' </summary>
    Private Sub btJustificacao_Click(sender As Object, e As EventArgs) Handles btJustificacao.Click
        Dim frm As New JJustificacaoFalta()
        AddHandler frm.GravouDados, AddressOf RegistouJustificacaoFalta
        frm.PopulateForm(0, PK_Pessoal, dtpDataInicioFalta.Value.Date, False, True)
        frm.ShowDialog()
    End Sub

    Private Sub RegistouJustificacaoFalta(dtoJustificacaoFalta As DALDTOsPESSOAL.DTOJustificacaoFalta)
        _dtoJustificacaoFalta = dtoJustificacaoFalta
    End Sub
End Class
