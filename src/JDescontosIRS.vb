Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>Edits the IRS withheld from a salary. A changed value is kept as typed, its rate on the taxable pay beside it; otherwise a changed rate gives taxable pay x rate, and changed taxable pay or dependents give the withholding of the year's IRS table.</summary>
Public Class JDescontosIRS
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Carries only the final withholding value.
    ''' </summary>
    Public Event AlterouDados(ByVal TotalDesconto As Double)
    ''' <summary>
    ''' Carries the same value together with the edited DTO.
    ''' </summary>
    Public Event AlterouDadosNovo(ByVal DTO As DTOVencimentoDescontoIRS, ByVal TotalDesconto As Double)

    Public Property FKVencimento As Integer
    ''' <summary>
    ''' The caller's withholding record, edited in place. PopulateForm replaces Nothing with a new
    ''' record.
    ''' </summary>
    Public Property DTODescIRS As DTOVencimentoDescontoIRS

    Friend WithEvents txtTributavel As TextBoxComVirgula
    Friend WithEvents txtDependentes As TextBoxComVirgula
    Friend WithEvents txtTaxa As TextBoxComVirgula
    Friend WithEvents txtValor As TextBoxComVirgula
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    Public Sub New()
        Dim y As Integer = 10
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Rendimento Tributável", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtTributavel = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtTributavel) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Dependentes", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtDependentes = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtDependentes) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Taxa (%)", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtTaxa = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtTaxa) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Valor a Descontar", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValor = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValor) : y += 28
        CmdGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(275, y + 4), .Size = New Size(75, 24)}
        Controls.Add(CmdGravar)
        FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Size = New Size(420, y + 75)
    End Sub

    ''' <summary>
    ''' Keeps the year and staff key for the table lookup in Gravar. It also records the starting
    ''' values so Gravar can tell which box was changed.
    ''' </summary>
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal PKPessoal As Integer, ByVal Docente As Boolean, ByVal FF As Integer)
        Text = "IRS"
        _Ano = Ano : _PKPessoal = PKPessoal
        If DTODescIRS Is Nothing Then DTODescIRS = New DTOVencimentoDescontoIRS
        ' The starting rate is kept multiplied by 100, the same form the box gets below, so an
        ' untouched box compares equal in Gravar.
        TributavelInicial = DTODescIRS.Tributavel : DependentesInicial = DTODescIRS.Dependentes : TaxaInicial = DTODescIRS.Taxa * 100 : ValorInicial = DTODescIRS.Valor_Desconto
        txtTributavel.Text = DTODescIRS.Tributavel
        txtDependentes.Text = DTODescIRS.Dependentes
        txtTaxa.Text = DTODescIRS.Taxa * 100
        txtValor.Text = DTODescIRS.Valor_Desconto
    End Sub

    Public Sub BloqueiaDados()
        txtTributavel.Enabled = False
        txtDependentes.Enabled = False
        txtTaxa.Enabled = False
        txtValor.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>Non-numeric boxes leave their value as it was.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' Every numeric box is copied first. The branches below then overwrite whichever field is
        ' derived.
        If IsNumeric(txtTributavel.Text) Then DTODescIRS.Tributavel = UtilService.Arredonda(CDbl(txtTributavel.Text), 2)
        ' Dependents are taken as a whole number. CInt rounds halves to even, so 2.5 gives 2 and
        ' 3.5 gives 4.
        If IsNumeric(txtDependentes.Text) Then DTODescIRS.Dependentes = CInt(CDbl(txtDependentes.Text))
        If IsNumeric(txtTaxa.Text) Then DTODescIRS.Taxa = UtilService.Arredonda(CDbl(txtTaxa.Text) / 100, 5)
        If IsNumeric(txtValor.Text) Then DTODescIRS.Valor_Desconto = UtilService.Arredonda(CDbl(txtValor.Text), 2)
        ' A changed value takes priority and its rate is worked back from the taxable pay. For
        ' example, 150 on 1000 gives Arredonda(0.15, 5), and with no taxable pay the rate is 0.
        If Not txtValor.Text = CStr(ValorInicial) Then
            DTODescIRS.Taxa = If(DTODescIRS.Tributavel = 0, 0, UtilService.Arredonda(DTODescIRS.Valor_Desconto / DTODescIRS.Tributavel, 5))
        ElseIf Not txtTaxa.Text = CStr(TaxaInicial) Then
            DTODescIRS.Valor_Desconto = UtilService.Arredonda(DTODescIRS.Tributavel * DTODescIRS.Taxa, 2)
        ElseIf Not (DTODescIRS.Tributavel = TributavelInicial AndAlso DTODescIRS.Dependentes = DependentesInicial) Then
            ' The number of holders is read from the staff record. Anything other than one
            ' non-null row gives 0 for the table choice.
            Dim Titulares = InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal, "SELECT TitularesIRS FROM Pessoal WHERE PK_Pessoal = @pk", InovarMais.Core.SQL.Parameter("pk", _PKPessoal))
            Dim Tabela = InovarServices.Pessoal.TabelasIRSService.DaTabela(If(Titulares.Rows.Count = 1 AndAlso Not IsDBNull(Titulares.Rows(0)(0)), CInt(Titulares.Rows(0)(0)), 0), DTODescIRS.Dependentes)
            ' The result of the year's table replaces the rate, Parcela_Abater and value together.
            Dim Novo = New InovarServices.Pessoal.TabelasIRSService().CalculaRetencao(_Ano, Tabela, DTODescIRS.Tributavel, DTODescIRS.Dependentes)
            DTODescIRS.Taxa = Novo.Taxa : DTODescIRS.Parcela_Abater = Novo.Parcela_Abater : DTODescIRS.Valor_Desconto = Novo.Valor_Desconto
        End If
        ' When nothing changed, the record keeps the values copied above.
        Close()
        Dispose()
        RaiseEvent AlterouDados(DTODescIRS.Valor_Desconto)
        RaiseEvent AlterouDadosNovo(DTODescIRS, DTODescIRS.Valor_Desconto)
    End Sub

    ''' <summary>
    ''' Set by PopulateForm and read only by the table lookup in Gravar.
    ''' </summary>
    Private _Ano, _PKPessoal As Integer
    ''' <summary>
    ''' Starting values that Gravar compares against to detect which box was edited.
    ''' </summary>
    Private TributavelInicial, TaxaInicial, ValorInicial As Double
    Private DependentesInicial As Integer

End Class
