''' <summary>
''' Form that shows one family allowance record held in DTOVencSubF as editable amounts and child
''' counts, and sends the resulting totals back to its caller. The caller sets DTOVencSubF and then
''' calls PopulateForm with the payroll year and month. It may call BloqueiaDados to make the form
''' read-only. On save, CmdGravar_Click writes the numeric entries back into the same DTO, computes
''' the totals, closes the form and raises AlterouDados. Saving reads DTOVencSubF with no Nothing
''' check, so it must be set before the save button can be clicked.
''' </summary>
Public Class JSubsidioFamiliar_Abonos
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' The arguments are the rounded allowance total, whether the previous-years retroactive amount
    ''' is positive, and that amount; the raise in this class always passes 0 for both
    ''' multi-currency values.
    ''' </summary>
    Public Event AlterouDados(ByVal ValorAbono As Double, ByVal TemRetroactivo As Boolean, ByVal ValorRetroactivo As Double, ByVal ValorMultiMoeda As Double, ByVal RetroativoMultiMoeda As Double)
    ''' <summary>
    ''' Browsable(False) keeps this property out of the designer's property grid, so it can only be
    ''' set from code.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property DTOVencSubF As InovarServices.DALDTOs.DTOVencSubsidioFamiliar

    ''' <summary>
    ''' Validators are attached before the text is filled. If DTOVencSubF is Nothing, the inputs
    ''' keep their current text and the label shows "Escalão --".
    ''' </summary>
    Public Sub PopulateForm(ByVal AnoVenc As Integer, ByVal MesVenc As Integer)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        lblIdentificacaoEscalao.Text = "Escalão --"
        txtSubsidioGravidez.Validator = Utils.PositiveAndNegativeDecimal_V2
        TxtFilhosMenores12.Validator = Utils.PositiveInteger
        txtSubsidioFilhosMenorOuIgual12Meses.Validator = Utils.PositiveAndNegativeDecimal_V2
        TxtFilhosMaiores12.Validator = Utils.PositiveInteger
        txtSubsidioFilhosMaiorOuIgual12Meses.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtFilhos12_36.Validator = Utils.PositiveInteger
        txtValorFilhos12_36.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtNumFilhosDeficientes.Validator = Utils.PositiveInteger
        txtSubsidioFilhosDeficientes.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRegimeMonoparental.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtMontanteAdicional.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRetroactivosCorrenteAno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRetroactivosAnosAnteriores.Validator = Utils.PositiveAndNegativeDecimal_V2

        If DTOVencSubF IsNot Nothing Then
            lblIdentificacaoEscalao.Text = "Escalão " & DTOVencSubF.Escalao_Abono
            ' Each numeric DTO value is assigned to Text through implicit conversion to String.
            txtSubsidioGravidez.Text = DTOVencSubF.Valor_Gravidez
            TxtFilhosMenores12.Text = DTOVencSubF.Filhos_Menor12Meses
            txtSubsidioFilhosMenorOuIgual12Meses.Text = DTOVencSubF.Valor_FilhosMenor12
            txtFilhos12_36.Text = DTOVencSubF.Filhos_Maior12Menor36
            txtValorFilhos12_36.Text = DTOVencSubF.Valor_Maior12Menor36
            TxtFilhosMaiores12.Text = DTOVencSubF.Filhos_Maior12Meses
            txtSubsidioFilhosMaiorOuIgual12Meses.Text = DTOVencSubF.Valor_FilhosMaior12
            txtNumFilhosDeficientes.Text = DTOVencSubF.Filhos_Def
            txtSubsidioFilhosDeficientes.Text = DTOVencSubF.Valor_FilhosDef
            txtRegimeMonoparental.Text = DTOVencSubF.Valor_RegimeMonoparental
            txtMontanteAdicional.Text = DTOVencSubF.Montante_Adicional
            txtRetroactivosCorrenteAno.Text = DTOVencSubF.Retroactivo_Ano
            txtRetroactivosAnosAnteriores.Text = DTOVencSubF.Retroactivo_AnosAnteriores
        End If

        ' Only the label texts depend on the period; the stored fields stay the same either way.
        Dim AlteracaoDeducaoERE As Boolean = False
        ' For example, 2019/8 gives False, 2019/9 gives True, 2020/1 gives True, and any year
        ' before 2019 gives False.
        Select Case AnoVenc
            Case 2019
                Select Case MesVenc
                    Case 9, 10, 11, 12
                        AlteracaoDeducaoERE = True
                End Select
            Case Is > 2019
                AlteracaoDeducaoERE = True
        End Select

        If AlteracaoDeducaoERE Then
            lbl12M.Text = "N.º Filhos <= 36 meses"
            lbl12M36M.Text = "N.º Filhos > 36 e <= 72 meses"
            lbl36M.Text = "N.º Filhos > 72 meses"
        End If

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Disables all thirteen editable fields and hides CmdGravar, so CmdGravar_Click can no longer
    ''' run and the DTO is left untouched.
    ''' </summary>
    Public Sub BloqueiaDados()
        txtSubsidioGravidez.Enabled = False
        TxtFilhosMenores12.Enabled = False
        txtSubsidioFilhosMenorOuIgual12Meses.Enabled = False
        txtFilhos12_36.Enabled = False
        txtValorFilhos12_36.Enabled = False
        TxtFilhosMaiores12.Enabled = False
        txtSubsidioFilhosMaiorOuIgual12Meses.Enabled = False
        txtNumFilhosDeficientes.Enabled = False
        txtSubsidioFilhosDeficientes.Enabled = False
        txtRegimeMonoparental.Enabled = False
        txtMontanteAdicional.Enabled = False
        txtRetroactivosCorrenteAno.Enabled = False
        txtRetroactivosAnosAnteriores.Enabled = False
        CmdGravar.Visible = False
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim ValorTotalAbono As Double = 0
        Dim TemRetroactivo As Boolean = False
        Dim ValorTotalRetroactivo As Double = 0

        ' A field whose text fails IsNumeric, including an empty one, is skipped, so the DTO keeps
        ' the value it had before for that field.
        If IsNumeric(txtSubsidioGravidez.Text) Then DTOVencSubF.Valor_Gravidez = txtSubsidioGravidez.Text
        If IsNumeric(TxtFilhosMenores12.Text) Then DTOVencSubF.Filhos_Menor12Meses = TxtFilhosMenores12.Text
        If IsNumeric(txtSubsidioFilhosMenorOuIgual12Meses.Text) Then DTOVencSubF.Valor_FilhosMenor12 = txtSubsidioFilhosMenorOuIgual12Meses.Text
        If IsNumeric(txtFilhos12_36.Text) Then DTOVencSubF.Filhos_Maior12Menor36 = txtFilhos12_36.Text
        If IsNumeric(txtValorFilhos12_36.Text) Then DTOVencSubF.Valor_Maior12Menor36 = txtValorFilhos12_36.Text

        If IsNumeric(TxtFilhosMaiores12.Text) Then DTOVencSubF.Filhos_Maior12Meses = TxtFilhosMaiores12.Text
        If IsNumeric(txtSubsidioFilhosMaiorOuIgual12Meses.Text) Then DTOVencSubF.Valor_FilhosMaior12 = txtSubsidioFilhosMaiorOuIgual12Meses.Text
        If IsNumeric(txtNumFilhosDeficientes.Text) Then DTOVencSubF.Filhos_Def = txtNumFilhosDeficientes.Text
        If IsNumeric(txtSubsidioFilhosDeficientes.Text) Then DTOVencSubF.Valor_FilhosDef = txtSubsidioFilhosDeficientes.Text

        If IsNumeric(txtRegimeMonoparental.Text) Then DTOVencSubF.Valor_RegimeMonoparental = txtRegimeMonoparental.Text
        If IsNumeric(txtMontanteAdicional.Text) Then DTOVencSubF.Montante_Adicional = txtMontanteAdicional.Text
        If IsNumeric(txtRetroactivosCorrenteAno.Text) Then DTOVencSubF.Retroactivo_Ano = txtRetroactivosCorrenteAno.Text
        If IsNumeric(txtRetroactivosAnosAnteriores.Text) Then DTOVencSubF.Retroactivo_AnosAnteriores = txtRetroactivosAnosAnteriores.Text

        ' Only the monetary fields are summed, including the current-year retroactive amount, and
        ' the sum is rounded to 2 decimals; the child counts are left out. For example, Gravidez
        ' 20, FilhosMenor12 50.5 and Retroactivo_Ano 5, with every other field 0, give 75.5.
        ValorTotalAbono = InovarServices.GLOBAL_.UtilService.Arredonda(DTOVencSubF.Valor_Gravidez + DTOVencSubF.Valor_FilhosDef + DTOVencSubF.Valor_FilhosMenor12 + DTOVencSubF.Valor_Maior12Menor36 + DTOVencSubF.Valor_FilhosMaior12 + DTOVencSubF.Valor_RegimeMonoparental + DTOVencSubF.Montante_Adicional + DTOVencSubF.Retroactivo_Ano, 2)
        ' The previous-years retroactive amount is kept apart from the allowance total and
        ' reported separately.
        ValorTotalRetroactivo = DTOVencSubF.Retroactivo_AnosAnteriores
        ' Only a strictly positive amount sets the flag. The validator accepts negative values, so
        ' zero or a negative amount gives False while that amount is still passed on.
        TemRetroactivo = ValorTotalRetroactivo > 0

        ' The totals are held in locals before the form is closed and disposed, so the event
        ' raised afterwards still carries them to the handlers.
        Me.Close()
        Me.Dispose()
        RaiseEvent AlterouDados(ValorTotalAbono, TemRetroactivo, ValorTotalRetroactivo, 0, 0)
    End Sub
End Class
