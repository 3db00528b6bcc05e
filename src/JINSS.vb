' Edits one line of a Social Security (INSS) file for one employee. PopulateForm copies a
' DTOLinhaFicheiroINSS and its parent file key into the fields, and pressing Enter on the process
' number looks up the employee and their beneficiary number. Saving validates the fields, writes
' them back into that same line object and persists it through INSSService, then closes the form
' and raises GravouDados. PopulateForm must run before saving, because the save handler reads
' _linhaFicheiro. Dirty-change warnings are switched off while the fields are filled in code and
' switched back on afterwards.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports Pessoal.Utils
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web

Public Class JINSS
    Inherits InovarMais.Core.Web.FormBase
    Implements InovarServices.IConfigureAccess

    Private sINSS As New INSSService
    Private ServicoUtilVenc As New UtilVencimentosService
    Private ServicoPessoal As New PessoalService
    Private dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Set in PopulateForm when the line's key is 0. It is passed out with GravouDados so the
    ''' listener can tell an insert from an update.
    ''' </summary>
    Private NovoRegisto As Boolean = False
    Private Inicio As Boolean = False

    'atributo do ficheiro que está a ser impresso
    Private _linhaFicheiro As DALDTOsPESSOAL.DTOLinhaFicheiroINSS = Nothing
    ''' <summary>
    ''' Key of the parent file. It is handed to GravaLinhaFicheiroINSS so the line is saved under
    ''' that file.
    ''' </summary>
    Private _pkFicheiroINSS As Integer = 0

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Segurança Social"
        End Get
    End Property

    ''' <summary>
    ''' Raised only after a successful save, once the form is closed. It carries the updated line
    ''' object, including its saved key.
    ''' </summary>
    Public Event GravouDados(ByVal NovoRegisto As Boolean, ByVal L As DALDTOsPESSOAL.DTOLinhaFicheiroINSS)

    ''' <summary>
    ''' Loads the line into the form. The same object is kept and changed in place on save, so the
    ''' caller's instance receives the edits.
    ''' </summary>
    Public Sub PopulateForm(ByVal LinhaFicheiro As DALDTOsPESSOAL.DTOLinhaFicheiroINSS, ByVal pkFicheiroINSS As Integer)

        Me.Cursor = Cursors.WaitCursor

        Inicio = True

        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        Me._linhaFicheiro = LinhaFicheiro
        Me._pkFicheiroINSS = pkFicheiroINSS

        PreencheComboTipoEvento()

        ' A key of 0 marks a new line. The same test at 81 leaves the process field editable only
        ' for new lines, so a saved line cannot be moved to another employee.
        NovoRegisto = LinhaFicheiro._PKLinhaFicheiroINSS = 0

        txtProcesso.Validator = Utils.PositiveInteger()
        txtDias.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtRemuneracao.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtComissao.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtSubFerias.Validator = Utils.PositiveAndNegativeDecimal_V2()

        txtProcesso.Text = LinhaFicheiro._NumeroProcesso
        txtNome.Text = LinhaFicheiro._NomeBeneficiario
        ' An empty INSS number is shown as "0".
        txtINSS.Text = If(LinhaFicheiro._NumeroINSS = "", "0", LinhaFicheiro._NumeroINSS)
        txtDias.Text = LinhaFicheiro._NumeroDias
        txtRemuneracao.Text = LinhaFicheiro._ValorRemuneracao
        txtComissao.Text = LinhaFicheiro._ValorComissaoBonus
        txtSubFerias.Text = LinhaFicheiro._ValorSubFerias

        ' Event type "0" means no event, so the combo is left with no selection instead of
        ' selecting that entry.
        If _linhaFicheiro._TipoEvento = "0" Then
            cmbEvento.SelectedItem = Nothing
        Else
            cmbEvento.SelectedValue = LinhaFicheiro._TipoEvento
        End If

        txtDataEvento.Text = LinhaFicheiro._DataEvento

        txtObservacoes.Text = LinhaFicheiro._Observacoes

        txtProcesso.Enabled = LinhaFicheiro._PKLinhaFicheiroINSS = 0

        DefineAcesso()

        Inicio = False

        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Builds an ID/Valor table from the service dictionary for the event combo. Key "0" shows only
    ''' its description; every other key is shown as the key, a dash, then the description.
    ''' </summary>
    Private Sub PreencheComboTipoEvento()

        Dim Dt As DataTable = New DataTable

        Dt.Columns.Add("ID", GetType(System.String))
        Dt.Columns.Add("Valor", GetType(System.String))
        Dt.AcceptChanges()

        Dim DicTipoEventos As Dictionary(Of String, String) = sINSS.GetTiposEventosINSS()

        For Each item In DicTipoEventos.Keys
            If item = "0" Then
                Dt.Rows.Add(item, DicTipoEventos(item))
            Else
                Dt.Rows.Add(item, item & " - " & DicTipoEventos(item))
            End If
        Next

        Gui.FillCombo(cmbEvento, Dt, "Valor", "ID")

    End Sub

    ''' <summary>
    ''' Rejects a blank, "0" or non-numeric process number before calling the service. A returned
    ''' PK_Pessoal of 0 means no employee was found.
    ''' </summary>
    Private Sub txtProcesso_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcesso.EnterKeyDown
        If Trim(txtProcesso.Text) = "" Or txtProcesso.Text = "0" Then
            MostraMessageBox("Ficheiro INSS", "Processo inválido")
            Return
        End If

        If Not IsNumeric(txtProcesso.Text) Then
            MostraMessageBox("Ficheiro INSS", "Processo inválido")
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim Funcionario = ServicoPessoal.GetDadosIdentificacaoPessoal(CInt(txtProcesso.Text))

        If Funcionario.PK_Pessoal = 0 Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Ficheiro INSS", "Processo inválido")
            Return
        End If

        txtNome.Text = Funcionario.Nome

        Dim LD As List(Of DTOPessoalDescontos) = ServicoPessoal.DaListaPessoalDescontos(Funcionario.PK_Pessoal, False)

        'obter o número INSS do funcionário (quando existir)
        For Each D As DTOPessoalDescontos In LD
            ' Discount type 80 holds the Social Security beneficiary number, and the first match
            ' is used. If there is none, the field stays as the KeyPress handler left it: empty.
            If D.Tipo_Desconto = 80 Then
                txtINSS.Text = D.NumBeneficiario
                Exit For
            End If
        Next

        'guardar o fk pessoal no objeto do ficheiro a ser impresso
        _linhaFicheiro._FKPessoal = Funcionario.PK_Pessoal

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Any keystroke clears the name and INSS number. The save check then fails until an Enter
    ''' lookup fills them again.
    ''' </summary>
    Private Sub txtProcesso_KeyPress(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles txtProcesso.KeyPress
        txtNome.Text = ""
        txtINSS.Text = ""
    End Sub

    Private Sub BtGravar_Click(sender As System.Object, e As System.EventArgs) Handles BtGravar.Click

        ' Requires an employee key plus non-empty process, name and INSS fields.
        If (_linhaFicheiro._FKPessoal = 0) Or (Trim(txtProcesso.Text) = "") Or (Trim(txtNome.Text) = "") Or (Trim(txtINSS.Text) = "") Then
            MostraMessageBox("Validação de Campos", "Não existe informação sobre o Beneficiário")
            Return
        End If

        If Trim(txtDias.Text) = "" Then
            MostraMessageBox("Validação de Campos", "Não indicou os Dias")
            txtDias.Focus()
            Return
        End If

        ' The text is compared numerically through implicit conversion, so "30" passes and "31" is
        ' rejected.
        If txtDias.Text > 30 Then
            MostraMessageBox("Validação de Campos", "O número de Dias não pode ser superior a 30")
            txtDias.Focus()
            Return
        End If

        ' A date is required only when a real event is chosen, meaning a value other than "" or
        ' "0". The year must be after 1900, so a date in 1900 is refused.
        If cmbEvento.SelectedItem IsNot Nothing Then
            If Not {"", "0"}.Contains(CStr(cmbEvento.SelectedValue)) Then

                If Not IsDate(txtDataEvento.Text) Then
                    MostraMessageBox("Validação de Campos", "Não indicou a Data do Evento")
                    Return
                End If

                Dim Dat As Date = Utils.CDateMinha(txtDataEvento.Text)
                If Dat.Year <= 1900 Then
                    MostraMessageBox("Validação de Campos", "Data do Evento inválida")
                    Return
                End If

            End If

        End If

        Me.Cursor = Cursors.WaitCursor

        'Caso existam alterações ao número SSocial do funcionário (se é que alguma vez irá acontecer isto)
        If _linhaFicheiro._NumeroINSS <> txtINSS.Text Then
            ServicoPessoal.ActualizaNumeroSS_CGA_ADSE(_linhaFicheiro._FKPessoal, 80, txtINSS.Text, UserHelper.LogUtilizadorIP)
        End If

        ' With no event selected, the line stores type "0" and an empty description.
        Dim TipoEvento As String = "0"
        Dim DescricaoEvento As String = ""

        If cmbEvento.SelectedItem IsNot Nothing Then
            TipoEvento = cmbEvento.SelectedValue
            DescricaoEvento = cmbEvento.GetItemText(cmbEvento.SelectedItem)
        End If

        'Valores
        Dim ValorRemuneracao As Double = 0
        Dim ValorComissao As Double = 0
        Dim ValorSubFerias As Double = 0

        ' Amounts that are not numeric are saved as 0.
        If IsNumeric(txtRemuneracao.Text) Then ValorRemuneracao = txtRemuneracao.Text
        If IsNumeric(txtComissao.Text) Then ValorComissao = txtComissao.Text
        If IsNumeric(txtSubFerias.Text) Then ValorSubFerias = txtSubFerias.Text

        _linhaFicheiro._NumeroProcesso = txtProcesso.Text
        _linhaFicheiro._NomeBeneficiario = txtNome.Text
        _linhaFicheiro._NumeroINSS = txtINSS.Text
        _linhaFicheiro._NumeroDias = txtDias.Text
        _linhaFicheiro._ValorRemuneracao = ValorRemuneracao
        _linhaFicheiro._ValorComissaoBonus = ValorComissao
        _linhaFicheiro._ValorSubFerias = ValorSubFerias
        _linhaFicheiro._TipoEvento = TipoEvento
        _linhaFicheiro._DescricaoEvento = DescricaoEvento
        _linhaFicheiro._DataEvento = txtDataEvento.Text
        _linhaFicheiro._Observacoes = txtObservacoes.Text

        ' The service returns the line's key, which is stored back so a new line carries its
        ' generated key to the listener.
        Dim pkLinhaFicheiro As Integer = sINSS.GravaLinhaFicheiroINSS(_pkFicheiroINSS, _linhaFicheiro, True, ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Context)), UserHelper.LogUtilizadorIP)

        _linhaFicheiro._PKLinhaFicheiroINSS = pkLinhaFicheiro

        Me.Cursor = Cursors.WaitCursor

        ' The form is closed and disposed before the event is raised. The event's data is the line
        ' object, not the controls.
        Me.Close()
        Me.Dispose()

        RaiseEvent GravouDados(NovoRegisto, _linhaFicheiro)

    End Sub

    ''' <summary>
    ''' Puts the form into read-only mode by disabling every input field and the save button.
    ''' </summary>
    Public Sub BloquearDados()
        txtProcesso.Enabled = False
        txtNome.Enabled = False
        txtINSS.Enabled = False
        cmbEvento.Enabled = False
        txtDias.Enabled = False
        txtDataEvento.Enabled = False
        txtRemuneracao.Enabled = False
        txtComissao.Enabled = False
        txtSubFerias.Enabled = False
        txtObservacoes.ReadOnly = True
        BtGravar.Enabled = False
    End Sub

    ''' <summary>
    ''' Users of the Inovar program type skip the profile check. Everyone else gets the profile
    ''' matched on Grupo and NomeDescritivo, and the save button shows only with create or edit
    ''' rights.
    ''' </summary>
    Private Sub DefineAcesso()
        If UserHelper.TipoUtilizadorProgramaInovar Then Return

        Dim Perf As configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

        BtGravar.Visible = Perf.PCriar OrElse Perf.PEditar
    End Sub

    ''' <summary>
    ''' The dirty-change warning watches the whole form and is tied to the save button.
    ''' </summary>
    Private Sub JINSS_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        dirtyWarning.SetWarningControl(BtGravar)

        dirtyWarning.SetControlsToHandlerWhenDirty({Me})

    End Sub

End Class
