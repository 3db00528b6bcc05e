''' <summary>
''' A form that edits one manually entered garnishment discount held in a DTO supplied by the
''' caller. PopulateForm fills the year and month combos and the value box from that DTO, and
''' cmdGravar_Click validates the inputs and writes them back into the same DTO without calling any
''' service. The delete button asks for confirmation and then removes the stored record through
''' PenhorasService. Both paths close and dispose the form, raise Gravou or Apagou with the DTO, and
''' then detach every subscriber. Year -1 ("Acumulado") stands for no specific period and hides the
''' month combo.
''' </summary>
Public Class JDescontoPenhoraAssocManual
    Inherits InovarMais.Core.Web.FormBase

    Private sP As New InovarServices.Pessoal.PenhorasService
    ''' <summary>
    ''' Held True while PopulateForm fills the controls and set back to False once loading ends.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Edited in place, so the caller's object receives the changes; PopulateForm must run before
    ''' saving or deleting, because both paths dereference it.
    ''' </summary>
    Private _dtoPenhoraManual As InovarServices.DALDTOsPESSOAL.DTOPessoalPenhoraValoresDescontados = Nothing

    Private dirtyWarning As WarningOnDirty = New WarningOnDirty

    ''' <summary>
    ''' 1 January 1900 means no start date, and the month-against-start check in cmdGravar_Click is
    ''' skipped while it holds.
    ''' </summary>
    Private _DataInicio As Date = New Date(1900, 1, 1).Date

    ''' <summary>
    ''' Used only as the owner key when deleting the stored record.
    ''' </summary>
    Private _FKPessoal As Integer = 0

    'DELEGADOS EVENTO CUSTOMIZADO
    ' Event delegate
    Public Delegate Sub GravouEventHandler(ByVal dtoPenhoManual As InovarServices.DALDTOsPESSOAL.DTOPessoalPenhoraValoresDescontados)
    ''' <summary>
    ''' Raised after the form is closed and disposed; subscribers are removed straight after, so
    ''' each subscription fires at most once.
    ''' </summary>
    Public Event Gravou As GravouEventHandler

    ' Event delegate
    Public Delegate Sub ApagouEventHandler(ByVal dtoPenhoManual As InovarServices.DALDTOsPESSOAL.DTOPessoalPenhoraValoresDescontados)
    Public Event Apagou As ApagouEventHandler

    ''' <summary>
    ''' Lists -1 "Acumulado" first, then the current year down to twenty years back, so in 2024 the
    ''' list runs 2024 to 2004, which is 21 years.
    ''' </summary>
    Private Sub PreencheComboAno()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        'valores
        dt.Rows.Add(-1, "Acumulado")
        Dim year As Integer = Date.Now.Year
        Dim year_inf As Integer = Date.Now.Year - 20
        Dim i As Integer
        For i = year To year_inf Step -1
            dt.Rows.Add(i, i)
        Next
        dt.AcceptChanges()

        Gui.FillCombo(CmbAno, dt, "Valor", "ID")
        CmbAno.Tag = -1000 'erro
        CmbAno.SelectedItem = Nothing 'novo + opcao vazio no inicio
    End Sub

    ''' <summary>
    ''' Lists -1 "Acumulado" first, then months 1 to 12 by name.
    ''' </summary>
    Private Sub PreencheComboMes()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Valor", GetType(String))
        'valores
        dt.Rows.Add(-1, "Acumulado")
        Dim mes As Integer
        For mes = 1 To 12
            dt.Rows.Add(mes, Utils.DaNomeMes(mes, False))
        Next
        dt.AcceptChanges()

        Gui.FillCombo(cmbMes, dt, "Valor", "ID")
        cmbMes.Tag = -1000 'erro
        cmbMes.SelectedItem = Nothing 'novo + opcao vazio no inicio
    End Sub

    ''' <summary>
    ''' Dirty warnings are disabled while the controls are filled, so the loaded values don't count
    ''' as user edits, and they are enabled again at the end.
    ''' </summary>
    Public Sub PopulateForm(ByVal FKPessoal As Integer, ByVal DataInicio As Date, ByVal dtoPenhoraManual As InovarServices.DALDTOsPESSOAL.DTOPessoalPenhoraValoresDescontados)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Inicio = True

        _DataInicio = DataInicio
        _FKPessoal = FKPessoal

        'e definir validadores
        txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2()

        'carregar combos
        PreencheComboAno()
        PreencheComboMes()

        _dtoPenhoraManual = dtoPenhoraManual

        ' Changing the selection triggers CmbAno_SelectedValueChanged, so a stored year of -1
        ' hides the month combo.
        CmbAno.SelectedValue = _dtoPenhoraManual._AnoVencimento
        cmbMes.SelectedValue = _dtoPenhoraManual._MesVencimento
        txtValor.Text = Utils.FormatarTexto2CasaDecimais(_dtoPenhoraManual._ValorVencimentoPenhora)

        Inicio = False

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        If CmbAno.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Aviso", "Ano inválido")
            CmbAno.Focus()
            Exit Sub
        End If
        ' The month is required only when a real year is chosen; with "Acumulado" the month combo
        ' is hidden and ignored.
        If CInt(CmbAno.SelectedValue) > 0 AndAlso cmbMes.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Aviso", "Mês inválido")
            cmbMes.Focus()
            Exit Sub
        End If

        If Trim(txtValor.Text) = "" OrElse Not IsNumeric(txtValor.Text) Then
            Utils.MostraMessageBox("Aviso", "Valor inválido")
            txtValor.Focus()
            Exit Sub
        End If

        'verificar se a data do vencimento é igual ou superior a data de inicio de penhora (ano+mes)
        Dim ano As Integer = CInt(CmbAno.SelectedValue)

        If ano > 0 Then
            Dim mes As Integer = CInt(cmbMes.SelectedValue)

            ' A month of -1 skips the date check and is stored as -1 with the text "Acumulado".
            If mes > 0 Then
                'mes valido, verificar se data vencimento é inferior a data de inicio
                If _DataInicio.Date <> New Date(1900, 1, 1).Date Then
                    ' The month is compared with the start's month, so a start of 15 March 2023
                    ' accepts March 2023 and rejects February 2023.
                    Dim DataVencimento As Date = New Date(ano, mes, 1)
                    If DataVencimento.Date < New Date(Me._DataInicio.Year, Me._DataInicio.Month, 1) Then
                        Utils.MostraMessageBox("Aviso", "O ano/mês de vencimento não pode ser inferior a data de início da penhora")
                        cmbMes.Focus()
                        Exit Sub
                    End If
                End If
            End If

            _dtoPenhoraManual._AnoVencimento = ano
            _dtoPenhoraManual._AnoVencimentoTexto = CStr(ano)
            _dtoPenhoraManual._MesVencimento = mes

            If mes > 0 Then
                _dtoPenhoraManual._MesVencimentoTexto = Utils.DaNomeMes(mes, False)
            Else
                _dtoPenhoraManual._MesVencimentoTexto = "Acumulado"
            End If
        Else
            ' Any year of zero or below is stored as an accumulated entry, with the year text
            ' "N/A" and the month forced to -1 whatever the hidden combo holds.
            _dtoPenhoraManual._AnoVencimento = ano
            _dtoPenhoraManual._AnoVencimentoTexto = "N/A"
            _dtoPenhoraManual._MesVencimento = -1
            _dtoPenhoraManual._MesVencimentoTexto = "Acumulado"
        End If

        _dtoPenhoraManual._ValorVencimentoPenhora = CDbl(txtValor.Text)

        ' The DTO is complete before disposal, and raising the event afterwards still reaches
        ' handlers, because they are held by this object.
        Me.Close()
        Me.Dispose()

        RaiseEvent Gravou(_dtoPenhoraManual)
        DisposeHandlersGravou()

    End Sub

    ''' <summary>
    ''' The dirty warning is tied to the save button and covers every control under the form.
    ''' </summary>
    Private Sub JDescontoPenhoraAssocVencimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub

    Private Sub CmbAno_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbAno.SelectedValueChanged
        ' Clearing the selection while the combos are filled ends here and leaves the month
        ' visibility unchanged.
        If CmbAno.SelectedItem Is Nothing Then Exit Sub

        If CInt(CmbAno.SelectedValue) <= 0 Then
            lblMes.Visible = False
            cmbMes.Visible = False
            Exit Sub
        Else
            lblMes.Visible = True
            cmbMes.Visible = True
        End If
    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        Dim msg = New MyYesOrNoMessageBox With {.TituloMensagem = "Apagar", .ConteudoMensagem = "Apagar este registo?"}
        ' ApagaRegisto runs only when the user confirms.
        AddHandler msg.BotaoSimClicked, AddressOf ApagaRegisto
        msg.ShowDialog()
    End Sub

    Private Sub ApagaRegisto()
        ' A key of zero or below means the record was never stored, so nothing is deleted, yet
        ' Apagou still fires so the caller can drop it from its list.
        If _dtoPenhoraManual._PKPessoalPenhorValoresManuais > 0 Then
            Dim sc As New InovarServices.Pessoal.PenhorasService()
            sc.DeletePessoalPenhoraDescontadoManual(_FKPessoal, _dtoPenhoraManual._PKPessoalPenhorValoresManuais, UserHelper.LogUtilizadorIP)
        End If

        Me.Close()
        Me.Dispose()

        RaiseEvent Apagou(_dtoPenhoraManual)
        DisposeHandlersApagou()
    End Sub

    Private Sub DisposeHandlersGravou()
        If Not GravouEvent Is Nothing Then
            ' GravouEvent is the backing delegate that Visual Basic creates for the event; each
            ' entry in its invocation list is removed one by one.
            For Each d As [Delegate] In GravouEvent.GetInvocationList
                RemoveHandler Gravou, DirectCast(d, GravouEventHandler)
            Next
        End If
    End Sub

    Private Sub DisposeHandlersApagou()
        If Not ApagouEvent Is Nothing Then
            For Each d As [Delegate] In ApagouEvent.GetInvocationList
                RemoveHandler Apagou, DirectCast(d, ApagouEventHandler)
            Next
        End If
    End Sub

End Class
