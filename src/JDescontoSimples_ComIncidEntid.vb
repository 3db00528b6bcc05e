' Edits one discount on a pay record through three amount boxes: incidence, discount value and
' entity share. The caller sets Nome_Desconto and DTODescontoSimples, then calls PopulateForm,
' which keeps the employee, year and month and copies the DTO values into the boxes. Saving writes
' the boxes back into that DTO, adds a multi-currency value when the school uses it, closes the
' form and raises AlterouDados.
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms

Public Class JDescontoSimples_ComIncidEntid
    Inherits FormBase

    ''' <summary>
    ''' Carries the DTO's Valor_Desconto as it stands after a save.
    ''' </summary>
    Public Event AlterouDados(ByVal ValorDesconto As Double)
    Private _Nome_Desconto As String
    <System.ComponentModel.Browsable(False)> _
    Public Property Nome_Desconto() As String
        Get
            Return _Nome_Desconto
        End Get
        Set(ByVal value As String)
            _Nome_Desconto = value
        End Set
    End Property
    Private _DTODescontoSimples As InovarServices.DALDTOs.DTOVencimentoDesconto
    <System.ComponentModel.Browsable(False)> _
    Public Property DTODescontoSimples() As InovarServices.DALDTOs.DTOVencimentoDesconto
        Get
            Return _DTODescontoSimples
        End Get
        Set(ByVal value As InovarServices.DALDTOs.DTOVencimentoDesconto)
            _DTODescontoSimples = value
        End Set
    End Property
    Sub PopulateForm(ByVal PKPessoal As Integer, ByVal Ano As Integer, ByVal Mes As Integer, ByVal DTOVenc As InovarServices.DALDTOs.DTOVencimento)
        Me.Cursor = Cursors.WaitCursor
        _PKPessoal = PKPessoal
        _Ano = Ano
        _Mes = Mes
        _DTOVenc = DTOVenc
        ' All three boxes accept positive or negative decimals.
        txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorIncidencia.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtEntidade.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.Text = Nome_Desconto
        ' With no DTO the boxes keep whatever text they already hold.
        If Not DTODescontoSimples Is Nothing Then
            With DTODescontoSimples
                txtValorIncidencia.Text = ._ValorIncidenciaDesconto
                txtValor.Text = .Valor_Desconto
                txtEntidade.Text = ._ValorDescontoDaEntidade
            End With
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Makes the discount value read-only by disabling its box and hiding the save button, while
    ''' the incidence and entity boxes stay editable.
    ''' </summary>
    Sub BloqueiaDados()
        Me.txtValor.Enabled = False
        Me.CmdGravar.Visible = False
    End Sub
    ''' <summary>
    ''' Set by PopulateForm; the employee key, year and month are read by the multi-currency step on
    ''' save.
    ''' </summary>
    Private _PKPessoal As Integer = 0
    Private _Ano As Integer = 0
    Private _Mes As Integer = 0
    Private _DTOVenc As InovarServices.DALDTOs.DTOVencimento = Nothing


    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click
        ' Empty or non-numeric text leaves the matching DTO field unchanged, while numeric text
        ' goes to Arredonda with 2 as its digit argument.
        If IsNumeric(txtValorIncidencia.Text) Then
            DTODescontoSimples._ValorIncidenciaDesconto = InovarServices.GLOBAL_.UtilService.Arredonda(txtValorIncidencia.Text, 2)
        End If
        If IsNumeric(txtValor.Text) Then
            DTODescontoSimples.Valor_Desconto = InovarServices.GLOBAL_.UtilService.Arredonda(txtValor.Text, 2)
        End If
        If IsNumeric(txtEntidade.Text) Then
            DTODescontoSimples._ValorDescontoDaEntidade = InovarServices.GLOBAL_.UtilService.Arredonda(txtEntidade.Text, 2)
        End If

        'muda valor desconto para multimoeda
        If UserHelper.EscolaMultiMoeda Then
            Dim _Multm As InovarServices.Pessoal.VencimentoMultiMoedaService = New InovarServices.Pessoal.VencimentoMultiMoedaService
            ' The box text is multiplied by the school's rate for that month, e.g. 10 at rate 2.5
            ' gives 25, then passed to Arredonda with 0.
            If IsNumeric(txtValor.Text) AndAlso _Multm.CheckDescontoFuncionarioMultiM(_PKPessoal, DTODescontoSimples.FK_Desconto) Then
                Dim TaxaCambio As Double = _Multm.GetTaxaCambioMultiMoeda(UserHelper.IDDaEscola, _Ano, _Mes)
                DTODescontoSimples._ValorDescontoMultiMoeda = InovarServices.GLOBAL_.UtilService.Arredonda(txtValor.Text * TaxaCambio, 0)
            End If
        End If

        Me.Close()
        Me.Dispose()
        ' Raised after the form is disposed, so handlers get the value from the DTO rather than
        ' from the form's controls.
        RaiseEvent AlterouDados(DTODescontoSimples.Valor_Desconto)
    End Sub


End Class
