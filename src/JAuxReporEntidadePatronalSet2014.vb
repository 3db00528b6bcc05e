' Collects three decimal amounts (CGA, SS, ADSE) and, after a yes/no confirmation, passes them to
' AuxiliosService to create the reposition sheets. It then closes the form and raises GravouDados
' with the integer the service returned. PopulateForm must be called to set the validators and the
' access rules.
Imports Gizmox.WebGUI.Forms
Imports InovarServices

Public Class JAuxReporEntidadePatronalSet2014
    Inherits InovarMais.Core.Web.FormBase
    Implements IConfigureAccess

    ''' <summary>
    ''' DefineAcesso matches this value and NomeDescritivo against the user's access profile, so
    ''' changing either changes which permission applies.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Folhas de Vencimento"
        End Get
    End Property

    Public Event GravouDados(ByVal NumMesAdic As Integer)

    Dim dirtyWarning As New WarningOnDirty

#Region "Public Methods"

    ''' <summary>
    ''' Método responsável por preparar o ecrã
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        ' Warnings stay off during setup so the validator changes don't count as user edits; they
        ' are turned back on after DefineAcesso.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        txtEntidadeCGA.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtEntidadeSS.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtEntidadeADSE.Validator = Utils.PositiveAndNegativeDecimal_V2()

        DefineAcesso()

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Form Events"

    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtGravar.Click
        Dim gravar As New MyYesOrNoMessageBox With {.TituloMensagem = "Valores Repor", .ConteudoMensagem = "Registar estes Valores?"}
        ' Grava runs only if the yes button is clicked; answering no saves nothing.
        AddHandler gravar.BotaoSimClicked, AddressOf Grava
        gravar.ShowDialog()
    End Sub

#End Region

#Region "Button Events"

#Region "Guardar"

    Private Sub Grava()
        Me.Cursor = Cursors.WaitCursor

        Dim vlrCGA As Double = 0
        Dim vlrSS As Double = 0
        Dim vlrADSE As Double = 0

        ' Empty or non-numeric text leaves the amount at 0, so an empty ADSE box sends 0 to the
        ' service.
        If IsNumeric(txtEntidadeCGA.Text) Then
            vlrCGA = CDbl(txtEntidadeCGA.Text)
        End If

        If IsNumeric(txtEntidadeSS.Text) Then
            vlrSS = CDbl(txtEntidadeSS.Text)
        End If

        If IsNumeric(txtEntidadeADSE.Text) Then
            vlrADSE = CDbl(txtEntidadeADSE.Text)
        End If

        ' The service's integer result is passed on unchanged to the GravouDados handlers.
        Dim NumMesAdicionado As Integer = New InovarServices.Pessoal.AuxiliosService().CriaFolhasReposicaoEntidadePatrSet2014(vlrCGA, vlrSS, vlrADSE, UserHelper.LogUtilizadorIP)

        Me.Cursor = Cursors.Default
        ' The form is closed and disposed before the event is raised, so handlers get only the
        ' number, not the form's state.
        Me.Close()
        Me.Dispose()

        RaiseEvent GravouDados(NumMesAdicionado)
    End Sub
#End Region

#End Region

#Region "Defines"

    Private Sub DefineAcesso()

        ' Access rules apply only when the user is not a Programa Inovar user type.
        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            Dim aclPermissoes As InovarServices.DALDTOs.configuracaodeAcesso =
                UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo)

            ' With full access the button keeps its visibility; otherwise it shows only when
            ' editing is permitted.
            If Not aclPermissoes.AcessoTotal Then
                Me.BtGravar.Visible = aclPermissoes.PEditar
            End If

        End If
    End Sub

#End Region

#Region "Form Control"
    Private Sub JAuxReporEntidadePatronalSet2014_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Links the save button to the dirty warning and watches the whole form for changes.
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty({Me})
    End Sub

#End Region

End Class
