' Shows one payroll-sheet description and lets the user change its number and payment date, then
' saves it and closes. Before calling PopulateForm, the caller must set FDescricao and
' ListaNumerosUsados. PopulateForm fills the controls, applies access rules and applies the
' year-based locks. BtGravar_Click validates and copies the values back into FDescricao. It
' persists them through the service only when idFolhaVenc is nonzero, then closes the form and
' raises GravouDados with the updated description.
Imports System.ComponentModel
Imports InovarDal
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web

Public Class JFolhaVencimento

    Inherits FormBase
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' DefineAcesso matches Grupo and NomeDescritivo against the user's access profile entries, so
    ''' these strings must equal the menu descriptions stored there.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Folhas de Vencimento"
        End Get
    End Property

    Public Event GravouDados(ByVal FDescr As DTOFolhaVencimentosDescricao)

    Private Inicio As Boolean = True

    Private ServicoUtilVencFolhas As New UtilVencimentosFolhas
    Private dirtyWarning As New WarningOnDirty()


    Private _AnoVenc As Integer = 0


    ' Propriedades

    <Browsable(False)> Public Property idFolhaVenc As Integer

    <Browsable(False)> Public Property FDescricao As DTOFolhaVencimentosDescricao

    ''' <summary>
    ''' Sheet numbers already taken by other sheets; the save rejects any of them except zero.
    ''' </summary>
    <Browsable(False)> Public Property ListaNumerosUsados As List(Of Integer)


    Public Sub PopulateForm(ByVal AnoVenc As Integer)

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Inicio = True

        _AnoVenc = AnoVenc

        ' Warnings stay off while the controls are filled, so that text set here does not count as
        ' a user edit.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me.txtNumeroFolha.Validator = Utils.PositiveInteger()

        Me.lblNomeFolha.Text = FDescricao.Descricao_Folha
        Me.txtNumeroFolha.Text = FDescricao.Numero_Folha
        Me.txtValorFolha.Text = FDescricao.Valor_Folha
        Me.txtDataPagamento.Text = FDescricao.Data_Pagamento

        DefineAcesso()

        ' From 2017 onward the payment date cannot be edited. If a date of at least 8 characters
        ' is already stored, the number is also locked and saving is hidden.
        If _AnoVenc >= 2017 Then

            Me.txtDataPagamento.ReadOnly = True

            If FDescricao.Data_Pagamento.Length >= 8 Then

                Me.txtNumeroFolha.ReadOnly = True
                Me.BtGravar.Visible = False

            End If

        End If

        Inicio = False

        dirtyWarning.SetWarningsToEnableTo(True)

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    Private Sub BtGravar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtGravar.Click

        ' A blank number becomes "0", which skips the duplicate check below.
        If Trim(txtNumeroFolha.Text) = "" Then

            txtNumeroFolha.Text = "0"

        End If

        If txtNumeroFolha.Text <> "0" Then

            If ListaNumerosUsados.Contains(CInt(txtNumeroFolha.Text)) = True Then

                Utils.MostraMessageBox("Validação de Dados", "Número de Folha já existe")

                Exit Sub
            End If

        End If

        FDescricao.Numero_Folha = CInt(txtNumeroFolha.Text)


        If IsDate(txtDataPagamento.Text) = True Then

            ' Unparsable dates, and dates not later than 01-01-1900, are stored as an empty
            ' string.
            If Utils.CDateMinha(txtDataPagamento.Text) > Utils.CDateMinha("01-01-1900") Then

                FDescricao.Data_Pagamento = txtDataPagamento.Text

            Else

                FDescricao.Data_Pagamento = ""

            End If

        Else

            FDescricao.Data_Pagamento = ""

        End If

        ' With idFolhaVenc = 0 nothing is written here; the caller receives the edited FDescricao
        ' through GravouDados.
        If idFolhaVenc <> 0 Then

            ServicoUtilVencFolhas.ActualizaRegistoFolhaVencimentosDescricao(FDescricao.PK_FolhaVencDescricao,
                                                                            CInt(txtNumeroFolha.Text), FDescricao.Data_Pagamento, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)), UserHelper.LogUtilizadorIP)
        End If


        Me.Close()
        Me.Dispose()

        RaiseEvent GravouDados(FDescricao)

    End Sub

    Private Sub DefineAcesso()


        If Not UserHelper.TipoUtilizadorProgramaInovar Then

            ' Users who are not of the program's own type see the save button only with edit or
            ' create permission, unless their entry grants full access.
            Dim ItemMenu = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            If Not ItemMenu.AcessoTotal Then

                BtGravar.Visible = ItemMenu.PEditar OrElse ItemMenu.PCriar

            End If

        End If

    End Sub

    Private Sub JFolhaVencimento_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' BtGravar signals unsaved changes made anywhere on the form.
        Me.dirtyWarning.SetWarningControl(BtGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})

    End Sub

End Class
