' Edits one employee line of a multi-currency bank payment file, under the Vencimentos/Banco
' access profile. A caller fills the form through PopulateForm, which stores the line, the file
' key and the currency in fields that the save handler reads later. On save, the handler validates
' the inputs and sends a changed IBAN or SWIFT to the employee record for that currency. It then
' writes the line through the multi-currency service, closes the form and raises GravouDados with
' the updated line.
Imports InovarServices

Public Class JVencBancoAngola
    Inherits InovarMais.Core.Web.FormBase
    Implements IConfigureAccess

#Region "Vars"

    Private sPessoal As InovarServices.Pessoal.PessoalService = New InovarServices.Pessoal.PessoalService
    Private sBanco As InovarServices.Pessoal.VencimentoMultiMoedaService = New InovarServices.Pessoal.VencimentoMultiMoedaService
    Private NovoRegisto As Boolean = False
    Private dirtyWarning As WarningOnDirty = New WarningOnDirty()
    Private _linhaFicheiro As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda
    Private _pkFicheiroBanco As Integer = 0
    Private _Moeda As String = ""

#End Region

#Region "Properties"

    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Banco"
        End Get
    End Property

#End Region

#Region "Public Events"

    Public Event GravouDados(ByVal NovoRegisto As Boolean, ByVal L As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda)

#End Region

#Region "Public Methods"

    Public Sub PopulateForm(ByVal linhaFicheiro As DALDTOsPESSOAL.DTOLinhaFicheiroBancoMultiMoeda, ByVal pkFicheiro As Integer)
        Me.Cursor = Cursors.WaitCursor
        ' Dirty tracking is off while the fields are filled from the line, so those assignments do
        ' not count as user edits; it is turned back on at the end.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        _linhaFicheiro = linhaFicheiro
        _pkFicheiroBanco = pkFicheiro
        _Moeda = linhaFicheiro._Moeda
        ' A line whose key is 0 has not been saved yet, and GravouDados passes this flag out.
        NovoRegisto = _linhaFicheiro._PKLinhaFicheiro = 0

        txtProcesso.Validator = Utils.PositiveInteger()
        txtReceber.Validator = Utils.PositiveAndNegativeDecimal_V2()

        txtProcesso.Text = _linhaFicheiro._NumeroProcesso
        txtNome.Text = linhaFicheiro._NomeFuncionario
        txtIban.Text = linhaFicheiro._IBANFuncionario
        txtSwift.Text = linhaFicheiro._BICSWIFTFuncionario
        txtReceber.Text = linhaFicheiro._ValorReceber
        If _Moeda = "EURO" Then
            lbIban.Text = ""
        Else
            lbIban.Text = ""
        End If
        DefineAcesso()
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Events"

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        If Trim(txtProcesso.Text) = "" Or Trim(txtNome.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não existe informação sobre o(a) Funcionário(a)")
            Exit Sub
        End If
        ' Dots are removed before counting, so a dotted IBAN is judged by its other characters;
        ' fewer than 25 rejects the save.
        If Len(Trim(Replace(txtIban.Text, ".", ""))) < 25 Then
            Utils.MostraMessageBox("Validação de Campos", "IBAN inválido")
            Exit Sub
        End If

        Dim valorReceber As Double = 0.0
        ' If the amount text is not numeric, the amount is saved as 0.
        If (IsNumeric(txtReceber.Text)) Then
            valorReceber = CDbl(txtReceber.Text)
        End If

        ' The stored value is compared with the raw text box, so a change only in dots or commas
        ' still triggers the update, and the update receives the unstripped text.
        If _linhaFicheiro._IBANFuncionario <> txtIban.Text Then sPessoal.ActualizaIBANFuncionarioMultiMoeda(_linhaFicheiro._FKPessoal, txtIban.Text, _Moeda, UserHelper.LogUtilizadorIP)
        If _linhaFicheiro._BICSWIFTFuncionario <> txtSwift.Text Then sPessoal.ActualizaBICSWIFTFuncionarioMultiMoeda(_linhaFicheiro._FKPessoal, txtSwift.Text, _Moeda, UserHelper.LogUtilizadorIP)

        _linhaFicheiro._NumeroProcesso = CInt(txtProcesso.Text)
        _linhaFicheiro._NomeFuncionario = txtNome.Text
        ' The line itself stores the IBAN and SWIFT with commas and dots removed.
        _linhaFicheiro._IBANFuncionario = Replace(Replace(txtIban.Text, ",", ""), ".", "")
        _linhaFicheiro._BICSWIFTFuncionario = Replace(Replace(txtSwift.Text, ",", ""), ".", "")
        _linhaFicheiro._ValorReceber = valorReceber

        ' The returned key is written back so that listeners of GravouDados receive a line
        ' carrying its saved key.
        Dim pk As Integer = sBanco.SaveLinhaFicheiroBanco(_pkFicheiroBanco, _linhaFicheiro, True,
                                              Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)),
                                              UserHelper.LogUtilizadorIP)
        _linhaFicheiro._PKLinhaFicheiro = pk

        Me.Close()
        Me.Dispose()

        ' The event is raised after the form closes and carries the flag set in PopulateForm, not
        ' one recomputed from the new key.
        RaiseEvent GravouDados(NovoRegisto, _linhaFicheiro)
    End Sub

    ''' <summary>
    ''' Locks the process, name, amount and save button, while IBAN and SWIFT stay editable.
    ''' </summary>
    Public Sub BloquearDados()
        txtProcesso.Enabled = False
        txtNome.Enabled = False
        txtReceber.Enabled = False
        BtGravar.Enabled = False
    End Sub

    Private Sub DefineAcesso()
        ' For users of the program type, the save button keeps its current visibility. Other users
        ' see it only with create or edit permission on this group and name.
        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            Dim ConfP As DALDTOs.configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            BtGravar.Visible = ConfP.PCriar OrElse ConfP.PEditar
        End If
    End Sub

    Private Sub JVencBanco_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Registers the save button as the dirty-warning control and the whole form as the
        ' container watched for changes.
        Me.dirtyWarning.SetWarningControl(BtGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
    End Sub

#End Region

End Class
