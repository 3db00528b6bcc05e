' Edits the day count and amounts of a parental subsidy entry and hands the result back to the
' caller through AlterouDados. The caller sets the properties, may call BloqueiaDados, then calls
' PopulateForm before showing the form. Pressing Enter in the days or gross box runs
' CalculaValores, which rewrites the other amounts. The absences button opens
' JFaltasParentalidade, whose reply replaces the day count and the absence list.
Imports System.ComponentModel
Imports InovarServices

Public Class JValorDiasParentalidade
    Inherits InovarMais.Core.Web.FormBase

    Public Event AlterouDados(Dias As Integer, ValorBruto As Double, ValorVencimento As Double, ValorIliquido As Double)

    ''' <summary>
    ''' Set by BloqueiaDados and passed on so the absences window also opens read-only.
    ''' </summary>
    Private JanelaBloqueada As Boolean = False

    <Browsable(False)>
    Public Property NumDias As Integer
    <Browsable(False)>
    Public Property TipoTaxa As Integer
    <Browsable(False)>
    Public Property ValorTaxa As Double
    <Browsable(False)>
    Public Property ValorBruto As Double
    <Browsable(False)>
    Public Property ValorIliquido As Double
    <Browsable(False)>
    Public Property ValorVencimento As Double
    <Browsable(False)>
    Public Property ValorSubsidio As Double
    <Browsable(False)>
    Public Property PVencBase As Double
    <Browsable(False)>
    Public Property DTOFaltas As List(Of DALDTOs.DTOVencimentoFaltasDescontar)

    ''' <summary>
    ''' With MudouDias True, all amounts are rebuilt from the days: ValorSubsidio 40, 5 days,
    ''' ValorTaxa 0.55 and PVencBase 900 give 200, 110 and 150. With False, only ValorIliquido is
    ''' rebuilt from the typed gross. Non-numeric text counts as 0.
    ''' </summary>
    Private Sub CalculaValores(MudouDias As Boolean)
        Dim NrDias As Integer = 0
        Dim VBruto As Double = 0

        If IsNumeric(txtDias.Text) Then NrDias = CInt(txtDias.Text)

        If MudouDias Then

            VBruto = GLOBAL_.UtilService.Arredonda(ValorSubsidio * NrDias, 2)
            ValorIliquido = GLOBAL_.UtilService.Arredonda(VBruto * ValorTaxa, 2)
            ' ValorVencimento has no text box of its own; it is only stored here and sent when
            ' saving.
            ValorVencimento = GLOBAL_.UtilService.Arredonda(PVencBase / 30 * NrDias, 2)

            txtValorBruto.Text = VBruto
            txtValorIliquido.Text = ValorIliquido

        Else

            ' ValorVencimento is left as it was, so it keeps the value from the last day change or
            ' the caller.
            If IsNumeric(txtValorBruto.Text) Then VBruto = CDbl(txtValorBruto.Text)
            ValorIliquido = GLOBAL_.UtilService.Arredonda(VBruto * ValorTaxa, 2)

            txtValorIliquido.Text = ValorIliquido

        End If

    End Sub

    ''' <summary>
    ''' Needs the properties set first, and DTOFaltas must hold a list. A ValorTaxa of 0.55 shows as
    ''' 55%.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        txtDias.Validator = Utils.PositiveInteger()
        txtValorBruto.Validator = Utils.PositiveAndNegativeDecimal_V2()
        txtValorIliquido.Validator = Utils.PositiveAndNegativeDecimal_V2()

        txtDias.Text = NumDias
        txtValorBruto.Text = ValorBruto
        txtTaxa.Text = GLOBAL_.UtilService.Arredonda(ValorTaxa * 100, 2) & "%"
        txtValorIliquido.Text = ValorIliquido

        Dim BFaltas As Boolean = False
        ' The absences button appears only if some entry's Numero_Tempos equals TipoTaxa.
        For Each dto In DTOFaltas
            If dto.Numero_Tempos = TipoTaxa Then
                BFaltas = True
                Exit For
            End If
        Next

        btFaltas.Visible = BFaltas

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Public Sub BloqueiaDados()
        JanelaBloqueada = True
        Me.txtDias.ReadOnly = True
        Me.txtTaxa.ReadOnly = True
        Me.txtValorBruto.ReadOnly = True
        Me.txtValorIliquido.ReadOnly = True
        CmdGravar.Visible = False
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim NrDias As Integer = 0
        Dim VBruto As Double = 0
        ' This local hides the property, so the event carries the text box value rather than the
        ' stored one.
        Dim ValorIliquido As Double = 0

        If IsNumeric(txtDias.Text) Then NrDias = CInt(txtDias.Text)
        If IsNumeric(txtValorBruto.Text) Then VBruto = CDbl(txtValorBruto.Text)
        If IsNumeric(txtValorIliquido.Text) Then ValorIliquido = CDbl(txtValorIliquido.Text)

        ' The values are read into locals before the form is closed and disposed, and the event
        ' fires afterwards.
        Close()
        Dispose()

        RaiseEvent AlterouDados(NrDias, VBruto, ValorVencimento, ValorIliquido)

    End Sub

    Private Sub txtDias_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtDias.EnterKeyDown

        CalculaValores(True)

    End Sub

    Private Sub txtValorBruto_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorBruto.EnterKeyDown

        CalculaValores(False)

    End Sub

    Private Sub btFaltas_Click(sender As Object, e As EventArgs) Handles btFaltas.Click
        Dim Janela As New JFaltasParentalidade


        Janela.TaxaSubsidio = GLOBAL_.UtilService.Arredonda(ValorTaxa * 100, 2) & "%"
        Janela.DTOFaltas = DTOFaltas
        Janela.TipoTaxa = TipoTaxa

        If JanelaBloqueada Then Janela.BloqueiaDados()

        AddHandler Janela.AlterouDados, AddressOf ActualizaDiasFaltas

        Janela.PopulateForm()
        Janela.ShowDialog()

    End Sub

    ''' <summary>
    ''' Treats the returned total as a day change, so it overwrites any gross typed by hand.
    ''' </summary>
    Private Sub ActualizaDiasFaltas(DTOF As List(Of DALDTOs.DTOVencimentoFaltasDescontar), TotalDias As Integer)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        txtDias.Text = TotalDias
        CalculaValores(True)

        DTOFaltas = DTOF

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub
End Class
