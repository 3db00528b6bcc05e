' Fills two grids with service-time detail records, writing one row per record and tagging each
' row with the record it came from. PopulateForm handles both lists the same way, so the two grids
' share one column layout.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports System.Collections.Generic

Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions

Public Class JRecupCongDetail

    Public Sub PopulateForm(ByVal LP1 As List(Of InovarServices.DALDTOsPESSOAL.DTOTempoServicoCongDetalhe), ByVal LP2 As List(Of InovarServices.DALDTOsPESSOAL.DTOTempoServicoCongDetalhe))

        Me.Cursor = Cursors.WaitCursor


        ' Clearing first makes each call replace the grid's rows instead of adding to them; an
        ' empty list leaves the grid empty.
        Me.DGP1.Clear()
        '  Pre-Existent registos 
        Dim DTO As InovarServices.DALDTOsPESSOAL.DTOTempoServicoCongDetalhe
        For Each DTO In LP1
            Me.DGP1.Rows.Add(DTO._AnoLetivo,
                             DTO._Escola,
                             DTO._Inicio.Date.To_ddmmyyyy_ZeroPadded,
                             DTO._Termo,
                             DTO._HorarioSemanal,
                             DTO._HorarioCompleto,
                             DTO._Antiguidade,
                             DTO._DecorridoInicial,
                             DTO._DecorridoCalculado,
                             DTO._Progressao,
                             DTO._CalculoFinal)
            ' The tag keeps the record behind the row so it can be read back from the row later.
            Me.DGP1.LastRow.Tag = DTO
        Next

        Me.DGP2.Clear()
        '  Pre-Existent registos 
        For Each DTO In LP2
            ' Uses the same column order as the first grid.
            Me.DGP2.Rows.Add(DTO._AnoLetivo,
                             DTO._Escola,
                             DTO._Inicio.Date.To_ddmmyyyy_ZeroPadded,
                             DTO._Termo,
                             DTO._HorarioSemanal,
                             DTO._HorarioCompleto,
                             DTO._Antiguidade,
                             DTO._DecorridoInicial,
                             DTO._DecorridoCalculado,
                             DTO._Progressao,
                             DTO._CalculoFinal)
            Me.DGP2.LastRow.Tag = DTO
        Next
      
        ' Puts back the cursor that was set to wait at the start of the method.
        Me.Cursor = Cursors.Default

    End Sub

End Class
