' Computes the Natal subsidy figures for the form, reading base pay, other income and the
' reduction rate from text boxes and writing the results back into them. The "VB" path
' recalculates the rate from base plus other income for anoVencimento and mesVencimento, so those
' properties must be set before the call. The "T" path reuses whatever rate is already in the box.
Imports InovarServices.Pessoal

Partial Public Class JSubsidioFerias_Natal_Apos2022
    Inherits InovarMais.Core.Web.FormBase

    Public Event AlterouDadosFerias As AlterouDadosFeriasEventHandler

    Public Event AlterouDadosNatal As AlterouDadosNatalEventHandler

    Public Event AlteracoesObrigatoriasFacultativas As AlteracoesObrigatoriasFacultativasEventHandler
    Public Event AlteracoesObrigatoriasFacultativasR As AlteracoesObrigatoriasFacultativasREventHandler
    Public Event AlteracoesObrigatoriasFacultativasRApos2019 As AlteracoesObrigatoriasFacultativasRApos2019EventHandler


    ''' <summary>
    ''' Browsable(False) keeps these properties out of the designer's property grid.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property DTO_VencSFN As InovarServices.DALDTOs.DTOVencSFN
    <System.ComponentModel.Browsable(False)>
    Public Property PDocente As Boolean

    <System.ComponentModel.Browsable(False)>
    Public Property PVencBase As Double
    <System.ComponentModel.Browsable(False)>
    Public Property AplicouTaxa As Boolean
    <System.ComponentModel.Browsable(False)>
    Public Property anoVencimento As Integer
    <System.ComponentModel.Browsable(False)>
    Public Property mesVencimento As Integer

    Private Sub CalculaValorNatalDuodecimos(ByVal Tipo As String)

        Dim Vvb As Double = 0
        Dim Vxr As Double = 0
        Dim Vd As Double = 0
        Dim Val As Double = 0

        Dim ORem As Double = 0
        ' Non-numeric text leaves the value at 0, so an empty box counts as no other income.
        If IsNumeric(txtOutrosRendimentosNatal.Text) Then
            ORem = CDbl(txtOutrosRendimentosNatal.Text)
        End If

        If IsNumeric(txtVencBaseNatal2013.Text) Then
            Vvb = CDbl(txtVencBaseNatal2013.Text)
        End If
        If IsNumeric(txtTaxaReducaoNatal.Text) Then
            Vxr = CDbl(txtTaxaReducaoNatal.Text)
        End If

        Select Case Tipo
            Case "VB"
                If _NaoTemDescontosParaTaxa Then 'Temos de ver se existe ainda algum desconto ainda para efetuar a taxa
                    Vxr = 0
                Else
                    Vxr = sUtilVenc.CalculaValorPercentagemReducaoSalarial(Vvb + ORem, anoVencimento, mesVencimento)
                End If
                Vd = sUtilVenc.AplicaTaxaAValor(Vvb, Vxr)
                ' _AguardaApos overrides the computed result: the rate becomes zero and the full
                ' base is kept.
                If _AguardaApos Then
                    Vxr = 0
                    Vd = Vvb
                End If
                ' Writing the rate back lets a later "T" call read and reuse it.
                txtTaxaReducaoNatal.Text = Vxr

            Case "T"
                ' The rate applies to base plus other income here, whereas the "VB" path reduces
                ' the base alone.
                Vd = sUtilVenc.AplicaTaxaAValor(Vvb + ORem, Vxr)

        End Select

        Val = Math.Round((Vd / 12 / 2), 2)
        Val = Vvb

        txtTotal_N2013.Text = Val

    End Sub

End Class
