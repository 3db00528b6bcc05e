Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class DescontosService

        ''' <summary>The key of the social security deduction (type 12).</summary>
        Public Function DaIDDescontoSS() As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Desconto FROM Descontos WHERE Tipo = 12 ORDER BY PK_Desconto LIMIT 1", SQL.EmptyParam)
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

        ''' <summary>The key of the ADSE deduction a file line takes its number and rate from (type 33 when the table has one, else type 3).</summary>
        Public Function DaIDDescontoADSEF() As Integer
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Desconto FROM Descontos WHERE Tipo IN (3, 33) ORDER BY Tipo = 33 DESC, PK_Desconto LIMIT 1", SQL.EmptyParam)
            Return If(dt.Rows.Count = 0, 0, CInt(dt.Rows(0)(0)))
        End Function

    End Class

End Namespace
