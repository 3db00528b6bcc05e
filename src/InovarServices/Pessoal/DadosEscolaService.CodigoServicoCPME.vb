Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class DadosEscolaService

        ''' <summary>Saves the school's CPME service code (printed on the CPME slips).</summary>
        Public Sub GravaCodigoServicoCPME(IDEscola As Integer, CodigoServico As String, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Escola SET CodigoServicoCPME = @c WHERE PK_Escola = @e", SQL.Parameter("c", CodigoServico), SQL.Parameter("e", IDEscola))
        End Sub

    End Class

End Namespace
