' Shows a form for editing one simple discount as two amounts, held in the MT and PT text boxes.
' PopulateForm must run first: it stores the employee and period, loads the multi-currency data
' for the school and period, and fills both boxes from DTODescontoSimples. Pressing Enter in the
' PT box converts its value into the MT box using the loaded exchange rate. Saving writes both
' rounded amounts back into that same DTO and raises AlterouDados.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

Public Class JDescontoSimples_EuroMultM


#Region "Property's and Delegates"
    ''' <summary>
    ''' Raised only after saving, carrying the MT amount rounded to 2 places.
    ''' </summary>
    Public Event AlterouDados(ByVal ValorDesconto As Double)
    <System.ComponentModel.Browsable(False)>
    Public Property Nome_Desconto As String
    <System.ComponentModel.Browsable(False)>
    Public Property DTODescontoSimples As DTOVencimentoDesconto
#End Region '"Property's and Delegates"

    Dim _PKPessoal As Integer = 0
    Dim _Ano As Integer = 0
    Dim _Mes As Integer = 0
    Dim _DTOVenc As DTOVencimento = Nothing
    ''' <summary>
    ''' Set by PopulateForm; the Enter handler reads its _TaxaCambio, so it needs PopulateForm to
    ''' have run.
    ''' </summary>
    Dim _DtoMultiMoeda As DTOMultiMoeda = Nothing

    Public Sub PopulateForm(ByVal PKPessoal As Integer, ByVal Ano As Integer, ByVal Mes As Integer, ByVal DTOVenc As DTOVencimento)

        Me.Cursor = Cursors.WaitCursor

        _PKPessoal = PKPessoal
        _Ano = Ano
        _Mes = Mes
        _DTOVenc = DTOVenc

        _DtoMultiMoeda = (New VencimentoMultiMoedaService).GetVencimentoMultiMoeda(UserHelper.IDDaEscola, Ano, Mes, False, UserHelper.EscolaMultiMoedaSiglaMoeda, UserHelper.EscolaMultiMoedaDescricaoMoeda, UserHelper.EscolaPortuguesaSaoTomePrincipe)

        lblDescontoMultiM.Text = "Valor a Descontar (" & UserHelper.EscolaMultiMoedaSiglaMoeda & ")"

        txtValorDescontoMT.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorDescontoPT.Validator = Utils.PositiveAndNegativeDecimal_V2

        Me.Text = Me.Nome_Desconto

        ' With no DTO, both boxes keep whatever text they already had.
        If DTODescontoSimples IsNot Nothing Then

            txtValorDescontoMT.Text = DTODescontoSimples.Valor_Desconto
            txtValorDescontoPT.Text = DTODescontoSimples._DescontoVBPT

        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Read-only mode: with the save button hidden, this form never writes to the DTO.
    ''' </summary>
    Public Sub BloqueiaDados()

        txtValorDescontoMT.Enabled = False
        txtValorDescontoPT.Enabled = False

        CmdGravar.Visible = False

    End Sub

    Private Sub CmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGravar.Click


        ' Non-numeric text leaves the DTO's previous value in place.
        If IsNumeric(txtValorDescontoMT.Text) Then DTODescontoSimples.Valor_Desconto = UtilService.Arredonda(txtValorDescontoMT.Text, 2)
        If IsNumeric(txtValorDescontoPT.Text) Then DTODescontoSimples._DescontoVBPT = UtilService.Arredonda(txtValorDescontoPT.Text, 2)

        Me.Close()
        Me.Dispose()

        ' Raised after Close and Dispose, using the value just written to the DTO.
        RaiseEvent AlterouDados(UtilService.Arredonda(DTODescontoSimples.Valor_Desconto, 2))

    End Sub

    Private Sub txtValorDescontoPT_EnterKeyDown(objSender As System.Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorDescontoPT.EnterKeyDown

        Me.Cursor = Cursors.WaitCursor

        Dim ValorPT As Double = 0

        ' Non-numeric text counts as 0, which sets the MT box to 0.
        If IsNumeric(txtValorDescontoPT.Text) Then ValorPT = txtValorDescontoPT.Text

        ' For example, 10 at a rate of 24.5 gives 245.
        txtValorDescontoMT.Text = UtilService.Arredonda(ValorPT * _DtoMultiMoeda._TaxaCambio, 2)

        Me.Cursor = Cursors.Default

    End Sub

End Class
