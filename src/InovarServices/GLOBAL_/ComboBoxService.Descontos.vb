Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class ComboBoxService

        ''' <summary>
        ''' The deductions with their entities, by abbreviation; with SoDoTipo only the insurers (screen
        ''' kind 1: type 6) or the unions (else: type 7), as JSegurosSindicatos saves them.
        ''' </summary>
        Public Function DaListaDescontos(TipoEcra As Integer, SoDoTipo As Boolean, MultiMoeda As Boolean, EscolaAngola As Boolean) As List(Of DTODescontos)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM Descontos WHERE @so = 0 OR Tipo = @tipo ORDER BY Desconto", SQL.Parameter("so", SoDoTipo), SQL.Parameter("tipo", If(TipoEcra = 1, 6, 7))) _
                .Rows.Cast(Of DataRow).Select(AddressOf Pessoal.DescontosService.DescontoDe).ToList()
        End Function

    End Class

End Namespace
