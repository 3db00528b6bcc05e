' Shows and saves the classification of a staff absence. The absence comes from an existing
' absence record when idFaltaFuncionario is set, or from an absence communication when only
' idComunicacaoFalta is set. Callers set these properties and then call PopulateForm, which fills
' three combos and then the fields while Inicio keeps the selection-change handlers quiet. Saving
' validates the inputs, calls SaveClassificacaoRegistoFalta once, raises the event that matches
' the mode and closes the form. The absence code box and the absence type combo update each other,
' and MostraFalta stops that pair from feeding back.
Imports InovarServices
Imports InovarMais.Core.Web
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Imports Gizmox.WebGUI.Forms
Public Class JClassificacaoFaltaDocente
    Inherits FormBase


#Region "Attributes"
    ''' <summary>
    ''' One service instance serves every lookup and the final save, except the health-centre check
    ''' in btGravar_Click, which creates its own instance.
    ''' </summary>
    Private sFalta As New InovarServices.Pessoal.FaltasService
    Private ServicoComboBox As New GLOBAL_.ComboBoxService
    ''' <summary>
    ''' Warnings stay off while PopulateForm fills the controls, so values loaded from storage are
    ''' not shown as unsaved edits; they are switched back on at the end.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Starts True, so the selection-change handlers exit until FillTextBoxes or PopulateForm
    ''' clears it. Filling the combos in code therefore triggers no lookups and clears no fields.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Set to False only while cmbTipoFalta_SelectedValueChanged writes txtCodigoFalta, so the
    ''' TextChanged handler does not look the code up again and reselect the combo.
    ''' </summary>
    Private MostraFalta As Boolean = True

#End Region

#Region "Evento"

    ''' <summary>
    ''' Raised after saving in communication mode, where idFaltaFuncionario is 0.
    ''' </summary>
    Public Event GravouDadosComunicacao()
    ''' <summary>
    ''' Raised after saving in record mode, with the text after "»" in the selected absence type.
    ''' </summary>
    Public Event ActualizouDados(ByVal IDFaltaFuncionario As Integer, ByVal TipoFalta As String)

#End Region

    ''' <summary>
    ''' When nonzero this selects record mode and takes precedence over idComunicacaoFalta both when
    ''' loading and when saving.
    ''' </summary>
    Private _idFaltaFuncionario As Int32
    <System.ComponentModel.Browsable(False)> _
    Public Property idFaltaFuncionario() As Int32
        Get
            Return Me._idFaltaFuncionario
        End Get
        Set(ByVal value As Int32)
            Me._idFaltaFuncionario = value
        End Set
    End Property

    Private _idComunicacaoFalta As Int32
    <System.ComponentModel.Browsable(False)> _
    Public Property idComunicacaoFalta() As Int32
        Get
            Return Me._idComunicacaoFalta
        End Get
        Set(ByVal value As Int32)
            Me._idComunicacaoFalta = value
        End Set
    End Property


    ''' <summary>
    ''' Not read anywhere else in this form; it is passed as given to SaveClassificacaoRegistoFalta.
    ''' </summary>
    Private _FKPessoal As Int32
    <System.ComponentModel.Browsable(False)> _
    Public Property FKPessoal() As Int32
        Get
            Return Me._FKPessoal
        End Get
        Set(ByVal value As Int32)
            Me._FKPessoal = value
        End Set
    End Property

    ''' <summary>
    ''' The Tag holds the last classification value handled by
    ''' cmbClassificacaoFalta_SelectedValueChanged. Starting it at -1000 makes the first real
    ''' selection count as a change.
    ''' </summary>
    Private Sub FillClassificacaoFalta()
        Dim dt As DataTable = sFalta.GetDataTableClassificaoFaltas
        Gui.FillCombo(cmbClassificacaoFalta, dt, "Descricao", "PK_ClassificacaoFalta")
        cmbClassificacaoFalta.SelectedItem = Nothing
        cmbClassificacaoFalta.Tag = -1000
    End Sub

    ''' <summary>
    ''' Must run after the id properties are set. The combos are filled before FillTextBoxes because
    ''' FillTextBoxes selects values in them.
    ''' </summary>
    Public Sub PopulateForm()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Inicio = True

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        txtNumeroDias.Validator = Utils.PositiveInteger
        txtNumeroTempos.Validator = Utils.PositiveInteger

        FillClassificacaoFalta()
        FillComboFaltas()
        FillComboConvencoes()

        FillTextBoxes()

        Inicio = False

        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Row 0 with a blank description is the "nothing chosen" entry, which btGravar_Click rejects.
    ''' Absence ids returned by GetListFaltasNaoMostra are left out.
    ''' </summary>
    Private Sub FillComboFaltas()
        Dim NovaTabela As New DataTable
        NovaTabela.Columns.Add("ID", GetType(Integer))
        NovaTabela.Columns.Add("Descricao", GetType(String))
        NovaTabela.AcceptChanges()
        NovaTabela.Rows.Add(0, " ")
        NovaTabela.AcceptChanges()

        Dim listafNaoMostra As List(Of Integer)
        listafNaoMostra = sFalta.GetListFaltasNaoMostra

        For Each onFalta As DTOFaltas In ServicoComboBox.DaListaFaltas
            Dim nome As String = ""

            If listafNaoMostra.Contains(onFalta.PK_Falta) Then
            Else

                ' Fewer spaces are put before "»" as the letter code gets longer. A code whose
                ' length is not 2, 3 or 4 leaves nome empty, so its row is still added but with
                ' blank text and no "»".
                Select Case Len(onFalta.Letra)

                    Case 2
                        nome = onFalta.Letra & "    »  " & onFalta.Descricao

                    Case 3
                        nome = onFalta.Letra & "  »  " & onFalta.Descricao

                    Case 4
                        nome = onFalta.Letra & " »  " & onFalta.Descricao

                End Select

                NovaTabela.Rows.Add(onFalta.PK_Falta, nome)
                NovaTabela.AcceptChanges()
            End If
        Next

        cmbTipoFalta.DataSource = NovaTabela.DefaultView
        cmbTipoFalta.DisplayMember = "Descricao"
        cmbTipoFalta.ValueMember = "ID"
        cmbTipoFalta.SelectedValue = 0

    End Sub

    ''' <summary>
    ''' Lists every medical convention, keyed by PK_Convencao, with no blank entry.
    ''' </summary>
    Private Sub FillComboConvencoes()
        Dim NovaTabela As New DataTable
        NovaTabela.Columns.Add("ID", GetType(Integer))
        NovaTabela.Columns.Add("Descricao", GetType(String))
        NovaTabela.AcceptChanges()

        For Each onConvencao As DTOConvencaoMedicos In ServicoComboBox.DaListaConvencoesMedicos
            NovaTabela.Rows.Add(onConvencao.PK_Convencao, onConvencao.Convencao)
            NovaTabela.AcceptChanges()
        Next
        Gui.FillCombo(cmbConvencao, NovaTabela, "Descricao", "ID")
    End Sub

    ''' <summary>
    ''' Record mode reads the absence record, communication mode reads the communication, and when
    ''' both ids are 0 nothing is loaded.
    ''' </summary>
    Private Sub FillTextBoxes()
        Dim DespachoFalta As String

        If idFaltaFuncionario <> 0 Then

            Dim Faltas As DTOFaltasFuncionario = sFalta.GetFaltaFuncionario(idFaltaFuncionario)
            dtpDataInicioFalta.Value = Utils.CDateMinha(Faltas.Data_Falta)
            ' The day count is derived rather than stored. For example, Tempos = 0 with
            ' Falta_SegDia False gives 1 day, while Tempos = 3 gives 0.
            txtNumeroDias.Text = If(Faltas.Tempos = 0 And Not Faltas.Falta_SegDia, 1, 0)
            txtNumeroTempos.Text = Faltas.Tempos

            For Each onTurmaDisciplina As DTOComunicacaoFaltaDisciplina In sFalta.GetComunicacaoFaltasDisciplina_PelaFalta(idFaltaFuncionario)

                DGDisciplinas.Rows.Add(onTurmaDisciplina._TurmaDisciplina, onTurmaDisciplina._TurmaAno, onTurmaDisciplina._TurmaNome, "Das " & onTurmaDisciplina._HoraInicio & " às " & onTurmaDisciplina._HoraFim & "")
            Next

            txtDescricaoMotivo.Text = Faltas.Motivo_Falta

            Dim onComunicacao As DTOComunicacaoFaltas = sFalta.GetComunicaoFalta(idFaltaFuncionario)
            If Not onComunicacao Is Nothing Then
                ' Set while Inicio is still True, so the classification handler does not overwrite
                ' the stored absence type.
                cmbClassificacaoFalta.SelectedValue = onComunicacao._FKClassificacaoFalta
            End If
            txtCodigoFalta.Text = ""

            Inicio = False

            cmbTipoFalta.SelectedValue = Faltas.FK_Falta
            cmbConvencao.SelectedValue = Faltas.FK_ConvencaoMedico
            ' Runs after cmbConvencao_SelectedValueChanged has filled this box from the
            ' convention, so the stored number wins.
            txtConvencao.Text = Faltas.Numero_Convencao
            txtCedulaMedica.Text = Faltas.Cedula_Medico
            txtCodigoCS.Text = Faltas._CentroSaudeCodigo
            txtDescricaoCS.Text = Faltas._CentroSaudeDescricao

            DespachoFalta = sFalta.GetObservacoesDespachoFaltaRetificar(idFaltaFuncionario)

            ' The dispatch box and its label appear only when there is non-blank dispatch text;
            ' otherwise they keep their designer visibility.
            If Trim(DespachoFalta) <> "" Then
                lblDescricaoDespacho.Visible = True
                txtDespacho.Visible = True
                txtDespacho.Text = DespachoFalta
            End If

        ElseIf idComunicacaoFalta <> 0 Then

            Dim FaltaComunicacao As DTOComunicacaoFaltas = sFalta.LeDadosComunicacaoFaltas(idComunicacaoFalta)

            dtpDataInicioFalta.Value = Utils.CDateMinha(FaltaComunicacao.Dia_Falta)
            txtNumeroDias.Text = FaltaComunicacao.NumDias_Falta
            txtNumeroTempos.Text = FaltaComunicacao.Tempos_Falta

            For Each onTurmaDisciplina As DTOComunicacaoFaltaDisciplina In sFalta.GetComunicacaoFaltasDisciplina_PelaComunicacao(idComunicacaoFalta)
                DGDisciplinas.Rows.Add(onTurmaDisciplina._TurmaDisciplina, onTurmaDisciplina._TurmaAno, onTurmaDisciplina._TurmaNome, "Das " & onTurmaDisciplina._HoraInicio & " às " & onTurmaDisciplina._HoraFim & "")
            Next

            txtDescricaoMotivo.Text = FaltaComunicacao.Motivo_Falta
            cmbClassificacaoFalta.SelectedValue = FaltaComunicacao._FKClassificacaoFalta
            txtCodigoFalta.Text = ""

            Inicio = False

        End If

    End Sub

    ''' <summary>
    ''' Validation stops at the first failure with a message. Only then does the save run, followed
    ''' by one event and the closing of the form.
    ''' </summary>
    Private Sub btGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGravar.Click

        Dim IDTipoFalta As Integer = 0
        Dim Nclinica As Integer = 0
        Dim IDConvencao As Integer = 0
        Dim ConvencaoNmr As String = ""
        Dim CedulaMed As String = ""

        If cmbClassificacaoFalta.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Classificação da Falta.")
            Return
        End If

        If cmbTipoFalta.SelectedItem Is Nothing OrElse CInt(cmbTipoFalta.SelectedValue) = 0 Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Falta.")
            Return
        End If

        IDTipoFalta = cmbTipoFalta.SelectedValue

        ' Nclinica carries the number of periods from txtNumeroTempos and is 0 when the text is
        ' not numeric. The day count is not sent to the save.
        If IsNumeric(txtNumeroTempos.Text) Then
            Nclinica = CInt(txtNumeroTempos.Text)
        End If

        If sFalta.FaltaComConvencaoMedica(IDTipoFalta) Then

            ' The strict convention checks run only when EscolaEscolaContinente is true. Simbolo
            ' is always True, so each check simply tests its condition.
            If UserHelper.EscolaEscolaContinente Then

                Dim Simbolo As Boolean = True

                If Simbolo = (cmbConvencao.SelectedItem Is Nothing) Then
                    Utils.MostraMessageBox("Validação de Campos", "Convenção inválida.")
                    cmbConvencao.Focus()
                    Return
                End If

                If Simbolo = (Trim(txtConvencao.Text) = "") Then
                    Utils.MostraMessageBox("Validação de Campos", "Não indicou o Número do Centro de Saúde.")
                    txtConvencao.Focus()
                    Return
                End If

                ' Only shorter values fail this length check, so "1234567" passes it. The
                ' IsNumeric check after it then rejects letters.
                If Simbolo = (Len(txtConvencao.Text) < 6) Then
                    Utils.MostraMessageBox("Validação de Campos", "O Número do Centro de Saúde é inválido (tem que ter 6 algarismos).")
                    txtConvencao.Focus()
                    Return
                End If

                If Simbolo = Not IsNumeric(txtConvencao.Text) Then
                    Utils.MostraMessageBox("Validação de Campos", "O Número do Centro de Saúde é inválido (tem que ter 6 algarismos).")
                    txtConvencao.Focus()
                    Return
                End If

                If Simbolo = (Trim(txtCedulaMedica.Text) = "") Then
                    Utils.MostraMessageBox("Validação de Campos", "Não indicou a Cédula do Médico.")
                    txtCedulaMedica.Focus()
                    Return
                End If

                If Simbolo = Not (txtCedulaMedica.Text.Length = 5) Then
                    Utils.MostraMessageBox("Validação de Campos", "A Cédula do Médico é inválida (tem que ter 5 algarismos).")
                    txtCedulaMedica.Focus()
                    Return
                End If

                If Simbolo = Not IsNumeric(txtCedulaMedica.Text) Then
                    Utils.MostraMessageBox("Validação de Campos", "A Cédula do Médico é inválida (tem que ter 5 algarismos sem letras).")
                    txtCedulaMedica.Focus()
                    Return
                End If

                If Not New InovarServices.Pessoal.FaltasService().CheckCentroSaudeValidoPelaConvencao(cmbConvencao.SelectedValue, txtCodigoCS.Text, txtDescricaoCS.Text) Then
                    Utils.MostraMessageBox("Validação de Campos", "Não indicou o Código ou Designação do Centro de Saude")
                    txtCodigoCS.Focus()
                    Return
                End If


            End If

            ' These values are collected whenever the type needs a convention, whether or not the
            ' strict checks ran. For other types they stay 0 and "".
            If Not cmbConvencao.SelectedItem Is Nothing Then
                IDConvencao = cmbConvencao.SelectedValue
            End If

            If Trim(txtConvencao.Text) <> "" Then
                ConvencaoNmr = txtConvencao.Text
            End If

            If Trim(txtCedulaMedica.Text) <> "" Then
                CedulaMed = txtCedulaMedica.Text
            End If

        End If

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' Classification and type are sent as the combos' SelectedValue, which are the
        ' PK_ClassificacaoFalta and ID columns.
        sFalta.SaveClassificacaoRegistoFalta( _
            FKPessoal,
            idFaltaFuncionario, idComunicacaoFalta,
            cmbClassificacaoFalta.SelectedValue,
            cmbTipoFalta.SelectedValue,
            dtpDataInicioFalta.Value.Date, Nclinica,
            txtDescricaoMotivo.Text, IDConvencao, _
            ConvencaoNmr, _
            CedulaMed, _
            Trim(txtCodigoCS.Text), Trim(txtDescricaoCS.Text), _
            UserHelper.LogUtilizadorIP)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

        If idFaltaFuncionario <> 0 Then
            ' Recovers the description from the combo text. For example, "F1    »  X" splits into
            ' "F1    " and "  X", which gives "X"; text with no "»" gives "".
            Dim separar As String() = Split(cmbTipoFalta.GetItemText(cmbTipoFalta.SelectedItem), "»")
            RaiseEvent ActualizouDados(idFaltaFuncionario, If(separar.Length > 1, Trim(separar(1)), ""))
        ElseIf idComunicacaoFalta <> 0 Then
            RaiseEvent GravouDadosComunicacao()
        End If

        ' The form closes after one save, so a second click cannot save the same data again.
        Me.Close()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' A numeric code is prefixed with "F" for the lookup, so "12" becomes "F12". An id of 0 means
    ''' the code is unknown, which clears the code and resets the type to the blank row.
    ''' </summary>
    Private Sub txtCodigoFalta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigoFalta.TextChanged

        If Not IsNumeric(txtCodigoFalta.Text) _
                Or Trim(txtCodigoFalta.Text) = "" _
                Or MostraFalta = False Then Exit Sub

        Dim ID_Falta As Integer = sFalta.DaIDFaltaPelaLetra("F" & txtCodigoFalta.Text)

        If ID_Falta = 0 Then
            Utils.MostraMessageBox("Registo Faltas", "Falta inválida.")
            txtCodigoFalta.Text = ""
            cmbTipoFalta.SelectedValue = 0
            txtCodigoFalta.Focus()
            Exit Sub
        End If

        cmbTipoFalta.SelectedValue = ID_Falta

    End Sub

    Private Sub cmbTipoFalta_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoFalta.SelectedValueChanged

        If Inicio = True Or cmbTipoFalta.SelectedIndex = -1 _
        Or cmbTipoFalta.SelectedItem Is Nothing Then Exit Sub

        Dim NumeroFalta As Integer = sFalta.DaLetraFaltaNumeroPeloID(cmbTipoFalta.SelectedValue)

        ' The number written here fires txtCodigoFalta_TextChanged, which exits because
        ' MostraFalta is False.
        MostraFalta = False
        If NumeroFalta <> 0 Then
            txtCodigoFalta.Text = NumeroFalta
        End If


        ' Choosing a type that needs a medical convention clears every convention and
        ' health-centre field so nothing from an earlier choice is left behind.
        If sFalta.FaltaComConvencaoMedica(cmbTipoFalta.SelectedValue) = True Then

            cmbConvencao.SelectedIndex = -1
            txtConvencao.Text = ""
            txtCedulaMedica.Text = ""
            txtCodigoCS.Text = ""
            txtDescricaoCS.Text = ""
            PAMedico.Visible = True

        Else
            PAMedico.Visible = False
        End If

        MostraFalta = True

    End Sub

    ''' <summary>
    ''' A convention with a fixed number fills txtConvencao and locks it. Otherwise the box is
    ''' cleared and left editable.
    ''' </summary>
    Private Sub cmbConvencao_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConvencao.SelectedValueChanged
        If Inicio = True Or cmbConvencao.SelectedItem Is Nothing Then Exit Sub

        Dim ConvencaoNumero As String = sFalta.DaNumeroConvencaoMedica(cmbConvencao.SelectedValue)

        If ConvencaoNumero = "" Then
            txtConvencao.Text = ""
            txtConvencao.Enabled = True
        Else
            txtConvencao.Text = ConvencaoNumero
            txtConvencao.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Dirty tracking is wired to btGravar and to this form's controls when the form loads.
    ''' </summary>
    Private Sub JClassificacaoFaltaDocente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub

    ''' <summary>
    ''' Comparing with the Tag skips repeated events for the same classification. Only a real change
    ''' selects that classification's default absence type.
    ''' </summary>
    Private Sub cmbClassificacaoFalta_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbClassificacaoFalta.SelectedValueChanged
        If Inicio Or cmbClassificacaoFalta.SelectedItem Is Nothing Then Exit Sub

        If CInt(cmbClassificacaoFalta.SelectedValue) = CInt(cmbClassificacaoFalta.Tag) Then Exit Sub

        cmbClassificacaoFalta.Tag = cmbClassificacaoFalta.SelectedValue
        cmbTipoFalta.SelectedValue = sFalta.GetIDFaltaPelaClassificaoFalta(CInt(cmbClassificacaoFalta.SelectedValue))

    End Sub

    ''' <summary>
    ''' Pressing Enter copies the convention number into the health-centre code only when the
    ''' selected convention id is 6.
    ''' </summary>
    Private Sub txtConvencao_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As KeyEventArgs) Handles txtConvencao.EnterKeyDown

        If Not cmbConvencao.SelectedItem Is Nothing Then
            If CInt(cmbConvencao.SelectedValue) = 6 Then
                txtCodigoCS.Text = txtConvencao.Text
            End If
        End If

    End Sub

End Class
