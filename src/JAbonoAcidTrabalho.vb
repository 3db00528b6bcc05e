' Lets the user edit a fixed amount and a retroactive amount for an allowance held in
' DTOVencSimples, and hands the result back through the AlterouDados event. Callers set Nome_Abono
' and DTOVencSimples and then call PopulateForm, which also keeps the employee data, year, month
' and Docente flag for later use. Saving writes any numeric text back into the DTO before raising
' the event. The absences button opens JFaltasAcidTrabalho on the same absence list, and a payroll
' service turns the day total it reports into a new fixed amount.
Public Partial Class JAbonoAcidTrabalho
    Inherits InovarMais.Core.Web.FormBase
    Public Event AlterouDados(ByVal ValorAbono As Double, ByVal TemRetroactivo As Boolean, ByVal ValorRetroactivo As Double, ByVal ValorMultiMoeda As Double, ByVal RetroativoMultiMoeda As Double)

    ''' <summary>
    ''' Set by BloqueiaDados and passed on so the absences dialog also opens read-only.
    ''' </summary>
    Dim JanelaBloqueada As Boolean = False
    ''' <summary>
    ''' Kept from PopulateForm because AlterouDiasFaltas needs these values later to recompute the
    ''' amount.
    ''' </summary>
    Dim _VencDF As InovarServices.DALDTOs.DTOVencimentosDadosFunc
    Dim _Ano As Integer = 0
    Dim _Mes As Integer = 0

    Dim _Docente As Boolean = False
    Dim _Nome_Abono As String

    <System.ComponentModel.Browsable(False)> _
    Public Property Nome_Abono() As String
        Get
            Return _Nome_Abono
        End Get
        Set(ByVal value As String)
            _Nome_Abono = value
        End Set
    End Property
    Dim _DTOVencSimples As InovarServices.DALDTOs.DTOVencAcidenteTrabalho
    <System.ComponentModel.Browsable(False)> _
    Public Property DTOVencSimples() As InovarServices.DALDTOs.DTOVencAcidenteTrabalho
        Get
            Return _DTOVencSimples
        End Get
        Set(ByVal value As InovarServices.DALDTOs.DTOVencAcidenteTrabalho)
            _DTOVencSimples = value
        End Set
    End Property

    Public Sub PopulateForm(ByVal VencDF As InovarServices.DALDTOs.DTOVencimentosDadosFunc, ByVal Ano As Integer, ByVal Mes As Integer, ByVal Docente As Boolean)
        Me.Cursor = Cursors.WaitCursor

        _VencDF = VencDF
        _Ano = Ano
        _Mes = Mes
        _Docente = Docente

        txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorR.Validator = Utils.PositiveAndNegativeDecimal_V2

        Me.Text = Nome_Abono

        If DTOVencSimples IsNot Nothing Then
            txtValor.Text = DTOVencSimples._ValorFixo
            txtValorR.Text = DTOVencSimples._ValorFixoR
        End If

        ' The absences button is shown only when the DTO holds at least one absence.
        Me.btFaltas.Visible = DTOVencSimples._ListaFaltas.Count > 0

        Me.Cursor = Cursors.Default
    End Sub
    Public Sub BloqueiaDados()
        Me.txtValor.Enabled = False
        Me.txtValorR.Enabled = False
        CmdGravar.Visible = False
        JanelaBloqueada = True
    End Sub
    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        Dim ValorSimples As Double = 0
        Dim TemValorR As Boolean = False
        Dim ValorRetroativo As Double = 0

        ' Non-numeric text leaves the DTO value unchanged, so the event then reports the previous
        ' value.
        If IsNumeric(txtValor.Text) Then DTOVencSimples._ValorFixo = txtValor.Text
        If IsNumeric(txtValorR.Text) Then DTOVencSimples._ValorFixoR = txtValorR.Text

        ValorSimples = DTOVencSimples._ValorFixo
        ValorRetroativo = DTOVencSimples._ValorFixoR
        ' Only a positive retroactive amount counts, and the validator accepts negatives, so -5
        ' gives False.
        TemValorR = (ValorRetroativo > 0)

        Me.Close()
        Me.Dispose()

        ' Raised after the form is disposed, using values already copied into locals, and the two
        ' multi-currency amounts are always 0.
        RaiseEvent AlterouDados(ValorSimples, TemValorR, ValorRetroativo, 0, 0)
    End Sub
    Private Sub btFaltas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFaltas.Click
        Dim Faltas As New JFaltasAcidTrabalho
        Faltas.DTOFaltas = DTOVencSimples._ListaFaltas
        AddHandler Faltas.AlterouDados, New JFaltasAcidTrabalho.AlterouDadosEventHandler(AddressOf AlterouDiasFaltas)
        Faltas.PopulateForm()
        If JanelaBloqueada = True Then Faltas.BloqueiaDados()
        Faltas.ShowDialog()
    End Sub
    Private Sub AlterouDiasFaltas(ByVal DT As List(Of InovarServices.DALDTOs.DTOVencimentoFaltasDescontar), ByVal TotalDias As Integer)

        Me.Cursor = Cursors.WaitCursor

        Dim ServicoVenc As InovarServices.Pessoal.UtilVencimentosService = New InovarServices.Pessoal.UtilVencimentosService
        ' The recomputed amount only fills the textbox, and it reaches the DTO only when the user
        ' saves.
        txtValor.Text = ServicoVenc.CalculaValorDescontoFaltasDiasTemposRubricaPrincipal(2, 30, _VencDF.Vencimento_Horario, TotalDias, 0, _VencDF.Horario_Completo, _Docente, _Ano, _Mes)

        Me.Cursor = Cursors.Default
    End Sub
End Class
