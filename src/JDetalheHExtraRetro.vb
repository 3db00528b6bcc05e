''' <summary>
''' A detail window for one retroactive month of overtime: sixteen hour boxes in four groups (day
''' and night, current and earlier years), four back-pay amount boxes and a total. PopulateForm must
''' run before the window is used: it keeps the dto, the two hourly rates and eight coefficients,
''' fills the hour boxes, shows stored amounts or computes new ones, and then wires the change
''' handlers. Editing an hour recalculates all four amounts and the total, while editing an amount
''' only refreshes the total. Saving copies every box back into the same dto, calls its
''' CalculaTotais, closes the window and raises DadosAlterados with that dto.
''' </summary>
Public Class JDetalheHExtraRetro
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Save writes into this same object rather than a new one, so the caller's reference reflects
    ''' the edits even before the event is handled.
    ''' </summary>
    Private _dto As InovarServices.DALDTOs.DTOHExtraRetroativoMes = Nothing
    ''' <summary>
    ''' Rate applied to the L hour columns; _ValorHoraNL applies to the NL columns. When both are
    ''' zero, CalculaRetroativos does nothing.
    ''' </summary>
    Private _ValorHoraL As Double = 0
    Private _ValorHoraNL As Double = 0
    ''' <summary>
    ''' Each pair of coefficients belongs to one group (D, N, DR, NR): Coef1 multiplies the
    ''' first-tier hours and Coef2 the second-tier hours of that group.
    ''' </summary>
    Private _Coef1_D As Double = 0
    Private _Coef2_D As Double = 0
    Private _Coef1_N As Double = 0
    Private _Coef2_N As Double = 0
    Private _Coef1_DR As Double = 0
    Private _Coef2_DR As Double = 0
    Private _Coef1_NR As Double = 0
    Private _Coef2_NR As Double = 0

    ''' <summary>
    ''' Raised at the end of a save, after the window has been closed and disposed, carrying the
    ''' updated dto.
    ''' </summary>
    Public Event DadosAlterados(ByVal dto As InovarServices.DALDTOs.DTOHExtraRetroativoMes)

    Public Sub PopulateForm(ByVal dto As InovarServices.DALDTOs.DTOHExtraRetroativoMes, _
                            ByVal ValorHoraL As Double, ByVal ValorHoraNL As Double, _
                            ByVal Coef1_D As Double, ByVal Coef2_D As Double, _
                            ByVal Coef1_N As Double, ByVal Coef2_N As Double, _
                            ByVal Coef1_DR As Double, ByVal Coef2_DR As Double, _
                            ByVal Coef1_NR As Double, ByVal Coef2_NR As Double, _
                            ByVal JanelaBloqueada As Boolean)
        _dto = dto
        _ValorHoraL = ValorHoraL
        _ValorHoraNL = ValorHoraNL
        _Coef1_D = Coef1_D
        _Coef2_D = Coef2_D
        _Coef1_N = Coef1_N
        _Coef2_N = Coef2_N
        _Coef1_DR = Coef1_DR
        _Coef2_DR = Coef2_DR
        _Coef1_NR = Coef1_NR
        _Coef2_NR = Coef2_NR

        Me.Text = "DETALHE RETROATIVO - " & dto._NomeMesRetroativo & " " & dto._AnoRetroativo

        ' All twenty editable boxes, both hours and amounts, are listed so they share one
        ' validator and can be locked together further down. txtTotal is not in the list.
        Dim txts() As TextBoxComVirgula = New TextBoxComVirgula() {txtH1LD, txtH1NLD, txtH2LD, txtH2NLD, _
                                                                    txtH1LN, txtH1NLN, txtH2LN, txtH2NLN, _
                                                                    txtH1LDR, txtH1NLDR, txtH2LDR, txtH2NLDR, _
                                                                    txtH1LNR, txtH1NLNR, txtH2LNR, txtH2NLNR, _
                                                                    txtRetroD, txtRetroN, txtRetroDR, txtRetroNR}
        For Each txt As TextBoxComVirgula In txts
            txt.Validator = Utils.PositiveAndNegativeDecimal_V2()
        Next

        'Horas Diurnas Corrente
        txtH1LD.Text = dto._Horas1DL
        txtH1NLD.Text = dto._Horas1DNL
        txtH2LD.Text = dto._Horas2DL
        txtH2NLD.Text = dto._Horas2DNL
        'Horas Noturnas Corrente
        txtH1LN.Text = dto._Horas1NL
        txtH1NLN.Text = dto._Horas1NNL
        txtH2LN.Text = dto._Horas2NL
        txtH2NLN.Text = dto._Horas2NNL
        'Horas Diurnas Anos Anteriores
        txtH1LDR.Text = dto._Horas1DLR
        txtH1NLDR.Text = dto._Horas1DNLR
        txtH2LDR.Text = dto._Horas2DLR
        txtH2NLDR.Text = dto._Horas2DNLR
        'Horas Noturnas Anos Anteriores
        txtH1LNR.Text = dto._Horas1NLR
        txtH1NLNR.Text = dto._Horas1NNLR
        txtH2LNR.Text = dto._Horas2NLR
        txtH2NLNR.Text = dto._Horas2NNLR

        'A verificar se já existem valores retroativos calculados!
        If dto._PKVencHoraExtraRetroativo > 0 Then
            txtRetroD.Text = Utils.FormatarTexto2CasaDecimais(dto._RetroativoDiurnas)
            txtRetroN.Text = Utils.FormatarTexto2CasaDecimais(dto._RetroativoNoturnas)
            txtRetroDR.Text = Utils.FormatarTexto2CasaDecimais(dto._RetroativoDiurnasAA)
            txtRetroNR.Text = Utils.FormatarTexto2CasaDecimais(dto._RetroativoNoturnasAA)

            AtualizaTotal()
        Else
            CalculaRetroativos()
        End If

        ' The handlers are attached only after the boxes have been filled, so the Text assignments
        ' above do not fire a recalculation that would overwrite the stored amounts.
        For Each txt As TextBoxComVirgula In New TextBoxComVirgula() {txtH1LD, txtH1NLD, txtH2LD, txtH2NLD, _
                                                                       txtH1LN, txtH1NLN, txtH2LN, txtH2NLN, _
                                                                       txtH1LDR, txtH1NLDR, txtH2LDR, txtH2NLDR, _
                                                                       txtH1LNR, txtH1NLNR, txtH2LNR, txtH2NLNR}
            ' Any change to an hour box, or Enter pressed in it, rewrites all four amount boxes.
            ' This discards any amount typed there by hand.
            AddHandler txt.TextChanged, Sub() CalculaRetroativos()
            AddHandler txt.EnterKeyDown, Sub() CalculaRetroativos()
        Next
        For Each txt As TextBoxComVirgula In New TextBoxComVirgula() {txtRetroD, txtRetroN, txtRetroDR, txtRetroNR}
            ' When CalculaRetroativos sets the four amounts, each assignment fires this handler,
            ' so the total is refreshed several times during one recalculation.
            AddHandler txt.TextChanged, Sub() AtualizaTotal()
        Next

        ' Locking makes the twenty boxes read-only and hides the save button, so the dto can no
        ' longer be changed from this window.
        If JanelaBloqueada Then
            For Each txt As TextBoxComVirgula In txts
                txt.ReadOnly = True
            Next

            btnGravar.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each group's amount is rateL*Coef1*h1L + rateNL*Coef1*h1NL + rateL*Coef2*h2L +
    ''' rateNL*Coef2*h2NL, rounded to two places. For example, with rates 10 and 8, Coef1_D 1.5,
    ''' Coef2_D 1.75 and day hours 2, 1, 0, 4, the terms are 30 + 12 + 0 + 56, so the result is
    ''' 98.00. Text that is not numeric counts as zero hours.
    ''' </summary>
    Private Sub CalculaRetroativos()
        ' With both rates zero, the amount boxes and the total keep their current text. A first
        ' opening with no stored amounts therefore leaves them as initially set.
        If _ValorHoraL <> 0 OrElse _ValorHoraNL <> 0 Then
            Dim NumHorasD1L As Double = 0
            Dim NumHorasD1NL As Double = 0
            Dim NumHorasD2L As Double = 0
            Dim NumHorasD2NL As Double = 0
            'Diurnas
            If IsNumeric(txtH1LD.Text) Then NumHorasD1L = CDbl(txtH1LD.Text)
            If IsNumeric(txtH1NLD.Text) Then NumHorasD1NL = CDbl(txtH1NLD.Text)
            If IsNumeric(txtH2LD.Text) Then NumHorasD2L = CDbl(txtH2LD.Text)
            If IsNumeric(txtH2NLD.Text) Then NumHorasD2NL = CDbl(txtH2NLD.Text)
            Dim TotalD As Double = _ValorHoraL * _Coef1_D * NumHorasD1L + _ValorHoraNL * _Coef1_D * NumHorasD1NL + _
                                    _ValorHoraL * _Coef2_D * NumHorasD2L + _ValorHoraNL * _Coef2_D * NumHorasD2NL
            ' Each group is rounded before it is displayed, and the total is summed from those
            ' displayed values, so the total always matches the visible amounts.
            TotalD = InovarServices.GLOBAL_.UtilService.Arredonda(TotalD, 2)
            txtRetroD.Text = Utils.FormatarTexto2CasaDecimais(TotalD)

            Dim NumHorasN1L As Double = 0
            Dim NumHorasN1NL As Double = 0
            Dim NumHorasN2L As Double = 0
            Dim NumHorasN2NL As Double = 0
            'Noturnas
            If IsNumeric(txtH1LN.Text) Then NumHorasN1L = CDbl(txtH1LN.Text)
            If IsNumeric(txtH1NLN.Text) Then NumHorasN1NL = CDbl(txtH1NLN.Text)
            If IsNumeric(txtH2LN.Text) Then NumHorasN2L = CDbl(txtH2LN.Text)
            If IsNumeric(txtH2NLN.Text) Then NumHorasN2NL = CDbl(txtH2NLN.Text)
            Dim TotalN As Double = _ValorHoraL * _Coef1_N * NumHorasN1L + _ValorHoraNL * _Coef1_N * NumHorasN1NL + _
                                    _ValorHoraL * _Coef2_N * NumHorasN2L + _ValorHoraNL * _Coef2_N * NumHorasN2NL
            TotalN = InovarServices.GLOBAL_.UtilService.Arredonda(TotalN, 2)
            txtRetroN.Text = Utils.FormatarTexto2CasaDecimais(TotalN)

            Dim NumHorasDR1L As Double = 0
            Dim NumHorasDR1NL As Double = 0
            Dim NumHorasDR2L As Double = 0
            Dim NumHorasDR2NL As Double = 0
            'Diurnas
            If IsNumeric(txtH1LDR.Text) Then NumHorasDR1L = CDbl(txtH1LDR.Text)
            If IsNumeric(txtH1NLDR.Text) Then NumHorasDR1NL = CDbl(txtH1NLDR.Text)
            If IsNumeric(txtH2LDR.Text) Then NumHorasDR2L = CDbl(txtH2LDR.Text)
            If IsNumeric(txtH2NLDR.Text) Then NumHorasDR2NL = CDbl(txtH2NLDR.Text)
            Dim TotalDR As Double = _ValorHoraL * _Coef1_DR * NumHorasDR1L + _ValorHoraNL * _Coef1_DR * NumHorasDR1NL + _
                                    _ValorHoraL * _Coef2_DR * NumHorasDR2L + _ValorHoraNL * _Coef2_DR * NumHorasDR2NL
            TotalDR = InovarServices.GLOBAL_.UtilService.Arredonda(TotalDR, 2)
            txtRetroDR.Text = Utils.FormatarTexto2CasaDecimais(TotalDR)

            Dim NumHorasNR1L As Double = 0
            Dim NumHorasNR1NL As Double = 0
            Dim NumHorasNR2L As Double = 0
            Dim NumHorasNR2NL As Double = 0
            'Noturnas
            If IsNumeric(txtH1LNR.Text) Then NumHorasNR1L = CDbl(txtH1LNR.Text)
            If IsNumeric(txtH1NLNR.Text) Then NumHorasNR1NL = CDbl(txtH1NLNR.Text)
            If IsNumeric(txtH2LNR.Text) Then NumHorasNR2L = CDbl(txtH2LNR.Text)
            If IsNumeric(txtH2NLNR.Text) Then NumHorasNR2NL = CDbl(txtH2NLNR.Text)
            Dim TotalNR As Double = _ValorHoraL * _Coef1_NR * NumHorasNR1L + _ValorHoraNL * _Coef1_NR * NumHorasNR1NL + _
                                    _ValorHoraL * _Coef2_NR * NumHorasNR2L + _ValorHoraNL * _Coef2_NR * NumHorasNR2NL
            TotalNR = InovarServices.GLOBAL_.UtilService.Arredonda(TotalNR, 2)
            txtRetroNR.Text = Utils.FormatarTexto2CasaDecimais(TotalNR)

            AtualizaTotal()
        End If
    End Sub

    ''' <summary>
    ''' Adds the text of the four amount boxes, skipping any that is not numeric, and rounds the sum
    ''' to two places. Because it reads the boxes and not the computed doubles, it covers both
    ''' calculated and hand-typed amounts.
    ''' </summary>
    Private Sub AtualizaTotal()
        Dim Total As Double = 0

        If IsNumeric(txtRetroD.Text) Then Total += CDbl(txtRetroD.Text)
        If IsNumeric(txtRetroN.Text) Then Total += CDbl(txtRetroN.Text)
        If IsNumeric(txtRetroDR.Text) Then Total += CDbl(txtRetroDR.Text)
        If IsNumeric(txtRetroNR.Text) Then Total += CDbl(txtRetroNR.Text)

        txtTotal.Text = Utils.FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(Total, 2))
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' An hour box whose text is not numeric, including an empty one, sets the matching dto field
        ' to zero, as the recalculation does; a back-pay box with such text leaves its previous value.
        _dto._Horas1DL = If(IsNumeric(txtH1LD.Text), CDbl(txtH1LD.Text), 0)
        _dto._Horas1DNL = If(IsNumeric(txtH1NLD.Text), CDbl(txtH1NLD.Text), 0)
        _dto._Horas2DL = If(IsNumeric(txtH2LD.Text), CDbl(txtH2LD.Text), 0)
        _dto._Horas2DNL = If(IsNumeric(txtH2NLD.Text), CDbl(txtH2NLD.Text), 0)

        _dto._Horas1NL = If(IsNumeric(txtH1LN.Text), CDbl(txtH1LN.Text), 0)
        _dto._Horas1NNL = If(IsNumeric(txtH1NLN.Text), CDbl(txtH1NLN.Text), 0)
        _dto._Horas2NL = If(IsNumeric(txtH2LN.Text), CDbl(txtH2LN.Text), 0)
        _dto._Horas2NNL = If(IsNumeric(txtH2NLN.Text), CDbl(txtH2NLN.Text), 0)

        _dto._Horas1DLR = If(IsNumeric(txtH1LDR.Text), CDbl(txtH1LDR.Text), 0)
        _dto._Horas1DNLR = If(IsNumeric(txtH1NLDR.Text), CDbl(txtH1NLDR.Text), 0)
        _dto._Horas2DLR = If(IsNumeric(txtH2LDR.Text), CDbl(txtH2LDR.Text), 0)
        _dto._Horas2DNLR = If(IsNumeric(txtH2NLDR.Text), CDbl(txtH2NLDR.Text), 0)

        _dto._Horas1NLR = If(IsNumeric(txtH1LNR.Text), CDbl(txtH1LNR.Text), 0)
        _dto._Horas1NNLR = If(IsNumeric(txtH1NLNR.Text), CDbl(txtH1NLNR.Text), 0)
        _dto._Horas2NLR = If(IsNumeric(txtH2LNR.Text), CDbl(txtH2LNR.Text), 0)
        _dto._Horas2NNLR = If(IsNumeric(txtH2NLNR.Text), CDbl(txtH2NLNR.Text), 0)

        If IsNumeric(txtRetroD.Text) Then _dto._RetroativoDiurnas = CDbl(txtRetroD.Text)
        If IsNumeric(txtRetroN.Text) Then _dto._RetroativoNoturnas = CDbl(txtRetroN.Text)
        If IsNumeric(txtRetroDR.Text) Then _dto._RetroativoDiurnasAA = CDbl(txtRetroDR.Text)
        If IsNumeric(txtRetroNR.Text) Then _dto._RetroativoNoturnasAA = CDbl(txtRetroNR.Text)

        ' Called only after all sixteen hours and the four amounts have been written, so it works
        ' from the edited values.
        _dto.CalculaTotais()

        ' The event is raised after disposal, so handlers should read the passed dto and not this
        ' form's controls.
        Me.Close()
        Me.Dispose()

        RaiseEvent DadosAlterados(_dto)
    End Sub
End Class
