' Shows one named value and an optional prior-years value for editing, and reports them on save.
' Callers set Nome_Abono and DTOVenc, then call PopulateForm, which copies the DTO values into the
' text boxes. Saving writes numeric input back into DTOVenc when it is present, closes the form
' and raises AlterouDados. BloqueiaDados makes the form read-only.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports InovarDal

Public Class JAbonosGenericos

#Region "Eventos"

    ''' <summary>
    ''' The save handler always passes 0 for the last two arguments.
    ''' </summary>
    Public Event AlterouDados(ValorAbono As Double, TemRetroactivo As Boolean, ValorRetroactivo As Double, ValorMultiMoeda As Double, RetroativoMultiMoeda As Double)

#End Region

#Region "Propriedades"
    Private _Nome_Abono As String
    <Browsable(False)>
    Public Property Nome_Abono() As String
        Get
            Return _Nome_Abono
        End Get
        Set(ByVal value As String)
            _Nome_Abono = value
        End Set
    End Property

    Private _DTOVenc As InovarServices.DALDTOs.DTOVencAbonoGenerico
    <Browsable(False)>
    Public Property DTOVenc() As InovarServices.DALDTOs.DTOVencAbonoGenerico
        Get
            Return _DTOVenc
        End Get
        Set(ByVal value As InovarServices.DALDTOs.DTOVencAbonoGenerico)
            _DTOVenc = value
        End Set
    End Property
#End Region

#Region "Metodos"
    ''' <summary>
    ''' When DTOVenc is Nothing the text boxes keep their current text. Hiding the second box does
    ''' not stop saving from reading it.
    ''' </summary>
    Public Sub PopulateForm(MostraAnosAnteriores As Boolean)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        If UserHelper.EscolaMultiMoeda Then
            txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2()
            txtValorR.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Else
            txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2()
            txtValorR.Validator = Utils.PositiveAndNegativeDecimal_V2()
        End If

        Me.Text = Nome_Abono
        If DTOVenc IsNot Nothing Then


            txtValor.Text = DTOVenc._ValorFixo
            txtValorR.Text = DTOVenc._ValorFixoR

        End If

        lblAnosAnteriores.Visible = MostraAnosAnteriores
        txtValorR.Visible = MostraAnosAnteriores

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default


    End Sub

    ''' <summary>
    ''' CmdGravar_Click is the only place that raises AlterouDados, so once its button is hidden the
    ''' event cannot fire.
    ''' </summary>
    Public Sub BloqueiaDados()

        txtValor.Enabled = False
        txtValorR.Enabled = False
        CmdGravar.Visible = False

    End Sub

#End Region

#Region "Botoes"
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        Dim ValorAbono As Double = 0
        Dim TemRetroactivo As Boolean = False
        Dim ValorRetroactivo As Double = 0

        ' Non-numeric text is ignored. With a DTO the previous DTO value is kept, so "abc" with
        ' _ValorFixoR = 5 reports 5. Without a DTO the value stays 0.
        If DTOVenc IsNot Nothing Then
            If IsNumeric(txtValor.Text) Then
                DTOVenc._ValorFixo = txtValor.Text
            End If

            If IsNumeric(txtValorR.Text) Then
                DTOVenc._ValorFixoR = txtValorR.Text
            End If

            ValorAbono = DTOVenc._ValorFixo
            ValorRetroactivo = DTOVenc._ValorFixoR
        Else
            If IsNumeric(txtValor.Text) Then
                ValorAbono = CDbl(txtValor.Text)
            End If

            If IsNumeric(txtValorR.Text) Then
                ValorRetroactivo = CDbl(txtValorR.Text)
            End If
        End If
        ' Only a value above 0 counts, so 0 or a negative gives False.
        TemRetroactivo = ValorRetroactivo > 0

        ' The event fires after Dispose, so handlers should use its arguments or DTOVenc, not this
        ' form's controls.
        Me.Close()
        Me.Dispose()

        RaiseEvent AlterouDados(ValorAbono, TemRetroactivo, ValorRetroactivo, 0, 0)

    End Sub

#End Region
End Class
