' Shows a set of pay values (hours, hourly rate, total, current-year and prior-years retroactive)
' held in a DTO, and returns the edited figures through an event. The caller assigns
' DTOVencPLimpeza, then calls PopulateForm, and may call BloqueiaDados to make the form read-only.
' Pressing Enter in the hours or rate box recalculates the total. Saving writes numeric entries
' back into the same DTO instance, closes the form and raises AlterouDados with the amounts
' derived from it.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web


Public Class JPessoalLimpeza
    Inherits InovarMais.Core.Web.FormBase

#Region " Properties "


    'Delegates
    Public Delegate Sub AlterouDadosEventHandler(ByVal ValorAbono As Double, ByVal TemRetroactivo As Boolean, ByVal ValorRetroactivo As Double, ByVal ValorMultiMoeda As Double, ByVal RetroativoMultiMoeda As Double)

    'Eventos
    Public Event AlterouDados As AlterouDadosEventHandler

    ' Member Variables

    <ComponentModel.Browsable(False)>
    Public Property DTOVencPLimpeza() As InovarServices.DALDTOs.DTOVencPessoalLimpeza
        Get
            Return _DTOVencPLimpeza
        End Get
        Set(ByVal value As InovarServices.DALDTOs.DTOVencPessoalLimpeza)
            _DTOVencPLimpeza = value
        End Set
    End Property
    Private _DTOVencPLimpeza As InovarServices.DALDTOs.DTOVencPessoalLimpeza
#End Region

#Region " Populates "
    Public Sub PopulateForm()
        Cursor = Cursors.WaitCursor

        'Validação de somente numericos
        txtHoras.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtValorHora.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtTotal.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRetroactivoAno.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtRetroactivoAnosAnteriores.Validator = Utils.PositiveAndNegativeDecimal_V2

        ' With no DTO assigned, the boxes keep their designer text.
        If DTOVencPLimpeza IsNot Nothing Then

            txtHoras.Text = DTOVencPLimpeza.Numero_Horas
            txtValorHora.Text = DTOVencPLimpeza.Valor_Hora
            txtTotal.Text = DTOVencPLimpeza.Valor_Total
            txtRetroactivoAno.Text = DTOVencPLimpeza.Retroactivo_Ano
            txtRetroactivoAnosAnteriores.Text = DTOVencPLimpeza.Retroactivo_AnosAnteriores

        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Read-only mode: with the save button hidden, AlterouDados can no longer be raised from this
    ''' form.
    ''' </summary>
    Public Sub BloqueiaDados()
        'Coloca os campos tudo incativos
        txtHoras.Enabled = False
        txtValorHora.Enabled = False
        txtTotal.Enabled = False
        txtRetroactivoAno.Enabled = False
        txtRetroactivoAnosAnteriores.Enabled = False
        'Desactiva butões
        CmdGravar.Visible = False
    End Sub

#End Region

    ''' <summary>
    ''' DTOVencPLimpeza must be assigned before saving, because every path below reads or writes it.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim ValorPagarLimpeza As Double = 0
        Dim TemRetroactivoLimpeza As Boolean = False
        Dim ValorRetroactivoAnosAnteriores As Double = 0

        ' A box that is not numeric leaves the DTO's previous value unchanged instead of setting
        ' it to zero.
        If IsNumeric(txtHoras.Text) Then
            DTOVencPLimpeza.Numero_Horas = txtHoras.Text
        End If
        If IsNumeric(txtValorHora.Text) Then
            DTOVencPLimpeza.Valor_Hora = txtValorHora.Text
        End If
        If IsNumeric(txtTotal.Text) Then
            DTOVencPLimpeza.Valor_Total = txtTotal.Text
        End If
        If IsNumeric(txtRetroactivoAno.Text) Then
            DTOVencPLimpeza.Retroactivo_Ano = txtRetroactivoAno.Text
        End If
        If IsNumeric(txtRetroactivoAnosAnteriores.Text) Then
            DTOVencPLimpeza.Retroactivo_AnosAnteriores = txtRetroactivoAnosAnteriores.Text
        End If

        'O valor a pagar serão as horas * valor hora + o retroativo ano corrente
        ValorPagarLimpeza = InovarServices.GLOBAL_.UtilService.Arredonda((DTOVencPLimpeza.Valor_Total + DTOVencPLimpeza.Retroactivo_Ano), 2)

        ' The prior-years amount is passed separately; the flag is set only when it is above zero,
        ' so zero or negative gives False while the value is still sent.
        ValorRetroactivoAnosAnteriores = InovarServices.GLOBAL_.UtilService.Arredonda(DTOVencPLimpeza.Retroactivo_AnosAnteriores, 2)

        If ValorRetroactivoAnosAnteriores > 0 Then
            TemRetroactivoLimpeza = True
        End If
        ' The form is closed and disposed before the event, so handlers must use the event
        ' arguments rather than the form. The last two arguments are always 0.
        Me.Close()
        Me.Dispose()


        RaiseEvent AlterouDados(ValorPagarLimpeza, TemRetroactivoLimpeza, ValorRetroactivoAnosAnteriores, 0, 0)

    End Sub
    ''' <summary>
    ''' Non-numeric input counts as 0. Example: 8 hours × 5.5 gives 44, written over any total typed
    ''' by hand. Saving does not call this, so an edited total is kept unless Enter is pressed
    ''' again.
    ''' </summary>
    Private Sub CalculaTotal()
        Dim Horas As Double = 0
        Dim Valor_Hora As Double = 0
        'Valores predefinidos

        If IsNumeric(txtHoras.Text) Then
            Horas = txtHoras.Text
        End If
        If IsNumeric(txtValorHora.Text) Then
            Valor_Hora = txtValorHora.Text
        End If
        'Calcula o total 
        txtTotal.Text = InovarServices.GLOBAL_.UtilService.Arredonda(Horas * Valor_Hora, 2)
    End Sub

    Private Sub txtHoras_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHoras.EnterKeyDown
        CalculaTotal()
    End Sub
    Private Sub txtValorHora_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorHora.EnterKeyDown
        CalculaTotal()
    End Sub

End Class
