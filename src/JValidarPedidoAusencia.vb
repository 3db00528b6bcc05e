' Shows one staff member's absence requests, grouped by communication, and lets a reviewer record
' them as a specific absence code or refuse them. PopulateForm stores the person and date window
' and loads the lookup combos. It then fetches the groups and calls FillComunicacoes, which draws
' the request grid; FillDetalhesComunicacao shows the days of the selected group. CmdGravar_Click
' validates the chosen code, any medical-convention data and each day, then sends the days to the
' approval service and reloads the list. The Inicio and MostraFalta flags keep combo and text
' handlers from firing while the form fills or mirrors its own values. The dirty warning is turned
' off during each fill and back on after it.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Public Class JValidarPedidoAusencia
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised from FormClosing only when something was saved in this form or in the
    ''' authorise/refuse dialog, so the caller can refresh.
    ''' </summary>
    Public Event ValidouAusencias()

    Private _FKPessoal As Integer = 0
    Private _Docente As Boolean = False
    Private _AnoLetivo As Integer = 0
    Private _AnoCivil As Integer = 0
    ''' <summary>
    ''' _DataInicio and _DataFim bound both the request query and the check in CmdGravar_Click that
    ''' each day falls inside the year.
    ''' </summary>
    Private _DataInicio As Date = Nothing
    Private _DataFim As Date = Nothing
    ''' <summary>
    ''' Attachment of the group shown in the detail panel, replaced on every FillDetalhesComunicacao
    ''' call; Nothing hides the accept-attachment checkbox.
    ''' </summary>
    Private _DTOAnexoJustificacao As InovarServices.DALDTOsPESSOAL.DTOAnexoFalta = Nothing
    ''' <summary>
    ''' Groups currently listed; each grid row in DGPedidos keeps its group in Row.Tag.
    ''' </summary>
    Private _LDtoComunicacao As New List(Of InovarServices.Pessoal.ComunicacaoFaltaService.DTOGrupoComunicacaoFalta)
    Private _LogUser As String = ""
    Private _NumGrupoComunicacao As Integer = 0
    Private _PKComunicacaoFaltaParaAnexo As Integer = 0
    ''' <summary>
    ''' Catalogue of request types, used both for grid descriptions and for cmbTipoFalta.
    ''' </summary>
    Private _LTipoFaltasAusencias As List(Of InovarServices.DALDTOsPESSOAL.DTOTipoFaltaPedidoAusencia) = New List(Of InovarServices.DALDTOsPESSOAL.DTOTipoFaltaPedidoAusencia)
    ''' <summary>
    ''' Set after any successful save so that closing the form raises ValidouAusencias.
    ''' </summary>
    Private _AlterouInformacao As Boolean = False
    Private _EscolaMultiMoeda As Boolean = False

    Private sComun As InovarServices.Pessoal.ComunicacaoFaltaService = New InovarServices.Pessoal.ComunicacaoFaltaService
    Private sFalta As InovarServices.Pessoal.FaltasService = New InovarServices.Pessoal.FaltasService

    ''' <summary>
    ''' True while the form or the detail panel is being filled; the SelectedValueChanged and
    ''' CheckedChanged handlers return early while it is set.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Cleared while cmbFaltas writes the code into txtCodigoFalta, so the TextChanged handler does
    ''' not look the code up again and reset the combo.
    ''' </summary>
    Private MostraFalta As Boolean = True
    Private dirtyWarning As WarningOnDirty = New WarningOnDirty

    ''' <summary>
    ''' Must run before the form is shown: it sets the context the other handlers read and does the
    ''' first load of requests.
    ''' </summary>
    Public Sub PopulateForm(FKPessoal As Integer, ByVal Docente As Boolean, Processo As Integer, Nome As String, AnoLetivo As Integer, AnoCivil As Integer, DataInicio As Date, DataFim As Date, ApenasPedidosPorTratar As Boolean)

        Me.Cursor = Cursors.WaitCursor

        Inicio = True

        ' Warnings are disabled and the baseline is reset so that filling controls does not count
        ' as an unsaved change.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me.Text = "PEDIDO DE AUSÊNCIAS - " & Nome & " (" & Processo & ")"

        _FKPessoal = FKPessoal
        _Docente = Docente
        _AnoLetivo = AnoLetivo
        _AnoCivil = AnoCivil

        ' Strings.Left caps the log user at 50 characters even when the IP text is long.
        _LogUser = Strings.Left("A.P.A.-" & UserHelper.LogUtilizadorIP, 50)
        _EscolaMultiMoeda = UserHelper.EscolaMultiMoeda
        _DataInicio = DataInicio
        _DataFim = DataFim

        ' Non-teaching staff record hours instead of class periods, and the lesson-plan checkbox
        ' does not apply to them.
        If Not _Docente Then
            Me.dgtCmbTempos.HeaderText = "Horas"
            ckbEntregouPlanoAulas.Visible = False
        End If

        ' The type catalogue must be loaded before FillTipoFalta and FillComunicacoes, which both
        ' read it.
        _LTipoFaltasAusencias = InovarServices.Pessoal.AutorizarAprovarValidarService.GetTiposDeFaltasPedidosAusencia()

        FillComboTemposHoras()
        FillTipoFalta()
        FillComboFaltas()
        FillComboConvencoes()

        ' The request list is loaded only after the combos exist, because FillComunicacoes fills
        ' the detail panel from them.
        _LDtoComunicacao = sComun.GetComunicacaoFaltaPorGrupo(_FKPessoal, _DataInicio, _DataFim, ApenasPedidosPorTratar)
        FillComunicacoes(True)

        ' Set while Inicio is still True, so chkApenasPorTratar_CheckedChanged does not run a
        ' second query.
        chkApenasPorTratar.Checked = ApenasPedidosPorTratar

        Inicio = False

        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' AtivaBotaoGravar is passed on to FillDetalhesComunicacao and decides whether the dirty
    ''' warning is re-enabled after the detail is drawn.
    ''' </summary>
    Private Sub FillComunicacoes(AtivaBotaoGravar As Boolean)

        Me.Cursor = Cursors.WaitCursor

        DGPedidos.Clear()

        ' Newest groups first, ordered by their first day.
        For Each dto In _LDtoComunicacao.OrderByDescending(Function(x) x._DiaInicio)
            Dim Estado As String = ""
            Dim EstadoLetra As String = ""

            ' Any authorised day marks the whole group as authorised, even if other days were
            ' refused; "N" is shown only when no day has "A", and a group with neither stays
            ' blank.
            If dto._ListaDias.Exists(Function(x) x.Autorizacao_Falta = "A") Then
                Estado = "S"
                EstadoLetra = "A"
            ElseIf dto._ListaDias.Exists(Function(x) x.Autorizacao_Falta = "N") Then
                Estado = "N"
                EstadoLetra = "N"
            End If

            Dim TipoString As String = ""

            Dim Tipo As String = dto._TipoFalta

            ' Type codes missing from the catalogue show an empty description instead of failing.
            Dim dtoTipoFalta = _LTipoFaltasAusencias.FirstOrDefault(Function(x) x._PK = Tipo)
            If dtoTipoFalta IsNot Nothing Then
                TipoString = dtoTipoFalta._Descricao
            End If

            DGPedidos.Rows.Add(TipoString, dto._DiaInicio.To_ddmmyyyy_ZeroPadded, Estado)
            Dim Row As Gizmox.WebGUI.Forms.DataGridViewRow = DGPedidos.LastRow
            Row.Tag = dto

            ' For the free-text type "OUTRA", the typed reason is shown as a tooltip on the type
            ' cell.
            If UCase(dto._TipoFalta) = "OUTRA" Then
                Row.Cells(Me.dgtTipoFalta.Name).ToolTipText = dto._MotivoFalta
            End If

            If EstadoLetra = "A" Then
                Row.Cells(Me.dgtAutorizada.Name).ToolTipText = "Ausência autorizada"
                Row.Cells(Me.dgtAutorizada.Name).Style.BackColor = Color.Green
                Row.Cells(Me.dgtAutorizada.Name).Style.ForeColor = Color.WhiteSmoke
            ElseIf EstadoLetra = "N" Then
                Dim ObsNegado As String = "Ausência não autorizada."
                ' The refusal note comes from the first day of the group, not necessarily the
                ' refused day.
                ObsNegado &= ControlChars.NewLine & ControlChars.NewLine & dto._ListaDias(0)._ObservacoesAutorizacao
                Row.Cells(Me.dgtAutorizada.Name).ToolTipText = ObsNegado
                Row.Cells(Me.dgtAutorizada.Name).Style.BackColor = Color.Red
                Row.Cells(Me.dgtAutorizada.Name).Style.ForeColor = Color.WhiteSmoke
            End If

        Next

        ' With no groups the detail panel stays as it was; callers hide it beforehand when
        ' reloading.
        If DGPedidos.Rows.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' After a refill the detail shows whichever row the grid reports as current.
            Dim dto As InovarServices.Pessoal.ComunicacaoFaltaService.DTOGrupoComunicacaoFalta = CType(DGPedidos.CurrentRow.Tag, InovarServices.Pessoal.ComunicacaoFaltaService.DTOGrupoComunicacaoFalta)
            FillDetalhesComunicacao(dto, AtivaBotaoGravar)
            Me.Cursor = Cursors.Default
            pnlDetalhe.Visible = True
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The ID is what CmdGravar_Click reads back: 0 means a whole day, a positive number is periods
    ''' or hours, and -9 (non-teaching only, shown as "1/2 dia") means half a day.
    ''' </summary>
    Private Sub FillComboTemposHoras()

        Dim dt As DataTable = New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' Teaching staff can pick 0 to 7 periods; other staff can pick 0 to 4 hours or a half day.
        If _Docente Then
            dt.Rows.Add(0, "0")
            dt.Rows.Add(1, "1")
            dt.Rows.Add(2, "2")
            dt.Rows.Add(3, "3")
            dt.Rows.Add(4, "4")
            dt.Rows.Add(5, "5")
            dt.Rows.Add(6, "6")
            dt.Rows.Add(7, "7")
        Else
            dt.Rows.Add(0, "0")
            dt.Rows.Add(1, "1")
            dt.Rows.Add(2, "2")
            dt.Rows.Add(3, "3")
            dt.Rows.Add(4, "4")
            dt.Rows.Add(-9, "1/2 dia")
        End If

        Gui.FillCombo(Me.dgtCmbTempos, dt, "Value", "ID")

    End Sub

    ''' <summary>
    ''' IDs are the type codes as strings, so cmbTipoFalta.SelectedValue can be set directly from a
    ''' group's _TipoFalta.
    ''' </summary>
    Private Sub FillTipoFalta()

        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Value", GetType(String))

        dt.AcceptChanges()

        For Each dto In _LTipoFaltasAusencias.OrderBy(Function(x) x._Descricao)
            dt.Rows.Add(dto._PK, dto._Descricao)
        Next

        dt.AcceptChanges()

        Gui.FillCombo(Me.cmbTipoFalta, dt, "Value", "ID")
        ' No type is preselected until a group is shown.
        Me.cmbTipoFalta.SelectedItem = Nothing

    End Sub

    ''' <summary>
    ''' Row 0 with a blank description is the "no code chosen" entry, which CmdGravar_Click rejects.
    ''' </summary>
    Private Sub FillComboFaltas()

        Me.cmbFaltas.DataSource = Nothing

        Dim dt As DataTable = New DataTable
        Dim cbs As InovarServices.GLOBAL_.ComboBoxService = New InovarServices.GLOBAL_.ComboBoxService

        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        dt.Rows.Add(0, " ")
        dt.AcceptChanges()

        ' Codes are left out when the service lists their ID as hidden for this kind of staff, or
        ' when their letter is one of the two fixed codes below.
        Dim ListaFaltasNaoMostrar As List(Of Integer) = sFalta.GetListFaltasNaoMostra(_Docente)
        Dim LFaltasLetivas As List(Of String) = New List(Of String)

        LFaltasLetivas.Add("F001")
        LFaltasLetivas.Add("F00")

        For Each dto In cbs.DaListaFaltas(_EscolaMultiMoeda)
            Dim linha As String = ""
            If Not LFaltasLetivas.Contains(dto.Letra) _
                AndAlso Not ListaFaltasNaoMostrar.Contains(dto.PK_Falta) Then

                ' Padding depends on the letter length so descriptions line up: "F1" gets four
                ' spaces before the arrow, a three-character letter two, a four-character letter
                ' one.
                Select Case (Len(dto.Letra))
                    Case 2
                        linha = dto.Letra & "    »  " & dto.Descricao
                    Case 3
                        linha = dto.Letra & "  »  " & dto.Descricao
                    Case 4
                        linha = dto.Letra & " »  " & dto.Descricao
                End Select

                dt.Rows.Add(dto.PK_Falta, linha)
                dt.AcceptChanges()
            End If
        Next

        Me.cmbFaltas.DataSource = dt.DefaultView
        Me.cmbFaltas.DisplayMember = "Descricao"
        Me.cmbFaltas.ValueMember = "ID"

        ' Starts on the blank entry, so nothing is chosen until the reviewer picks a code.
        Me.cmbFaltas.SelectedValue = 0

    End Sub

    Private Sub FillComboConvencoes()

        Dim cbs As New InovarServices.GLOBAL_.ComboBoxService
        Dim dt As New DataTable

        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        For Each dto In cbs.DaListaConvencoesMedicos
            dt.Rows.Add(dto.PK_Convencao, dto.Convencao)
            dt.AcceptChanges()
        Next

        Gui.FillCombo(Me.cmbConvencao, dt, "Descricao", "ID")

    End Sub

    ''' <summary>
    ''' Fills the lower panel for one group and resets the registration fields. Inicio is raised so
    ''' that setting the combos here does not trigger their change handlers.
    ''' </summary>
    Private Sub FillDetalhesComunicacao(Dto As InovarServices.Pessoal.ComunicacaoFaltaService.DTOGrupoComunicacaoFalta, AtivaBotaoGravar As Boolean)

        Inicio = True

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        cmbTipoFalta.SelectedValue = Dto._TipoFalta
        txtDescricaoMotivo.Text = Dto._MotivoFalta
        ckbEntregouPlanoAulas.Checked = Dto._EntregouPlano
        _NumGrupoComunicacao = Dto._Grupo

        Dim LPK As List(Of Integer) = Dto._ListaDias.Select(Function(x) x.PK_ComunicacaoFalta).ToList

        ' The service returns a pair: the PK of the communication that holds the attachment and
        ' the attachment itself, which may be Nothing.
        Dim ResultadoAnexo = sComun.GetAnexoComunicacaoFalta(LPK)

        _PKComunicacaoFaltaParaAnexo = ResultadoAnexo.Item1
        _DTOAnexoJustificacao = ResultadoAnexo.Item2

        If _DTOAnexoJustificacao IsNot Nothing Then
            txtAnexo.Text = _DTOAnexoJustificacao._NomeAnexo
            chkAceitarAnexo.Visible = True
        Else
            txtAnexo.Text = ""
            chkAceitarAnexo.Visible = False
        End If

        DGFaltas.Clear()

        For Each Cfalta In Dto._ListaDias

            ' Reverses the mapping of CmdGravar_Click: teachers show Tempos_Falta, others show -9
            ' for a half day or Horas_Falta otherwise.
            Dim TemposHoras As Integer = 0

            If _Docente Then
                TemposHoras = Cfalta.Tempos_Falta
            Else
                If Cfalta.Meio_Dia Then
                    TemposHoras = -9
                Else
                    TemposHoras = Cfalta.Horas_Falta
                End If
            End If

            DGFaltas.Rows.Add(Cfalta.Dia_Falta, TemposHoras)
            Dim Row As Gizmox.WebGUI.Forms.DataGridViewRow = DGFaltas.LastRow
            ' The day object rides in the row tag, and CmdGravar_Click casts it back and updates
            ' it before saving.
            Row.Tag = Cfalta

            If Cfalta.Autorizacao_Falta = "A" Then
                Row.Cells(Me.dgtDiasFalta.Name).ToolTipText = "Ausência autorizada"
                Row.Cells(Me.dgtCmbTempos.Name).ToolTipText = "Ausência autorizada"
                Row.DefaultCellStyle.BackColor = Color.Green
                Row.DefaultCellStyle.ForeColor = Color.White
            ElseIf Cfalta.Autorizacao_Falta = "N" Then
                Row.Cells(Me.dgtDiasFalta.Name).ToolTipText = "Ausência não autorizada"
                Row.Cells(Me.dgtCmbTempos.Name).ToolTipText = "Ausência não autorizada"
                Row.DefaultCellStyle.BackColor = Color.Red
                Row.DefaultCellStyle.ForeColor = Color.White
            End If
        Next

        ' The code, medical panel and convention fields are cleared for each group, so a code
        ' picked for one group never carries over to the next.
        cmbFaltas.SelectedValue = 0
        txtCodigoFalta.Text = ""

        PAMedico.Visible = False

        cmbConvencao.SelectedValue = 0
        txtCedulaMedica.Text = ""
        txtCodigoCS.Text = ""
        txtDescricaoCS.Text = ""
        txtConvencao.Text = ""
        btNaoAutoriza.Text = "Não autorizar o pedido de ausência"
        btNaoAutoriza.Tag = "N"

        pnlRegistoFalta.Enabled = True

        ' A group is shown as refused only when no day is authorised and at least one is refused.
        ' Then the button turns into "authorise", its tag becomes "S" and code registration is
        ' locked. Otherwise the tag stays "N".
        If Not Dto._ListaDias.Exists(Function(x) x.Autorizacao_Falta = "A") Then
            If Dto._ListaDias.Exists(Function(x) x.Autorizacao_Falta = "N") Then
                btNaoAutoriza.Text = "Autorizar o pedido de ausência"
                btNaoAutoriza.Tag = "S"
                Me.pnlRegistoFalta.Enabled = False
            End If
        End If

        Inicio = False
        ' When called from the "only pending" filter this stays off, so switching the filter alone
        ' does not mark the form as changed.
        If AtivaBotaoGravar Then
            dirtyWarning.SetWarningsToEnableTo(True)
        End If

    End Sub

    ''' <summary>
    ''' Hides the panel first so it reappears only after the clicked group's detail is filled;
    ''' clicks on the header row (index -1) just hide it.
    ''' </summary>
    Private Sub DGPedidos_CellClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGPedidos.CellClick

        pnlDetalhe.Visible = False

        If e.RowIndex >= 0 AndAlso DGPedidos.CurrentRow IsNot Nothing Then

            Me.Cursor = Cursors.WaitCursor
            Dim dto As InovarServices.Pessoal.ComunicacaoFaltaService.DTOGrupoComunicacaoFalta = CType(DGPedidos.Rows(e.RowIndex).Tag, InovarServices.Pessoal.ComunicacaoFaltaService.DTOGrupoComunicacaoFalta)
            FillDetalhesComunicacao(dto, True)
            Me.Cursor = Cursors.Default
            pnlDetalhe.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Clicking the attachment name downloads it, as long as the attachment has content.
    ''' </summary>
    Private Sub txtAnexo_Click(sender As Object, e As EventArgs) Handles txtAnexo.Click

        If _DTOAnexoJustificacao IsNot Nothing AndAlso _DTOAnexoJustificacao._Anexo IsNot Nothing Then
            MyBase.SendFile(_DTOAnexoJustificacao._Anexo, _DTOAnexoJustificacao._DescricaoAnexo, InovarMais.Core.[Shared].DownloadContentType.Auto)
        End If

    End Sub

    ''' <summary>
    ''' Validates everything first and exits on the first problem with a warning. Only after that
    ''' are the days sent to the approval service in one call and the list rebuilt.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        Dim LDto As New List(Of InovarServices.DALDTOs.DTOComunicacaoFaltas)

        If cmbFaltas.SelectedItem Is Nothing Then
            MyMsg.W("Não indicou a Falta.")
            Exit Sub
        End If

        Dim FKFalta As Integer = 0
        Dim FKConvencao As Integer = 0

        Dim CodConvencao As String = ""
        Dim CodCedulaMedica As String = ""

        ' SelectedValue is the ID column of the faltas table, and 0 is the blank entry.
        FKFalta = cmbFaltas.SelectedValue

        If FKFalta = 0 Then
            MyMsg.W("Não indicou a Falta.")
            Exit Sub
        End If

        ' Medical-convention data is checked only for codes the service flags as needing it, and
        ' strictly only for schools flagged by EscolaEscolaContinente; other schools pass whatever
        ' was filled in.
        Dim FaltaComConvencao As Boolean = sFalta.FaltaComConvencaoMedica(FKFalta)

        If FaltaComConvencao Then

            If UserHelper.EscolaEscolaContinente Then

                Dim Sim As Boolean = True

                If cmbConvencao.SelectedItem Is Nothing = Sim Then
                    MyMsg.W("Convenção inválida.")
                    Me.cmbConvencao.Focus()
                    Exit Sub
                End If

                If Trim(Me.txtConvencao.Text) = "" = Sim Then
                    MyMsg.W("Não indicou o Número do Centro de Saúde.")
                    Me.txtConvencao.Focus()
                    Exit Sub
                End If

                ' Rejects a health-centre number shorter than 6 characters; a non-numeric one is
                ' caught by the next check.
                If Len(Me.txtConvencao.Text) < 6 = Sim Then
                    MyMsg.W("O Número do Centro de Saúde é inválido (tem que ter 6 algarismos).")
                    Me.txtConvencao.Focus()
                    Exit Sub
                End If

                If (Not IsNumeric(Me.txtConvencao.Text)) = Sim Then
                    MyMsg.W("O Número do Centro de Saúde é inválido (tem que ter 6 algarismos).")
                    Me.txtConvencao.Focus()
                    Exit Sub
                End If

                If Trim(Me.txtCedulaMedica.Text) = "" = Sim Then
                    MyMsg.W("Não indicou a Cédula do Médico.")
                    Me.txtCedulaMedica.Focus()
                    Exit Sub
                End If

                ' The doctor's licence must be exactly 5 characters and numeric.
                If (Not (txtCedulaMedica.Text.Length = 5)) = Sim Then
                    MyMsg.W("A Cédula do Médico é inválida (tem que ter 5 algarismos).")
                    Me.txtCedulaMedica.Focus()
                    Exit Sub
                End If

                If (Not IsNumeric(txtCedulaMedica.Text)) = Sim Then
                    MyMsg.W("A Cédula do Médico é inválida (tem que ter 5 algarismos sem letras).")
                    Me.txtCedulaMedica.Focus()
                    Exit Sub
                End If

                ' The service checks the centre code and name against the chosen convention.
                If Not sFalta.CheckCentroSaudeValidoPelaConvencao(cmbConvencao.SelectedValue, txtCodigoCS.Text, txtDescricaoCS.Text) Then
                    MyMsg.W("Não indicou o Código ou Designação do Centro de Saude")
                    Me.txtCodigoCS.Focus()
                    Exit Sub
                End If

            End If

            ' Values are collected even when the strict checks above were skipped; empty fields
            ' stay 0 or "".
            If Not cmbConvencao.SelectedItem Is Nothing Then
                FKConvencao = cmbConvencao.SelectedValue
            End If

            If Trim(Me.txtConvencao.Text) <> "" Then
                CodConvencao = Me.txtConvencao.Text
            End If

            If Trim(Me.txtCedulaMedica.Text) <> "" Then
                CodCedulaMedica = Me.txtCedulaMedica.Text
            End If

        End If

        ' Codes that must be recorded as whole days; for them any row with periods, hours or a
        ' half day stops the save.
        Dim ListaFaltasSemHoras As List(Of Integer) = sFalta.DaIDFaltaPelaLetra(New List(Of String) From {"F1", "F8", "F9", "F10", "F11", "F12", "F19"})

        For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGFaltas.Rows

            Dim FaltaComunicacao = CType(Row.Tag, InovarServices.DALDTOs.DTOComunicacaoFaltas)
            ' Worked mapping: a teacher row with 3 gives 3 periods and 0 days; a teacher row with
            ' 0 gives 1 day. A staff row with -9 gives a half day with 0 hours; 2 gives 2 hours; 0
            ' gives 1 day.
            Dim TemposHoras As Integer = CType(Row.Cells(Me.dgtCmbTempos.Name).Value, Integer)
            Dim NumDia As Integer = 0
            Dim NumTempos As Integer = 0
            Dim NumHoras As Integer = 0
            Dim MeioDia As Boolean = False

            If _Docente Then
                If TemposHoras > 0 Then
                    NumTempos = TemposHoras
                Else
                    NumDia = 1
                End If
            Else
                If TemposHoras = -9 Then
                    NumDia = 0
                    NumHoras = 0
                    MeioDia = True
                ElseIf TemposHoras > 0 Then
                    NumDia = 0
                    NumHoras = TemposHoras
                    MeioDia = False
                Else
                    NumDia = 1
                    NumHoras = 0
                    MeioDia = False
                End If

            End If


            If ListaFaltasSemHoras.Contains(FKFalta) Then
                If TemposHoras <> 0 OrElse MeioDia Then
                    If _Docente Then
                        MyMsg.W("Este tipo de falta não permite a marcação de tempos")
                    Else
                        MyMsg.W("Este tipo de falta não permite a marcação de horas/Meio dia")
                    End If
                    Me.txtCodigoCS.Focus()
                    Exit Sub
                End If

            End If

            ' The allowed window is the same one used to load the requests; only the message
            ' differs between teachers and other staff.
            If Not Utils.VerificaDatasValidasAnoLectivo(FaltaComunicacao._DiaFaltaDate.Date, _DataInicio, _DataFim) Then
                If _Docente Then
                    MyMsg.W("O dia '" & FaltaComunicacao.Dia_Falta & "' está fora do ano letivo")
                    Exit Sub
                Else
                    MyMsg.W("O dia '" & FaltaComunicacao.Dia_Falta & "' está fora do ano civil")
                    Exit Sub
                End If
            End If

            ' Only days not yet saved (PK 0) are checked for an existing request on the same date.
            If FaltaComunicacao.PK_ComunicacaoFalta = 0 Then
                If sFalta.VerificaJaExisteMarcacaoComunicadoDiaFuncionario(_FKPessoal, FaltaComunicacao._DiaFaltaDate.Date, True) Then
                    Me.Cursor = Cursors.Default
                    MyMsg.W("Já existe um pedido de marcação para o dia '" & FaltaComunicacao.Dia_Falta & "'.")
                    Exit Sub
                End If
            End If

            ' For codes counted in working days, Saturdays, Sundays and holidays are skipped
            ' silently instead of rejected, so they are simply not sent.
            If sFalta.FaltaDeDiasUteis(FKFalta) Then

                If FaltaComunicacao._DiaFaltaDate.Date.DayOfWeek = DayOfWeek.Sunday OrElse _
                    FaltaComunicacao._DiaFaltaDate.Date.DayOfWeek = DayOfWeek.Saturday OrElse _
                    sFalta.VerificaDataEFeriado(FaltaComunicacao._DiaFaltaDate.Date) Then
                    Continue For
                End If

            End If

            FaltaComunicacao.NumDias_Falta = NumDia
            FaltaComunicacao.Tempos_Falta = NumTempos
            FaltaComunicacao.Horas_Falta = NumHoras
            FaltaComunicacao.Meio_Dia = MeioDia
            LDto.Add(FaltaComunicacao)

        Next

        ' Reached when every row was skipped, for example a working-day code on a request made
        ' only of a weekend.
        If LDto.Count = 0 Then
            MyMsg.W("Não indicou nenhum dia")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim CompLetiva As Boolean = False

        ' The teaching-component flag is sent only when the checkbox is visible, which
        ' CheckFaltaComponenteLetiva allows for a single code.
        If _Docente AndAlso chkLetiva.Visible Then
            CompLetiva = chkLetiva.Checked
        End If

        ' The service may return a warning text; it is shown to the reviewer, but the save has
        ' already happened.
        Dim msgAviso As String = New InovarServices.Pessoal.AutorizarAprovarValidarService().AprovaAusencias(_FKPessoal, LDto, FKFalta, CompLetiva, FKConvencao, CodConvencao, CodCedulaMedica, Me.txtCodigoCS.Text, Me.txtDescricaoCS.Text, chkAceitarAnexo.Checked, _LogUser, _Docente, _AnoLetivo, _AnoCivil)

        If Trim(msgAviso) <> "" Then
            Utils.MostraMessageBox("Aviso - Faltas artº.102", msgAviso)
        End If

        _AlterouInformacao = True
        pnlDetalhe.Visible = False

        ' Reloaded with the current filter so the saved group shows its new state.
        _LDtoComunicacao = sComun.GetComunicacaoFaltaPorGrupo(_FKPessoal, _DataInicio, _DataFim, chkApenasPorTratar.Checked)

        FillComunicacoes(True)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub JEditarPedido_FormClosing(sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The flag is set by CmdGravar_Click and after authorising or refusing through the other
        ' dialog, so either raises ValidouAusencias.
        If _AlterouInformacao Then
            RaiseEvent ValidouAusencias()
        End If
    End Sub


    ''' <summary>
    ''' Lets the reviewer type just the number of a code: "12" is looked up as "F12". An unknown
    ''' code clears both fields; a known one selects it in cmbFaltas.
    ''' </summary>
    Private Sub txtCodigoFalta_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoFalta.TextChanged

        ' Non-numeric or empty text is ignored, as are changes made by cmbFaltas itself while
        ' MostraFalta is False.
        If (Not IsNumeric(Me.txtCodigoFalta.Text)) Or Trim(Me.txtCodigoFalta.Text) = "" Or Not MostraFalta Then
            Exit Sub
        End If

        Dim res As Integer = sFalta.DaIDFaltaPelaLetra("F" & Me.txtCodigoFalta.Text)
        If res = 0 Then
            MyMsg.W("Falta inválida.")
            Me.txtCodigoFalta.Text = ""
            Me.cmbFaltas.SelectedValue = 0
            Me.txtCodigoFalta.Focus()
            Exit Sub
        Else
            Me.cmbFaltas.SelectedValue = res
        End If

    End Sub

    ''' <summary>
    ''' Keeps txtCodigoFalta in step with the combo, shows the medical panel (with its fields
    ''' cleared) for codes that need a convention, and updates the teaching-component checkbox.
    ''' </summary>
    Private Sub cmbFaltas_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFaltas.SelectedValueChanged

        If Inicio Or (Me.cmbFaltas.SelectedIndex = -1) Or cmbFaltas.SelectedItem Is Nothing Then
            Exit Sub
        End If

        Dim res As Integer = sFalta.DaLetraFaltaNumeroPeloID(Me.cmbFaltas.SelectedValue)

        ' MostraFalta must be False before the text is written, or txtCodigoFalta_TextChanged
        ' would set the combo again inside this handler.
        MostraFalta = False
        If res <> 0 Then
            Me.txtCodigoFalta.Text = res
        End If


        If sFalta.FaltaComConvencaoMedica(Me.cmbFaltas.SelectedValue) Then
            Me.cmbConvencao.SelectedIndex = -1
            Me.txtConvencao.Text = ""
            Me.txtCedulaMedica.Text = ""
            Me.txtCodigoCS.Text = ""
            Me.txtDescricaoCS.Text = ""
            Me.PAMedico.Visible = True
        Else
            Me.PAMedico.Visible = False
        End If

        CheckFaltaComponenteLetiva()
        MostraFalta = True

    End Sub

    ''' <summary>
    ''' When the service knows the convention's number, it is filled in and locked; otherwise the
    ''' field is cleared and left editable for manual entry.
    ''' </summary>
    Private Sub cmbConvencao_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbConvencao.SelectedValueChanged

        If Inicio Or cmbConvencao.SelectedItem Is Nothing Then
            Exit Sub
        End If

        Dim converteu As String = sFalta.DaNumeroConvencaoMedica(Me.cmbConvencao.SelectedValue)
        If converteu = "" Then
            Me.txtConvencao.Text = ""
            Me.txtConvencao.Enabled = True
        Else
            Me.txtConvencao.Text = converteu
            Me.txtConvencao.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The checkbox starts hidden and becomes visible only for teaching staff when the selected
    ''' code matches the ID the service returns for "F45".
    ''' </summary>
    Private Sub CheckFaltaComponenteLetiva()

        Me.chkLetiva.Visible = False

        If _Docente Then

            If Me.cmbFaltas.SelectedItem Is Nothing Then
                Me.chkLetiva.Visible = False
            End If

            If (Me.cmbFaltas.SelectedValue = sFalta.DaIDFaltaPelaLetra("F45")) Then
                Me.chkLetiva.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' The save button is the control the dirty warning is tied to, and every control on the form
    ''' is watched for changes.
    ''' </summary>
    Private Sub JValidarPedidoAusencia_Load(sender As Object, e As EventArgs) Handles Me.Load

        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})

    End Sub

    ''' <summary>
    ''' The button tag set in FillDetalhesComunicacao decides the mode of the dialog: "S" to
    ''' authorise a refused group, "N" to refuse.
    ''' </summary>
    Private Sub btNaoAutoriza_Click(sender As Object, e As EventArgs) Handles btNaoAutoriza.Click

        Dim EstadoNS As Boolean = (CStr(Me.btNaoAutoriza.Tag) = "S")
        Dim EstadoNN As Boolean = (CStr(Me.btNaoAutoriza.Tag) = "N")

        Dim J As New JAutorizarNaoAutorizarAusencia

        ' After that dialog saves, the list is fetched again and redrawn.
        AddHandler J.GravouDados, AddressOf FillComunicacoes_2

        ' Acts on the group of the grid's current row, which is the one whose detail is shown.
        Dim Dto As InovarServices.Pessoal.ComunicacaoFaltaService.DTOGrupoComunicacaoFalta = CType(Me.DGPedidos.CurrentRow.Tag, InovarServices.Pessoal.ComunicacaoFaltaService.DTOGrupoComunicacaoFalta)

        J.PopulateForm(_FKPessoal, Dto, EstadoNS, EstadoNN, False)

        J.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same refresh as after CmdGravar_Click, and it also marks the form as changed so that closing
    ''' it raises ValidouAusencias.
    ''' </summary>
    Private Sub FillComunicacoes_2()
        _AlterouInformacao = True
        pnlDetalhe.Visible = False
        _LDtoComunicacao = sComun.GetComunicacaoFaltaPorGrupo(_FKPessoal, _DataInicio, _DataFim, chkApenasPorTratar.Checked)
        FillComunicacoes(True)
    End Sub

    ''' <summary>
    ''' Reloads the list with the new filter. The dirty warning stays off afterwards because
    ''' FillComunicacoes is called with False. The first change, made by PopulateForm, is skipped
    ''' through Inicio.
    ''' </summary>
    Private Sub chkApenasPorTratar_CheckedChanged(sender As Object, e As EventArgs) Handles chkApenasPorTratar.CheckedChanged

        If Inicio Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)
        pnlDetalhe.Visible = False

        _LDtoComunicacao = sComun.GetComunicacaoFaltaPorGrupo(_FKPessoal, _DataInicio, _DataFim, chkApenasPorTratar.Checked)

        FillComunicacoes(False)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the type catalogue with the current type preselected; a pick in that dialog comes back
    ''' through EscolheuTipoFalta.
    ''' </summary>
    Private Sub btInfoTipoFaltas_Click(sender As Object, e As EventArgs) Handles btInfoTipoFaltas.Click

        Dim vCodigoFalta As String = ""

        If Me.cmbTipoFalta.SelectedItem IsNot Nothing Then
            vCodigoFalta = Me.cmbTipoFalta.SelectedValue
        End If

        Dim J As New JTiposFaltasAusencias

        AddHandler J.EscolheuFalta, AddressOf EscolheuTipoFalta
        J.PopulateForm(vCodigoFalta, False)
        J.ShowDialog()

    End Sub

    Private Sub EscolheuTipoFalta(CodigoFalta As String)
        Me.cmbTipoFalta.SelectedValue = CodigoFalta
    End Sub

End Class
