''' <summary>
''' Fills a grid with one row per overtime-pay detail record and shows the sum of their overtime
''' values. Each PopulateForm call replaces the held list and rows.
''' </summary>
Public Class JRetroativosHExtraIGEFEDetail

    Private _LDetail As List(Of InovarServices.DALDTOsPESSOAL.DTOIGEFEHExtraDetail) = New List(Of InovarServices.DALDTOsPESSOAL.DTOIGEFEHExtraDetail)

    Public Sub PopulateForm(ByVal Nome As String, ByVal LDetail As List(Of InovarServices.DALDTOsPESSOAL.DTOIGEFEHExtraDetail))
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Text = Nome

        _LDetail = LDetail

        Dim tot As Double = 0
        ' Clearing first keeps rows from an earlier call from piling up.
        DGDetail.Clear()
        For Each dto As InovarServices.DALDTOsPESSOAL.DTOIGEFEHExtraDetail In _LDetail
            DGDetail.Rows.Add(dto._Ano, Utils.DaNomeMes(dto._Mes, False), dto._Indice, dto._HorarioSemanal, dto._FF, dto._VencBase, dto._Coeficiente, dto._Classificacao, dto._ValorPago, dto._ValorCorreto, dto._ValorHorasExtras)
            ' Rounding waits until the end, e.g. 1.004 + 1.004 gives 2.008 and shows 2.01.
            tot = tot + dto._ValorHorasExtras
            ' Each row keeps its record for later lookup.
            DGDetail.LastRow.Tag = dto
        Next

        lblTotal.Text = Utils.FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(tot, 2))

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub
End Class
