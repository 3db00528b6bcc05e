' Fills a grid with one row per month of recalculated differences, then shows rounded totals of
' the three difference columns beneath it. The caller's flags decide whether the SubRef and
' overtime columns and their totals are visible.
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.GLOBAL_

Public Class JEditarRecalculaVencimentosFixo
    Inherits FormBase

#Region "Propriedades Privadas"


#End Region
#Region "Propriedades Públicas"

#End Region
#Region "Métodos Privados"


#End Region
#Region "Métodos Públicos"

    ''' <summary>
    ''' LdtoVencimentos must not be Nothing. Rows are appended without clearing the grid, while
    ''' totals cover only this call's list.
    ''' </summary>
    Public Sub PopulateForm(ByVal LdtoVencimentos As List(Of DTORecalculoVencimento_Mes), ByVal Titulo As String, MostraSubRef As Boolean, MostraHorasExt As Boolean)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Me.Text = Titulo

        Dim AcertoAbonoTotal As Double = 0
        Dim AcertoSubRefTotal As Double = 0
        Dim AcertoHorasExtrasTotal As Double = 0


        For Each dto As DTORecalculoVencimento_Mes In LdtoVencimentos

            DGAbonos.Rows.Add(New Object() {dto._NomeMes, dto._ValorDiferenca, dto._DiferencaSubRef, dto._DiferencaHorasExtras})
            ' Tag keeps each source item on its row.
            DGAbonos.LastRow.Tag = dto
            AcertoAbonoTotal += dto._ValorDiferenca
            AcertoSubRefTotal += dto._DiferencaSubRef
            AcertoHorasExtrasTotal += dto._DiferencaHorasExtras
        Next

        ' Sums build up unrounded and are passed to Arredonda only once, with 2.
        lbTotalAbonos.Text = UtilService.Arredonda(AcertoAbonoTotal, 2)

        lbTotalSR.Text = UtilService.Arredonda(AcertoSubRefTotal, 2)

        lbTotalHorasExtras.Text = UtilService.Arredonda(AcertoHorasExtrasTotal, 2)

        ' Each flag hides a column and its total together, but the sum is still computed.
        dgtAcertoSR.Visible = MostraSubRef
        lbTotalSR.Visible = MostraSubRef

        dgtHorasExtras.Visible = MostraHorasExt
        lbTotalHorasExtras.Visible = MostraHorasExt

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub




#End Region

End Class
