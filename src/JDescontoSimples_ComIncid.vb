' Edits one simple discount held in the DTODescontoSimples object that the caller assigns.
' PopulateForm keeps the employee key, year, month and salary DTO, then fills the amount and
' incidence boxes from that DTO. Saving writes the numeric box values back into the same DTO,
' rounded to two places. For multi-currency schools it also stores the amount converted at that
' month's exchange rate. Nome_Desconto and DTODescontoSimples must be set before PopulateForm and
' saving, and AlterouDados reports the saved amount.
Imports InovarMais.Core.Web
Public Class JDescontoSimples_ComIncid
    Inherits FormBase

    ''' <summary>
    ''' Carries the DTO's Valor_Desconto after a save, not the raw text typed.
    ''' </summary>
    Public Event AlterouDados(ByVal ValorDesconto As Double)


    'Nome do Desconto
    Private _Nome_Desconto As String
    <ComponentModel.Browsable(False)> _
    Public Property Nome_Desconto() As String
        Get
            Return _Nome_Desconto
        End Get
        Set(ByVal value As String)
            _Nome_Desconto = value
        End Set
    End Property

    'Objeto DTODescontoSimples onde vais ficar definidos os valores
    Private _DTODescontoSimples As InovarServices.DALDTOs.DTOVencimentoDesconto
    <ComponentModel.Browsable(False)> _
    Public Property DTODescontoSimples() As InovarServices.DALDTOs.DTOVencimentoDesconto
        Get
            Return _DTODescontoSimples
        End Get
        Set(ByVal value As InovarServices.DALDTOs.DTOVencimentoDesconto)
            _DTODescontoSimples = value
        End Set
    End Property


    'Nas variaveis por defeito esta 0, para estar bloqueada a alteração
    Private _PKPessoal As Integer = 0
    Private _Ano As Integer = 0
    Private _Mes As Integer = 0
    Private _DTOVenc As InovarServices.DALDTOs.DTOVencimento = Nothing
    ''' <summary>
    ''' The stored key, year and month are used only by the multi-currency step on save. If no DTO
    ''' is set, both boxes stay empty.
    ''' </summary>
    Sub PopulateForm(ByVal PKPessoal As Integer, ByVal Ano As Integer, ByVal Mes As Integer, ByVal DTOVenc As InovarServices.DALDTOs.DTOVencimento)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        _PKPessoal = PKPessoal
        _Ano = Ano
        _Mes = Mes
        _DTOVenc = DTOVenc

        Me.txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Me.txtValorIncidencia.Validator = Utils.PositiveAndNegativeDecimal_V2()

        Me.Text = Nome_Desconto

        Me.lblObs.Visible = False

        If Me.DTODescontoSimples IsNot Nothing Then
            Me.txtValorIncidencia.Text = Me.DTODescontoSimples._ValorIncidenciaDesconto
            Me.txtValor.Text = Me.DTODescontoSimples.Valor_Desconto
            ' Only discount type 100 shows its observations; every other type keeps the label
            ' hidden from the step above.
            If DTODescontoSimples.Tipo_Desconto = 100 Then
                'Obs Apresentar Valores fixos quando é NBI
                Me.lblObs.Text = Me.DTODescontoSimples._ObservacoesVencDesconto
                Me.lblObs.Visible = True
            End If

        End If
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Only the amount box is disabled; hiding the save button is what stops any change being
    ''' written.
    ''' </summary>
    Public Sub BloqueiaDados()
        Me.txtValor.Enabled = False
        Me.CmdGravar.Visible = False
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        ' Text that is not numeric leaves the DTO's existing value untouched.
        If IsNumeric(txtValorIncidencia.Text) Then
            Me.DTODescontoSimples._ValorIncidenciaDesconto = InovarServices.GLOBAL_.UtilService.Arredonda(Me.txtValorIncidencia.Text, 2)
        End If

        If IsNumeric(txtValor.Text) Then
            Me.DTODescontoSimples.Valor_Desconto = InovarServices.GLOBAL_.UtilService.Arredonda(Me.txtValor.Text, 2)
        End If

        '*************************************MULTI MOEDA*********************************************************
        If UserHelper.EscolaMultiMoeda Then
            Dim vms As New InovarServices.Pessoal.VencimentoMultiMoedaService
            ' Uses the raw typed amount, not the rounded one. For example, 12.5 at a rate of 100
            ' stores 1250, rounded to zero decimals.
            If vms.CheckDescontoFuncionarioMultiM(Me._PKPessoal, Me.DTODescontoSimples.FK_Desconto) = True AndAlso IsNumeric(txtValor.Text) Then
                Dim dTaxaMultiMoeda As Double = vms.GetTaxaCambioMultiMoeda(UserHelper.IDDaEscola, _Ano, _Mes)
                Me.DTODescontoSimples._ValorDescontoMultiMoeda = InovarServices.GLOBAL_.UtilService.Arredonda(Me.txtValor.Text * dTaxaMultiMoeda, 0)
            End If
        End If
        '*********************************************************************************************************

        Me.Close()
        Me.Dispose()

        ' Raised after Close and Dispose; the value is read from the DTO, which outlives the form.
        RaiseEvent AlterouDados(Me.DTODescontoSimples.Valor_Desconto)


    End Sub


End Class
