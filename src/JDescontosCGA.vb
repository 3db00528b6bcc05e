Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>Edits the CGA deduction of a salary: the line of the salary's month (pay it falls on, rate, value); the deduction is the sum of its lines.</summary>
Public Class JDescontosCGA
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' One event carries both the edited list and the total of all its lines.
    ''' </summary>
    Public Event AlterouDados(ByVal DTO As List(Of DTOVencimentoDescontoCGA), ByVal TotalDesconto As Double)

    Public Property FKVencimento As Integer
    Public Property PKPessoal As Integer
    Public Property AnoVenc As Integer
    Public Property MesVenc As Integer
    ''' <summary>
    ''' The caller's monthly lines, edited in place. PopulateForm may add this month's line, or
    ''' replace Nothing with an empty list.
    ''' </summary>
    Public Property DTODescCGA As List(Of DTOVencimentoDescontoCGA)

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
        Text = "CGA"
        If DTODescCGA Is Nothing Then DTODescCGA = New List(Of DTOVencimentoDescontoCGA)
        ' The key is built from AnoVenc and MesVenc, so both must be set before this call.
        Dim AnoMes = InovarServices.Pessoal.VencimentosService.AnoMes(AnoVenc, MesVenc)
        ' Only the first matching line is shown and edited. Lines of other months stay as they
        ' are.
        Linha = DTODescCGA.Find(Function(x) x.AnoMes_Referencia = AnoMes)
        If Linha Is Nothing Then
            Linha = New DTOVencimentoDescontoCGA With {.AnoMes_Referencia = AnoMes}
            ' The new line joins the list immediately, whether or not Gravar is clicked later.
            DTODescCGA.Add(Linha)
        End If
        txtIncidencia.Text = Linha.Incidencia
        ' The rate is shown multiplied by 100: 0.11 appears as 11.
        txtTaxa.Text = Linha.Taxa * 100
        txtValor.Text = Linha.Valor_Desconto
    End Sub

    ''' <summary>
    ''' Read-only mode: the boxes are disabled and the save button is hidden.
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
        ' Divided by 100 before storing: typing 11 stores Arredonda(0.11, 5).
        If IsNumeric(txtTaxa.Text) Then Linha.Taxa = UtilService.Arredonda(CDbl(txtTaxa.Text) / 100, 5)
        If IsNumeric(txtValor.Text) Then Linha.Valor_Desconto = UtilService.Arredonda(CDbl(txtValor.Text), 2)
        ' The sum spans all months in the list. For example, 110.00 this month and 5.50 from an
        ' earlier line give 115.50.
        Dim Total = UtilService.Arredonda(DTODescCGA.Sum(Function(x) x.Valor_Desconto), 2)
        ' The event is raised after Close and Dispose, so handlers cannot rely on this form's
        ' controls.
        Close()
        Dispose()
        RaiseEvent AlterouDados(DTODescCGA, Total)
    End Sub

    ''' <summary>
    ''' Holds the line picked by PopulateForm, which Gravar updates.
    ''' </summary>
    Private Linha As DTOVencimentoDescontoCGA

End Class
