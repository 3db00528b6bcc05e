' Works out holiday and Christmas subsidy figures from the form's text boxes and writes the
' results back to its text boxes and a label. PreenchelbVencBaseFerias turns days worked into a
' count capped at 22, with the yearly day count chosen by anoVencimento, so that property must be
' set first. CalculaValorNatalDuodecimos settles a rate and a reduced base, then shows a twelfth
' of that base.
Imports InovarServices.DALDTOs


Partial Public Class JSubsidioFerias_Natal
    Inherits InovarMais.Core.Web.FormBase

    'Variaveis partilhadas


#Region "EVENTOS"
    Public Event AlterouDadosFerias As AlterouDadosFeriasEventHandler
    Public Event AlterouDadosNatal As AlterouDadosNatalEventHandler
    Public Event AlteracoesObrigatoriasFacultativas As AlteracoesObrigatoriasFacultativasEventHandler
    Public Event AlteracoesObrigatoriasFacultativasR As AlteracoesObrigatoriasFacultativasREventHandler

#End Region

#Region "Propriedades Publicas"
    ''' <summary>
    ''' Browsable(False) keeps these properties out of the designer's property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property DTO_VencSFN As DTOVencSFN

    <System.ComponentModel.Browsable(False)> _
    Public Property PDocente As Boolean

    <System.ComponentModel.Browsable(False)> _
    Public Property PVencBase As Double

    <System.ComponentModel.Browsable(False)> _
    Public Property AplicouTaxa As Boolean

    <System.ComponentModel.Browsable(False)> _
    Public Property anoVencimento() As Integer

    <System.ComponentModel.Browsable(False)> _
    Public Property mesVencimento() As Integer
#End Region

    Private Sub PreenchelbVencBaseFerias()
        Dim diastrabalho As Double = 0
        ' Empty or non-numeric input leaves zero days, which gives a count of 0.
        If IsNumeric(txtNumDias_F2.Text) Then
            diastrabalho = txtNumDias_F2.Text
        End If
        Dim diasporano As Integer = 25 ' dias de ferias
        If _anoVencimento >= 2014 Then
            diasporano = 22 '20 dias + 2 dias de tolerancia
        End If
        ' For example, 180 days in 2014 gives 180*22/365 = 10.85, rounded up to 11.
        Dim avos As Integer = CInt(Math.Ceiling((diastrabalho * diasporano) / 365))
        ' The cap also applies before 2014: 365 days gives 25, which becomes 22.
        If avos > 22 Then
            avos = 22
        End If
        lbVencBaseFerias.Text = avos & " X (1.365 X ("
    End Sub

    Private Sub CalculaValorNatalDuodecimos(Tipo As String)
        Dim vencbase As Double = 0
        Dim taxa As Double = 0
        Dim subbase As Double = 0
        Dim total As Double = 0
        Dim orendimentos As Double = 0

        ' Any box that is not numeric counts as zero.
        If IsNumeric(txtOutrosRendimentosNatal.Text) Then
            orendimentos = txtOutrosRendimentosNatal.Text
        End If
        If IsNumeric(txtVencBaseNatal2013.Text) Then
            vencbase = txtVencBaseNatal2013.Text
        End If
        If IsNumeric(txtTaxaReducaoNatal.Text) Then
            taxa = txtTaxaReducaoNatal.Text
        End If
        If IsNumeric(txtSubBaseNatal2.Text) Then
            subbase = txtSubBaseNatal2.Text
        End If
        'Calcula valor natal / 12
        Select Case Tipo
            Case "VB" 'vem do vencimento base
                If _NaoTemDescontosParaTaxa = True Then
                    taxa = 0
                Else
                    ' The rate depends on base plus other income, but it is applied to the base
                    ' alone.
                    taxa = sUtilVenc.CalculaValorPercentagemReducaoSalarial(vencbase + orendimentos, anoVencimento, mesVencimento)
                End If
                subbase = sUtilVenc.AplicaTaxaAValor(vencbase, taxa)
                ' This flag overrides any computed rate and leaves the base unreduced.
                If _AguardaApos = True Then
                    taxa = 0
                    subbase = vencbase
                End If
                txtTaxaReducaoNatal.Text = taxa
                txtSubBaseNatal2.Text = subbase
            ' A hand-typed rate is applied to the base alone, as in the VB path.
            Case "T" 'Vem da taxa (alterada a mão)
                subbase = sUtilVenc.AplicaTaxaAValor(vencbase, taxa)
                txtSubBaseNatal2.Text = subbase
        End Select

        ' Any other Tipo skips both branches and uses the base exactly as typed. A base of 1000
        ' gives 83.33; Math.Round rounds midpoints to even.
        total = Math.Round(subbase / 12, 2)
        txtTotal_N2013.Text = total

    End Sub

End Class
