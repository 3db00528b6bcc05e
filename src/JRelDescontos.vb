' Lists the staff discount values for one payroll period and one discount in a grid. The caller
' sets the year, month, ffVenc, idVinculo, idDesconto and nomeDesconto properties, then calls
' PopulateForm. PopulateForm titles the window from those properties and fills the grid through
' PreencheTabela, which queries the payroll service for the current school.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal

Public Class JRelDescontos
    Inherits InovarMais.Core.Web.FormBase
#Region "Variáveis"
    Private ServicoFolhas As New UtilVencimentosFolhas
    ''' <summary>
    ''' Hidden from the designer's property grid. Set these before PopulateForm, because both the
    ''' title and the query read them.
    ''' </summary>
    <Browsable(False)> Public Property anoVenc As Integer
    <Browsable(False)> Public Property mesVenc As Integer
    <Browsable(False)> Public Property ffVenc As Integer
    <Browsable(False)> Public Property idVinculo As Integer
    <Browsable(False)> Public Property idDesconto As Integer
    <Browsable(False)> Public Property nomeDesconto As String
#End Region

#Region "Procedimentos"

    Private Sub PreencheTabela()
        ' Cleared first, so repeated calls replace the rows instead of appending duplicates.
        DGDescontos.Clear()
        ' The result is passed on to the values query below, together with the period filters.
        Dim ExisteFolha As Boolean = ServicoFolhas.VerificaFolhaVencimentosUnicaAnoMes(UserHelper.IDDaEscola, anoVenc, mesVenc)
        Dim listaMov As List(Of InovarServices.DALDTOs.DTOVencimentoDesconto) = ServicoFolhas.DaValoresDescontosFolhaVencimentosComFuncionarios(UserHelper.IDDaEscola,
                                                                                                                                     anoVenc,
                                                                                                                                     mesVenc,
                                                                                                                                     ffVenc,
                                                                                                                                     idVinculo,
                                                                                                                                     ExisteFolha,
                                                                                                                                     idDesconto)
        For Each itemMov As InovarServices.DALDTOs.DTOVencimentoDesconto In listaMov
            ' Stays empty when the rate is zero, so that column shows a blank cell rather than a
            ' formatted zero.
            Dim taxaMesAnt As String = ""
            If itemMov.TaxaIRS_Vencimento <> 0 Then
                taxaMesAnt = FormatarTexto2CasaDecimais(itemMov.TaxaIRS_Vencimento)
            End If
            ' Values are given in the grid's column order.
            DGDescontos.Rows.Add(itemMov.FK_Vencimento, itemMov.Nome_Desconto, itemMov.Valor_Desconto, itemMov.TaxaIRS_Retroactivo, taxaMesAnt)
        Next

    End Sub

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        ' For example, nomeDesconto "irs" with ffVenc 1 yields "DESCONTOS PARA IRS (<month name> -
        ' <year> - FF 1)".
        Me.Text = "DESCONTOS PARA " & UCase(nomeDesconto) & " (" & DaNomeMes(mesVenc, False) & " - " & anoVenc & " - FF " & ffVenc & ")"
        PreencheTabela()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

End Class
