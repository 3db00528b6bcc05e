' Edits the night-work pay entry held in a DTOVencTrabalhoNocturno and reports the resulting
' amounts to the caller. The caller sets DTOVencTNoct, vencBase and hCompleto, then calls
' PopulateForm, and may call BloqueiaDados for read-only display. Pressing Enter in the hours or
' full-schedule box recomputes the night-work total from vencBase. Saving copies the numeric
' fields back into the shared DTO, closes the form and raises AlterouDados with the computed
' amounts.
Imports InovarServices
Imports Gizmox.WebGUI.Forms

Public Class JTrabalhoNoct

#Region "Loading Form"

#Region "Form Code"
    Private ServicoUtilVenc As New InovarServices.Pessoal.UtilVencimentosService

#End Region

    ''' <summary>
    ''' hCompleto must be set before this runs, because it seeds the full-schedule box. A stored
    ''' nonzero Horario_Completo then replaces that default, and with no DTO only the default is
    ''' shown.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        ' Criar Validadores
        Me.txtHoras.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtHCompleto.Validator = Utils.PositiveInteger
        Me.txtValorRetroactivo.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtTotalHorario.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtValorRetroactivoR.Validator = Utils.PositiveAndNegativeDecimal_V2

        ' Textos Fixos
        Me.txtHCompleto.Text = _hCompleto

        ' Textos Variáveis
        If Not (Me.DTOVencTNoct Is Nothing) Then
            Me.txtHoras.Text = Me.DTOVencTNoct.Numero_Horas
            If Me.DTOVencTNoct.Horario_Completo <> 0 Then Me.txtHCompleto.Text = Me.DTOVencTNoct.Horario_Completo
            Me.txtTotalHorario.Text = Me.DTOVencTNoct.ValorTotal_Horario
            Me.txtValorRetroactivo.Text = Me.DTOVencTNoct.Valor_Retroactivo
            Me.txtValorRetroactivoR.Text = Me.DTOVencTNoct.Valor_RetroactivoR
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Disables every input and hides the save button, so the DTO values can be viewed but not
    ''' changed through this form.
    ''' </summary>
    Public Sub BloqueiaDados()
        Me.txtHoras.Enabled = False
        Me.txtHCompleto.Enabled = False
        Me.txtValorRetroactivo.Enabled = False
        Me.txtTotalHorario.Enabled = False
        Me.txtValorRetroactivoR.Enabled = False
        Me.CmdGravar.Visible = False
    End Sub

#End Region

#Region "Form Events"

#Region "Form Delegates"
    ''' <summary>
    ''' CmdGravar_Click raises this after the form is closed and disposed, and always passes zero
    ''' for the last two arguments.
    ''' </summary>
    Public Event AlterouDados(ByVal ValorAbono As Double, ByVal TemRetroactivo As Boolean, ByVal ValorRetroactivo As Double, ByVal ValorMultiMoeda As Double, ByVal RetroativoMultiMoeda As Double)
#End Region

#Region "Form Code"
    Private _DTOVencTNoct As InovarServices.DALDTOs.DTOVencTrabalhoNocturno

    <System.ComponentModel.Browsable(False)> _
    Public Property DTOVencTNoct() As InovarServices.DALDTOs.DTOVencTrabalhoNocturno
        Get
            Return Me._DTOVencTNoct
        End Get
        Set(value As InovarServices.DALDTOs.DTOVencTrabalhoNocturno)
            Me._DTOVencTNoct = value
        End Set
    End Property

    ''' <summary>
    ''' Read only by CalculaValorTotalHorario, where multiplying by 12 and dividing by 52 turns it
    ''' into a weekly amount.
    ''' </summary>
    Private _vencBase As Double
    <System.ComponentModel.Browsable(False)> _
    Public Property vencBase() As Double
        Get
            Return Me._vencBase
        End Get
        Set(value As Double)
            Me._vencBase = value
        End Set
    End Property

    ''' <summary>
    ''' Serve para colocar o número de horas de trabalho de um horário completo
    ''' </summary>
    ''' <remarks></remarks>
    Private _hCompleto As Double
    <System.ComponentModel.Browsable(False)> _
    Public Property hCompleto() As Double
        Get
            Return Me._hCompleto
        End Get
        Set(value As Double)
            Me._hCompleto = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Requires DTOVencTNoct to be set. A blank or non-numeric box leaves the matching DTO field at
    ''' its previous value rather than zeroing it.
    ''' </summary>
    Private Sub CmdGravar_Click(sender As Object, e As System.EventArgs) Handles CmdGravar.Click
        Dim ValorAbono As Double = 0
        Dim ValorRetroactivo As Double = 0
        Dim TemRetroactivo As Boolean = False

        Dim RetroactivoMultiMoeda As Double = 0
        Dim ValorMultiMoeda As Double = 0

#Region "Variáveis Transporte"
        If IsNumeric(Me.txtHoras.Text) Then Me.DTOVencTNoct.Numero_Horas = Me.txtHoras.Text
        If IsNumeric(Me.txtHCompleto.Text) Then Me.DTOVencTNoct.Horario_Completo = Me.txtHCompleto.Text
        If IsNumeric(Me.txtTotalHorario.Text) Then Me.DTOVencTNoct.ValorTotal_Horario = Me.txtTotalHorario.Text
        If IsNumeric(Me.txtValorRetroactivo.Text) Then Me.DTOVencTNoct.Valor_Retroactivo = Me.txtValorRetroactivo.Text
        If IsNumeric(Me.txtValorRetroactivoR.Text) Then Me.DTOVencTNoct.Valor_RetroactivoR = Me.txtValorRetroactivoR.Text
#End Region

#Region "Cálculos"
        ' For example, a total of 14.42 plus a retroactive value of 3.10 gives an abono of 17.52.
        ValorAbono = InovarServices.GLOBAL_.UtilService.Arredonda(Me.DTOVencTNoct.ValorTotal_Horario + Me.DTOVencTNoct.Valor_Retroactivo, 2)
        RetroactivoMultiMoeda = Me.DTOVencTNoct.Valor_RetroactivoR
        ' Only a strictly positive RetroactivoR counts, so zero or a negative value reports no
        ' retroactive amount.
        TemRetroactivo = (Me.DTOVencTNoct.Valor_RetroactivoR > 0)
#End Region


#Region "Dispose"
        ' The amounts are already held in local variables, so the event below raises them without
        ' reading the disposed form's controls.
        Me.Close()
        Me.Dispose()
#End Region

#Region "Trigger Event to Update Contabilidade"
        RaiseEvent AlterouDados(ValorAbono, TemRetroactivo, RetroactivoMultiMoeda, 0, 0)
#End Region
    End Sub

    Private Sub CalculaValorTotalHorario()
        Me.Cursor = Cursors.WaitCursor
        ' Double, so decimal hours typed in are kept as entered in the calculation.
        Dim Horas As Double = 0
        Dim HorasCompleto As Integer = 0
        Dim valorHoras As Double = 0

#Region "VALIDACAO"
        If Trim(Me.txtHoras.Text) <> "" Then
            If IsNumeric(Me.txtHoras.Text) Then Horas = Me.txtHoras.Text
        End If

        If Trim(Me.txtHCompleto.Text) <> "" Then
            If IsNumeric(Me.txtHCompleto.Text) Then HorasCompleto = Me.txtHCompleto.Text
        End If
#End Region

#Region "CALCULO"
        ' Both the hCompleto default and the box value must be nonzero. The box value is the
        ' divisor, so a zero there would make the divisor zero. When either is zero, the total is
        ' written as 0.
        If _hCompleto <> 0 AndAlso HorasCompleto <> 0 Then
            'Atualizado a 01/06/2012 // 0.25 = 25%
            valorHoras = InovarServices.GLOBAL_.UtilService.Arredonda((_vencBase * 12) / (52 * HorasCompleto) * 0.25 * Horas, 2)
        End If

        ' This overwrites any hand-typed total. It is recomputed only on Enter in the hours boxes,
        ' not when vencBase changes.
        Me.txtTotalHorario.Text = valorHoras
#End Region
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "Form KeyDown"
    ''' <summary>
    ''' Enter in either hours box recomputes the total, so both inputs feed the same calculation.
    ''' </summary>
    Private Sub txtHoras_EnterKeyDown(objSender As System.Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHoras.EnterKeyDown
        CalculaValorTotalHorario()
    End Sub
    Private Sub txtHCompleto_EnterKeyDown(objSender As System.Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtHCompleto.EnterKeyDown
        CalculaValorTotalHorario()
    End Sub
#End Region
End Class
