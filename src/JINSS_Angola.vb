' Edits one line of a social-security contribution file. PopulateForm copies a
' DTOLinhaFicheiroINSS and its file key into text boxes. Pressing Enter on the process number
' looks up the employee and their beneficiary number. Saving writes the fields back into the same
' DTO, persists it through the INSS service, closes the form and raises GravouDados. The DTO in
' _linhaFicheiro is shared state, written by both the Enter handler and the save handler, so
' PopulateForm must run before either handler is used.
Imports InovarServices
Imports Gizmox.WebGUI.Forms
Public Class JINSS_Angola
    Inherits InovarMais.Core.Web.FormBase
    Implements IConfigureAccess

    Private sINSS As New InovarServices.Pessoal.INSSService
    Private ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService
    Private ServicoPessoal As New InovarServices.Pessoal.PessoalService
    Private dirtyWarning As New WarningOnDirty

#Region "EVENTOS"

    ''' <summary>
    ''' Raised after a save with the new-record flag worked out when the form was populated and the
    ''' updated DTO, which by then carries the key returned by the service.
    ''' </summary>
    Public Event GravouDados(ByVal NovoRegisto As Boolean, ByVal L As InovarServices.DALDTOsPESSOAL.DTOLinhaFicheiroINSS)

#End Region

#Region "Propriedades Privadas"

    ''' <summary>
    ''' Set only in PopulateForm and never reset by saving, so the event reports whether the line
    ''' was new when the form opened.
    ''' </summary>
    Private NovoRegisto As Boolean = False
    Private Inicio As Boolean = False
    Private _linhaFicheiro As InovarServices.DALDTOsPESSOAL.DTOLinhaFicheiroINSS = Nothing
    Private _pkFicheiroINSS As Integer = 0

#End Region

#Region "Interface IConfigureAccess"

    ''' <summary>
    ''' Also used by DefineAcesso, together with NomeDescritivo, to find the matching permission
    ''' entry.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Segurança Social"
        End Get
    End Property

#End Region

#Region "FUNÇÕES"

    ''' <summary>
    ''' All controls are filled between turning dirty warnings off and back on.
    ''' </summary>
    Public Sub PopulateForm(ByVal LinhaFicheiro As InovarServices.DALDTOsPESSOAL.DTOLinhaFicheiroINSS, ByVal pkFicheiroINSS As Integer)
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        If (UserHelper.EscolaPortuguesaCaboVerde) Then
            Me.Text = "FICHEIRO INPS"
        End If

        _linhaFicheiro = LinhaFicheiro
        _pkFicheiroINSS = pkFicheiroINSS

        NovoRegisto = (LinhaFicheiro._PKLinhaFicheiroINSS = 0)

        txtProcesso.Validator = Utils.PositiveInteger
        txtRemuneracao.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtDesconto.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtEntidade.Validator = Utils.PositiveAndNegativeDecimal_V2

        txtProcesso.Text = CStr(LinhaFicheiro._NumeroProcesso)
        txtNome.Text = LinhaFicheiro._NomeBeneficiario

        ' An empty stored number is shown as "0". On save, "0" passes the non-empty check and
        ' differs from the stored "", so the employee's number is then updated to "0".
        txtINSS.Text = If(LinhaFicheiro._NumeroINSS = "", "0", LinhaFicheiro._NumeroINSS)
        txtCategoria.Text = LinhaFicheiro._CategoriaProfissional
        txtRemuneracao.Text = Utils.FormatarTexto2CasaDecimais(LinhaFicheiro._ValorRemuneracao)
        txtDesconto.Text = Utils.FormatarTexto2CasaDecimais(LinhaFicheiro._ValorDescontoFuncionario)
        txtEntidade.Text = Utils.FormatarTexto2CasaDecimais(LinhaFicheiro._ValorDescontoEntidade)

        txtProcesso.Enabled = (LinhaFicheiro._PKLinhaFicheiroINSS = 0)
        DefineAcesso()
        Inicio = False

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtProcesso_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcesso.EnterKeyDown
        ' Blank and "0" are rejected first. Input such as "12a" gets past this check but fails the
        ' IsNumeric test below.
        If Trim(txtProcesso.Text) = "" Or txtProcesso.Text = "0" Then
            Utils.MostraMessageBox("Ficheiro INSS", "Processo inválido")
            Exit Sub
        End If

        If Not IsNumeric(txtProcesso.Text) Then
            Utils.MostraMessageBox("Ficheiro INSS", "Processo inválido")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim DadosPessoais As InovarServices.DALDTOs.DTODadosFuncIdentificacao = ServicoPessoal.GetDadosIdentificacaoPessoal(CInt(txtProcesso.Text))
        ' A PK_Pessoal of 0 is treated as no employee found for that process number.
        If DadosPessoais.PK_Pessoal = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Ficheiro INSS", "Processo inválido")
            Exit Sub
        End If

        txtNome.Text = DadosPessoais.Nome

        Dim L As List(Of InovarServices.DALDTOs.DTOPessoalDescontos) = ServicoPessoal.DaListaPessoalDescontos(DadosPessoais.PK_Pessoal, False)
        For Each DTO As InovarServices.DALDTOs.DTOPessoalDescontos In L
            ' Only the first discount entry of type 80 is used. Type 80 is the same type passed to
            ' ActualizaNumeroSS_CGA_ADSE on save.
            If DTO.Tipo_Desconto = 80 Then
                txtINSS.Text = DTO.NumBeneficiario
                Exit For
            End If
        Next

        ' This is the only place the employee key is taken from user input. Saving is refused
        ' while it is 0.
        _linhaFicheiro._FKPessoal = DadosPessoais.PK_Pessoal
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtProcesso_KeyPress(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles txtProcesso.KeyPress
        ' Any keypress empties the name and number, so the save check fails until Enter runs the
        ' lookup again.
        txtNome.Text = ""
        txtINSS.Text = ""
    End Sub

    Private Sub BtGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtGravar.Click
        If _linhaFicheiro._FKPessoal = 0 Or Trim(txtProcesso.Text) = "" Or Trim(txtNome.Text) = "" Or Trim(txtINSS.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não existe informação sobre o Beneficiário")
            Exit Sub
        End If

        If Trim(txtCategoria.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a categoria profissional")
            txtCategoria.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor


        ' The employee's stored beneficiary number is rewritten only when the edited text differs
        ' from the value the DTO was loaded with.
        If (_linhaFicheiro._NumeroINSS <> txtINSS.Text) Then
            ServicoPessoal.ActualizaNumeroSS_CGA_ADSE(_linhaFicheiro._FKPessoal, 80, txtINSS.Text, UserHelper.LogUtilizadorIP)
        End If

        Dim Remuneracao As Double = 0
        Dim Desconto As Double = 0
        Dim Entidade As Double = 0

        ' A non-numeric amount is saved as 0. For example, an empty remuneration box becomes 0.
        If (IsNumeric(txtRemuneracao.Text)) Then
            Remuneracao = CDbl(txtRemuneracao.Text)
        End If

        If (IsNumeric(txtDesconto.Text)) Then
            Desconto = CDbl(txtDesconto.Text)
        End If

        If (IsNumeric(txtEntidade.Text)) Then
            Entidade = CDbl(txtEntidade.Text)
        End If

        _linhaFicheiro._NumeroProcesso = CInt(txtProcesso.Text)
        _linhaFicheiro._NomeBeneficiario = txtNome.Text
        _linhaFicheiro._NumeroINSS = txtINSS.Text
        _linhaFicheiro._CategoriaProfissional = txtCategoria.Text
        _linhaFicheiro._ValorRemuneracao = Remuneracao
        _linhaFicheiro._ValorDescontoFuncionario = Desconto
        _linhaFicheiro._ValorDescontoEntidade = Entidade


        ' The returned key is written back into the DTO, so a newly added line reaches event
        ' handlers with its real key.
        Dim PK As Integer = sINSS.GravaLinhaFicheiroINSS(_pkFicheiroINSS, _linhaFicheiro, True, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)), UserHelper.LogUtilizadorIP)
        _linhaFicheiro._PKLinhaFicheiroINSS = PK

        Me.Cursor = Cursors.WaitCursor
        ' The form is closed and disposed before the event is raised. Handlers should therefore
        ' use the DTO passed to them rather than this form's controls.
        Me.Close()
        Me.Dispose()

        RaiseEvent GravouDados(NovoRegisto, _linhaFicheiro)
    End Sub

    ''' <summary>
    ''' Puts the form in read-only mode by disabling every input and the save button.
    ''' </summary>
    Public Sub BloquearDados()
        txtProcesso.Enabled = False
        txtNome.Enabled = False
        txtINSS.Enabled = False
        txtCategoria.Enabled = False
        txtRemuneracao.Enabled = False
        txtDesconto.Enabled = False
        txtEntidade.Enabled = False
        BtGravar.Enabled = False

    End Sub

#End Region

    Private Sub DefineAcesso()
        If (UserHelper.TipoUtilizadorProgramaInovar = False) Then
            ' For users who are not program users, the save button is visible only if a permission
            ' entry matches Grupo and NomeDescritivo and grants create or edit. Program users keep
            ' the button's default visibility.
            Dim perm As InovarServices.DALDTOs.configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            BtGravar.Visible = (perm IsNot Nothing AndAlso (perm.PCriar OrElse perm.PEditar))
        End If
    End Sub

    Private Sub JINSS_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Dirty tracking is attached at Load, with the save button as the warning control.
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
