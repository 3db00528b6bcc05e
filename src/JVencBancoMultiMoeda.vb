' A form for editing one employee's line in a bank file, in euro or pounds. PopulateForm must be
' called first: it stores the line object, the parent file key and the currency, fills the text
' boxes and applies access rules while dirty tracking is off. Saving checks the employee fields
' and the IBAN length, sends a changed IBAN or SWIFT to the employee record, and copies the boxes
' back into the same line object. It then saves the line, closes the form and raises GravouDados,
' saying whether the line was new.
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports i9.Utilizadores
Imports Gizmox.WebGUI.Forms
Imports i9.SingleSession.UI
Imports InovarMais
Imports RGPD_UI.Globais.RGPD_AccessControls

Public Class JVencBancoMultiMoeda
    Inherits InovarMais.Core.Web.FormBase
    Implements IConfigureAccess

#Region "Property"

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

#Region "Event"

    Public Event GravouDados(ByVal NovoRegisto As Boolean, ByVal L As DTOLinhaFicheiroBancoMultiMoeda)

#End Region

#Region "Variables"
    Private sPessoal As New PessoalService()
    Private sBanco As New VencimentoMultiMoedaService()
    ''' <summary>
    ''' True when the line passed to PopulateForm has key zero, meaning it has not been saved yet.
    ''' GravouDados passes this flag on.
    ''' </summary>
    Private NovoRegisto As Boolean = False
    Private dirtyWarning As New WarningOnDirty()

    Private _linhaFicheiro As DTOLinhaFicheiroBancoMultiMoeda
    Private _pkFicheiroBanco As Integer = 0
    Private _Moeda As String = ""
#End Region

#Region "Popula Form"

    Public Sub PopulateForm(ByVal linhaFicheiro As DTOLinhaFicheiroBancoMultiMoeda, ByVal pkFicheiro As Integer)
        Cursor = Cursors.WaitCursor
        ' Warnings stay off while the boxes are filled, so these changes made in code do not mark
        ' the form dirty. They are switched back on after DefineAcesso.
        Me.dirtyWarning.SetWarningsToEnableTo(False)
        Me.dirtyWarning.SetOriginalWarningControlTemplate()
        Me._linhaFicheiro = linhaFicheiro
        Me._pkFicheiroBanco = pkFicheiro
        Me._Moeda = linhaFicheiro._Moeda
        Me.NovoRegisto = (Me._linhaFicheiro._PKLinhaFicheiro = 0)

        Me.txtProcesso.Validator = Utils.PositiveInteger()
        Me.txtReceber.Validator = Utils.PositiveAndNegativeDecimal_V2()

        Me.txtProcesso.Text = Me._linhaFicheiro._NumeroProcesso
        Me.txtNome.Text = linhaFicheiro._NomeFuncionario
        Me.txtIban.Text = linhaFicheiro._IBANFuncionario
        Me.txtSwift.Text = linhaFicheiro._BICSWIFTFuncionario
        Me.txtReceber.Text = linhaFicheiro._ValorReceber
        ' Any currency other than "EURO" gets the pound label. The save check also gives it the
        ' 22-character IBAN length.
        If Me._Moeda = "EURO" Then
            Me.lbIban.Text = "IBAN/SWIFT (€)"
        Else
            Me.lbIban.Text = "IBAN/SWIFT (£)"
        End If

        DefineAcesso()
        Me.dirtyWarning.SetWarningsToEnableTo(True)
        Cursor = Cursors.Default
    End Sub

#End Region

#Region "Botoẽs"

    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtGravar.Click

        ' Both the process number and the name must hold more than blanks before anything is
        ' saved.
        If Trim(txtProcesso.Text) = "" Or Trim(txtNome.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não existe informação sobre o(a) Funcionário(a)")
            Exit Sub
        End If

        ' Dots are removed before counting; a euro IBAN needs 25 characters, a pound IBAN 22.
        If Len(Trim(Replace(txtIban.Text, ".", ""))) < If(Me._Moeda = "EURO", 25, 22) Then
            Utils.MostraMessageBox("Validação de Campos", "IBAN inválido")
            Exit Sub
        End If

        Dim receber As Double = 0

        ' A non-numeric amount is saved as 0. For example, "abc" gives receber = 0.
        If IsNumeric(Me.txtReceber.Text) Then
            receber = Me.txtReceber.Text
        End If

        ' This compares the stored value with the raw box text. The employee record gets the text
        ' as typed, while the line keeps it with commas and dots removed further down.
        If _linhaFicheiro._IBANFuncionario <> txtIban.Text Then
            sPessoal.ActualizaIBANFuncionarioMultiMoeda(_linhaFicheiro._FKPessoal, txtIban.Text, Me._Moeda, UserHelper.LogUtilizadorIP)
        End If

        If _linhaFicheiro._BICSWIFTFuncionario <> txtSwift.Text Then
            sPessoal.ActualizaBICSWIFTFuncionarioMultiMoeda(_linhaFicheiro._FKPessoal, txtSwift.Text, Me._Moeda, UserHelper.LogUtilizadorIP)
        End If

        Me._linhaFicheiro._NumeroProcesso = Me.txtProcesso.Text
        Me._linhaFicheiro._NomeFuncionario = txtNome.Text
        Me._linhaFicheiro._IBANFuncionario = Replace(Replace(txtIban.Text, ",", ""), ".", "")
        Me._linhaFicheiro._BICSWIFTFuncionario = Replace(Replace(txtSwift.Text, ",", ""), ".", "")
        Me._linhaFicheiro._ValorReceber = receber

        ' The returned key is written back into the line object, so a new line carries its key
        ' when GravouDados fires.
        Dim pkLinha As Integer = sBanco.SaveLinhaFicheiroBanco(Me._pkFicheiroBanco, Me._linhaFicheiro, True, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)), UserHelper.LogUtilizadorIP)
        Me._linhaFicheiro._PKLinhaFicheiro = pkLinha
        Me.Close()
        Me.Dispose()
        ' Handlers receive the same object that was given to PopulateForm, now holding the edited
        ' values. The event fires after the form has been closed and disposed.
        RaiseEvent GravouDados(NovoRegisto, _linhaFicheiro)
    End Sub

    ''' <summary>
    ''' Only the process, name and amount boxes and the save button are disabled. The IBAN and SWIFT
    ''' boxes stay editable.
    ''' </summary>
    Public Sub BloquearDados()
        Me.txtProcesso.Enabled = False
        Me.txtNome.Enabled = False
        Me.txtReceber.Enabled = False
        Me.BtGravar.Enabled = False
    End Sub

#End Region

#Region "Load"

    Private Sub DefineAcesso()
        ' Inovar program users skip the profile check and keep the save button.
        If UserHelper.TipoUtilizadorProgramaInovar = False Then
            ' Looks up the user's profile entry whose menu and submenu match Grupo and
            ' NomeDescritivo. The save button is shown when that entry allows either creating or
            ' editing.
            Dim dataAcesso As configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo)
            Me.BtGravar.Visible = dataAcesso.PCriar OrElse dataAcesso.PEditar
        End If
    End Sub

    Private Sub JVencBanco_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The save button is the control that gets flagged once any control under the form becomes
        ' dirty.
        Me.dirtyWarning.SetWarningControl(Me.BtGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})
    End Sub

#End Region

End Class
