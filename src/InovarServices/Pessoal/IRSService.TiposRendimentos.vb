Namespace Global.InovarServices.Pessoal

    Partial Public Class IRSService

        ''' <summary>The IRS income categories of a staff member's pay (code and description) as the withholding tables of the year name them.</summary>
        Public Function GetListaTiposRendimentosIRS(Ano As Integer) As Dictionary(Of String, String)
            Return New Dictionary(Of String, String) From {
                {"A", "A - Rendimentos do trabalho dependente"},
                {"H", "H - Pensões"}}
        End Function

    End Class

End Namespace
