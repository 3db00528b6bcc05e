Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

''' <summary>Edits the absences of one type that the base pay discounts: days and lessons/hours, and the pay they take. Changed days or lessons/hours with the value left as it was give the value by the month's day and hourly pay.</summary>
Public Class JVencBaseTipoFalta
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Sends back days, lessons/hours, the value and the alterations value as they stand after
    ''' CmdGravar_Click, whether typed or recalculated.
    ''' </summary>
    Public Event AlterouDados(ByVal Dias As Integer, ByVal Tempos As Double, ByVal Valor As Double, ByVal ValorAlteracoes As Double)

    Public Property NumDias As Integer
    Public Property NumTempos As Double
    Public Property ValorTipoFalta As Double
    Public Property ValorTipoFaltaAlteracoes As Double
    Public Property TipoFalta As Integer
    Public Property NomeTipoFalta As String
    Public Property PDocente As Boolean
    ''' <summary>
    ''' PVencBase and PVAlteracoes are the pay bases for the value and the alterations value when
    ''' CmdGravar_Click recalculates them; PHorarioCompleto, PDocente, TipoFalta, _AnoVenc and
    ''' _MesVenc go to the same calculation.
    ''' </summary>
    Public Property PVencBase As Double
    Public Property DiasVBase As Double
    Public Property PHorarioCompleto As Double
    Public Property PVAlteracoes As Double
    Public Property _AnoVenc As Integer
    Public Property _MesVenc As Integer
    Public Property DTOFaltas As List(Of DTOVencimentoFaltasDescontar)

    Friend WithEvents txtDias As TextBoxComVirgula
    Friend WithEvents txtTempos As TextBoxComVirgula
    Friend WithEvents txtValor As TextBoxComVirgula
    Friend WithEvents txtValorAlteracoes As TextBoxComVirgula
    Friend WithEvents CmdGravar As Gizmox.WebGUI.Forms.Button

    Public Sub New()
        Dim y As Integer = 10
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Dias", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtDias = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtDias) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Tempos/Horas", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtTempos = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtTempos) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Valor a Descontar", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValor = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValor) : y += 28
        Controls.Add(New Gizmox.WebGUI.Forms.Label With {.Text = "Valor Alterações Obrig./Facult.", .Location = New Point(10, y), .Size = New Size(230, 23), .TextAlign = ContentAlignment.MiddleRight})
        txtValorAlteracoes = New TextBoxComVirgula With {.Location = New Point(250, y), .Size = New Size(100, 20), .Validator = Utils.PositiveAndNegativeDecimal_V2()}
        Controls.Add(txtValorAlteracoes) : y += 28
        ' After four rows y is 122, so the button sits at 126 and the form is 197 high.
        CmdGravar = New Gizmox.WebGUI.Forms.Button With {.Text = "Gravar", .Location = New Point(275, y + 4), .Size = New Size(75, 24)}
        Controls.Add(CmdGravar)
        FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedDialog
        Size = New Size(420, y + 75)
    End Sub

    Public Sub PopulateForm(ByVal VerificaTemposFaltasInjustificadasCGA As Boolean)
        Text = NomeTipoFalta
        ' Snapshots the starting figures that CmdGravar_Click compares against to tell a changed
        ' count, so PopulateForm must run before saving.
        DiasIniciais = NumDias : TemposIniciais = NumTempos : ValorInicial = ValorTipoFalta
        txtDias.Text = NumDias
        txtTempos.Text = NumTempos
        ' The box gets the value's text in the current culture, the same text CStr(ValorInicial)
        ' gives when saving.
        txtValor.Text = ValorTipoFalta
        txtValorAlteracoes.Text = ValorTipoFaltaAlteracoes
    End Sub

    Public Sub BloqueiaDados()
        txtDias.Enabled = False
        txtTempos.Enabled = False
        txtValor.Enabled = False
        txtValorAlteracoes.Enabled = False
        CmdGravar.Visible = False
    End Sub

    ''' <summary>Non-numeric boxes leave their value as it was.</summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        ' A fractional day count is rounded to the nearest integer with halves to even: 2.5 gives
        ' 2 and 3.5 gives 4.
        If IsNumeric(txtDias.Text) Then NumDias = CInt(CDbl(txtDias.Text))
        If IsNumeric(txtTempos.Text) Then NumTempos = CDbl(txtTempos.Text)
        If IsNumeric(txtValor.Text) Then ValorTipoFalta = UtilService.Arredonda(CDbl(txtValor.Text), 2)
        If IsNumeric(txtValorAlteracoes.Text) Then ValorTipoFaltaAlteracoes = UtilService.Arredonda(CDbl(txtValorAlteracoes.Text), 2)
        ' Recalculates only when the value box still shows its starting text and days or
        ' lessons/hours changed. E.g. starting at 2 days and 50, typing 3 days and leaving 50
        ' recalculates; typing 3 days and 60 keeps 60; changing only the value keeps it.
        If txtValor.Text = CStr(ValorInicial) AndAlso (NumDias <> DiasIniciais OrElse NumTempos <> TemposIniciais) Then
            Dim util As New InovarServices.Pessoal.UtilVencimentosService
            ' Both values come from the same call with the same inputs, differing only in the pay
            ' base, and any typed alterations value is replaced.
            ValorTipoFalta = util.CalculaValorDescontoFaltasDiasTemposRubricaPrincipal(TipoFalta, 30, PVencBase, NumDias, NumTempos, PHorarioCompleto, PDocente, _AnoVenc, _MesVenc)
            ValorTipoFaltaAlteracoes = util.CalculaValorDescontoFaltasDiasTemposRubricaPrincipal(TipoFalta, 30, PVAlteracoes, NumDias, NumTempos, PHorarioCompleto, PDocente, _AnoVenc, _MesVenc)
        End If
        Close()
        Dispose()
        ' Raised after Close and Dispose, from the properties just set.
        RaiseEvent AlterouDados(NumDias, NumTempos, ValorTipoFalta, ValorTipoFaltaAlteracoes)
    End Sub

    ''' <summary>
    ''' Set only by PopulateForm and read only by CmdGravar_Click.
    ''' </summary>
    Private DiasIniciais As Integer
    Private TemposIniciais, ValorInicial As Double

End Class
