' Edits one person's overtime-hours configuration for a month. PopulateForm loads a DTO into the
' form, and btnGravar_Click validates the process number and checks for duplicates. It then copies
' the fields back into that same DTO, saves it through ConfigHorasExtraPessoalService and hands it
' to the GravouDados callback before closing. PopulateForm must run before a save, because the
' click handler reads _info. WarningOnDirty is wired to the form in Load and is toggled around the
' filling of the fields.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL

Public Class JEditarConfHorasExtras
    Private sUtil As New UtilService
    ''' <summary>
    ''' Set by PopulateForm and updated in place on save; this same instance is passed to
    ''' GravouDados.
    ''' </summary>
    Private _info As DTOConfHorasExtraPessoal = Nothing
    Private _serv As New ConfigHorasExtraPessoalService

    ''' <summary>
    ''' Optional callback invoked with the saved DTO after SaveConfiguracao returns; if it is
    ''' Nothing the form still saves and closes.
    ''' </summary>
    Public GravouDados As Action(Of DTOConfHorasExtraPessoal)
    Private _sPessoal As New PessoalService

    Private dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(info As DTOConfHorasExtraPessoal)
        _info = info

        Me.txtNumHoras_1Hora_Diurno.Validator() = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumHoras_2Hora_Diurno.Validator() = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumHoras_1Hora_Nocturno.Validator() = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumHoras_2Hora_Nocturno.Validator() = Utils.PositiveAndNegativeDecimal_V2()

        Me.txtNumHoras_1Hora_DiurnoR.Validator() = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumHoras_2Hora_DiurnoR.Validator() = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumHoras_1Hora_NocturnoR.Validator() = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtNumHoras_2Hora_NocturnoR.Validator() = Utils.PositiveAndNegativeDecimal_V2()

        dirtyWarning.SetWarningsToEnableTo(True)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me.FillComboMes()

        Me.txtProcesso.Text() = info.Processo.ToString()
        Me.txtNome.Text() = info.Nome

        ' A positive key marks an existing record, so its process number is locked; a key of 0 or
        ' less keeps the box editable.
        If info.Pk_PessoalHorasExtra > 0 Then
            Me.txtProcesso.Enabled() = False
        End If

        Me.cmbMes.SelectedValue() = info.Mes
        Me.txtNumHoras_1Hora_Diurno.Text() = info.Horas1H_D
        Me.txtNumHoras_2Hora_Diurno.Text() = info.Horas2H_D
        Me.txtNumHoras_1Hora_Nocturno.Text() = info.Horas1H_N
        Me.txtNumHoras_2Hora_Nocturno.Text() = info.Horas2H_N

        Me.txtNumHoras_1Hora_DiurnoR.Text() = info.Horas1H_D_AA
        Me.txtNumHoras_2Hora_DiurnoR.Text() = info.Horas2H_D_AA
        Me.txtNumHoras_1Hora_NocturnoR.Text() = info.Horas1H_N_AA
        Me.txtNumHoras_2Hora_NocturnoR.Text() = info.Horas2H_N_AA

        dirtyWarning.SetWarningsToEnableTo(False)
    End Sub

    Private Sub FillComboMes()
        Dim _dtMeses As New DataTable

        _dtMeses.Columns.Add("ID", GetType(Int32))
        _dtMeses.Columns.Add("Descricao", GetType(String))

        _dtMeses.AcceptChanges()

        _dtMeses.Rows.Add(0, "<Todos>")

        For i As Integer = 1 To 12
            _dtMeses.Rows.Add(i, Utils.DaNomeMes(i, False))
        Next

        _dtMeses.AcceptChanges()

        Me.cmbMes.DataSource = _dtMeses.DefaultView
        Me.cmbMes.DisplayMember = "Descricao"
        Me.cmbMes.ValueMember = "ID"

        Me.cmbMes.SelectedValue = 0
    End Sub

    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        ' Two checks guard the save: the text must be numeric, and the lookup must return a
        ' nonzero PK_Pessoal; either failure shows the same message and leaves the form open.
        If Not IsNumeric(Me.txtProcesso.Text) Then
            Utils.MostraMessageBox("Dados inválidos", "Nº de processo inválido")
            Exit Sub
        End If

        Dim dadosPessoal = Me._sPessoal.GetDadosIdentificacaoPessoal(CInt(Me.txtProcesso.Text))
        If dadosPessoal.PK_Pessoal = 0 Then
            Utils.MostraMessageBox("Dados inválidos", "Nº de processo inválido")
            Exit Sub
        End If

        ' Uses _info.Mes as loaded in PopulateForm, not the combo's current selection, together
        ' with school, active year, person and the record's own key.
        If Me._serv.ExisteConfiguracaoPessoal(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao, _info.Mes, dadosPessoal.PK_Pessoal, _info.Pk_PessoalHorasExtra) Then
            Utils.MostraMessageBox("Dados inválidos", "Já existe uma configuração para o nº de processo " & Me.txtProcesso.Text)
            Exit Sub
        End If

        ' The DTO is written only after every check has passed, so a rejected click leaves it
        ' unchanged.
        Me._info.Fk_Pessoal = dadosPessoal.PK_Pessoal
        Me._info.Processo = CInt(Me.txtProcesso.Text)
        Me._info.Mes = CInt(Me.cmbMes.SelectedValue)
        ' The saved name is the one looked up for the number in the process box on this click.
        Me._info.Nome = dadosPessoal.Nome

        ' Non-numeric text is skipped and the DTO keeps its previous value, so emptying a box
        ' keeps the hours that were loaded rather than clearing them.
        If IsNumeric(Me.txtNumHoras_1Hora_Diurno.Text) Then _info.Horas1H_D = CDbl(Me.txtNumHoras_1Hora_Diurno.Text)
        If IsNumeric(Me.txtNumHoras_2Hora_Diurno.Text) Then _info.Horas2H_D = CDbl(Me.txtNumHoras_2Hora_Diurno.Text)
        If IsNumeric(Me.txtNumHoras_1Hora_Nocturno.Text) Then _info.Horas1H_N = CDbl(Me.txtNumHoras_1Hora_Nocturno.Text)
        If IsNumeric(Me.txtNumHoras_2Hora_Nocturno.Text) Then _info.Horas2H_N = CDbl(Me.txtNumHoras_2Hora_Nocturno.Text)

        If IsNumeric(Me.txtNumHoras_1Hora_DiurnoR.Text) Then _info.Horas1H_D_AA = CDbl(Me.txtNumHoras_1Hora_DiurnoR.Text)
        If IsNumeric(Me.txtNumHoras_2Hora_DiurnoR.Text) Then _info.Horas2H_D_AA = CDbl(Me.txtNumHoras_2Hora_DiurnoR.Text)
        If IsNumeric(Me.txtNumHoras_1Hora_NocturnoR.Text) Then _info.Horas1H_N_AA = CDbl(Me.txtNumHoras_1Hora_NocturnoR.Text)
        If IsNumeric(Me.txtNumHoras_2Hora_NocturnoR.Text) Then _info.Horas2H_N_AA = CDbl(Me.txtNumHoras_2Hora_NocturnoR.Text)

        Me._serv.SaveConfiguracao(UserHelper.IDDaEscola, UserHelper.AnoCivilAtivoNaSessao, _info, UserHelper.LogUtilizadorIP)

        If GravouDados IsNot Nothing Then
            GravouDados.Invoke(_info)
        End If

        ' The callback has already run while the form still exists; the form is then closed and
        ' disposed.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtProcesso_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtProcesso.EnterKeyDown
        ' Only refreshes the displayed name; the save repeats the lookup itself, so this preview
        ' is not what gets stored.
        If IsNumeric(Me.txtProcesso.Text) Then
            Dim dadosPessoal = Me._sPessoal.GetDadosIdentificacaoPessoal(CInt(Me.txtProcesso.Text))
            Me.txtNome.Text = dadosPessoal.Nome
        Else
            Me.txtNome.Text = ""
        End If
    End Sub

    Private Sub JEditarConfHorasExtras_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The save button is the warning control, and the form itself is the single root passed
        ' for dirty tracking.
        dirtyWarning.SetWarningControl(btnGravar)

        Dim allControls(0) As Control
        allControls(0) = Me
        dirtyWarning.SetControlsToHandlerWhenDirty(allControls)
    End Sub
End Class
