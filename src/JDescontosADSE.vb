Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>Edits the ADSE deduction of a salary: the line of the salary's month (pay it falls on, rate, value); the deduction is the sum of its lines.</summary>
Public Class JDescontosADSE
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Gives only the total of all lines, for callers that do not need the list.
    ''' </summary>
    Public Event AlterouDados(ByVal TotalDesconto As Double)
    ''' <summary>
    ''' Gives the whole list, including the line edited or added here, together with the same total.
    ''' </summary>
    Public Event AlterouDadosNovo(ByVal DTO As List(Of DTOVencimentoDescontoADSE), ByVal TotalDesconto As Double)

    Public Property FKVencimento As Integer
    Public Property ADSEFacultativa As Boolean
    ''' <summary>
    ''' The caller's list of monthly lines. PopulateForm edits this same list and may add a line to
    ''' it.
    ''' </summary>
    Public Property DTODescADSE As List(Of DTOVencimentoDescontoADSE)
    Public Property AnoVencimento As Integer
    Public Property MesVencimento As Integer
    Public Property pkPessoal As Integer

    Friend WithEvents txtIncidencia As TextBoxComVirgula
    Friend WithEvents txtTaxa As TextBoxComVirgula
    Friend WithEvents txtValor As TextBoxComVirgula
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    Public Sub New()
        Dim y As Integer = 10
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Incidência", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtIncidencia = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtIncidencia) : y += 28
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

    Public Sub PopulateForm()
        Text = "ADSE"
        ' A new empty list replaces Nothing, so the property can be read back after Gravar.
        If DTODescADSE Is Nothing Then DTODescADSE = New List(Of DTOVencimentoDescontoADSE)
        Dim AnoMes = InovarServices.Pessoal.VencimentosService.AnoMes(AnoVencimento, MesVencimento)
        ' The key comes from AnoVencimento and MesVencimento, which must be set first. Find
        ' returns only the first line whose AnoMes_Referencia matches.
        Linha = DTODescADSE.Find(Function(x) x.AnoMes_Referencia = AnoMes)
        If Linha Is Nothing Then
            Linha = New DTOVencimentoDescontoADSE With {.AnoMes_Referencia = AnoMes}
            ' The line is added now, before Gravar, so the list holds it even if the form is
            ' closed without saving.
            DTODescADSE.Add(Linha)
        End If
        txtIncidencia.Text = Linha.Incidencia
        ' The rate is stored as a fraction and shown as a percentage: 0.035 shows as 3.5.
        txtTaxa.Text = Linha.Taxa * 100
        txtValor.Text = Linha.Valor_Desconto
    End Sub

    ''' <summary>
    ''' Read-only mode: all boxes are disabled and Gravar is hidden.
    ''' </summary>
    Public Sub BloqueiaDados()
        txtIncidencia.Enabled = False
        txtTaxa.Enabled = False
        txtValor.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>Non-numeric boxes leave their value as it was.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        If IsNumeric(txtIncidencia.Text) Then Linha.Incidencia = UtilService.Arredonda(CDbl(txtIncidencia.Text), 2)
        ' This reverses the display: typing 3.5 stores Arredonda(0.035, 5).
        If IsNumeric(txtTaxa.Text) Then Linha.Taxa = UtilService.Arredonda(CDbl(txtTaxa.Text) / 100, 5)
        If IsNumeric(txtValor.Text) Then Linha.Valor_Desconto = UtilService.Arredonda(CDbl(txtValor.Text), 2)
        ' The total covers every line in the list, not only this month's. Lines of 40.00 and 12.50
        ' give 52.50.
        Dim Total = UtilService.Arredonda(DTODescADSE.Sum(Function(x) x.Valor_Desconto), 2)
        Close()
        ' Both events are raised after Close and Dispose, first the total alone, then the list
        ' with the total.
        Dispose()
        RaiseEvent AlterouDados(Total)
        RaiseEvent AlterouDadosNovo(DTODescADSE, Total)
    End Sub

    ''' <summary>
    ''' The month's line chosen by PopulateForm. Gravar writes into it, so PopulateForm must run
    ''' before the button can be used.
    ''' </summary>
    Private Linha As DTOVencimentoDescontoADSE

End Class
