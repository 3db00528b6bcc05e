Imports InovarMais.Core

Namespace Global.InovarServices.EXP_Pessoal_IGEFE

    ''' <summary>The checks made before the IGEFE export: what the month's files need of each staff member.</summary>
    Public Class ValidadorIGEFEService

        Public Class DTOValidadorIGEFE
            Public Property _TipoErro As String = ""
            Public Property _Proceso As Integer
            Public Property _Nome As String = ""
            Public Property _DescricaoErro As String = ""
        End Class

        ''' <summary>Each staff member to export in the month missing a NIF (or with one not of 9 digits), a Social Security/CGA number or an IBAN.</summary>
        Public Function ValidateDadosIGEFE(Ano As Integer, Mes As Integer) As List(Of DTOValidadorIGEFE)
            Dim l As New List(Of DTOValidadorIGEFE)
            For Each r As DataRow In LocalServiceAgent.AgregadorExportacaoPessoalIgefe.Pessoal(New Date(Ano, Mes, 1).AddMonths(-1)).Rows
                Dim p = CInt(If(IsDBNull(r("Numproc")), 0, r("Numproc")))
                Dim nome = r("Nome").ToString
                Dim nif = If(IsDBNull(r("NumContribuinte")), "", r("NumContribuinte").ToString.Trim)
                If nif.Length <> 9 OrElse Not nif.All(AddressOf Char.IsDigit) Then l.Add(New DTOValidadorIGEFE With {._TipoErro = "Pessoal", ._Proceso = p, ._Nome = nome, ._DescricaoErro = "NIF em falta ou inválido"})
                If IsDBNull(r("NumeroSS_DescontaCGA")) OrElse r("NumeroSS_DescontaCGA").ToString.Trim = "" Then l.Add(New DTOValidadorIGEFE With {._TipoErro = "Pessoal", ._Proceso = p, ._Nome = nome, ._DescricaoErro = "Número de Segurança Social / CGA em falta"})
                If IsDBNull(r("IBAN")) OrElse r("IBAN").ToString.Trim = "" Then l.Add(New DTOValidadorIGEFE With {._TipoErro = "Vencimentos", ._Proceso = p, ._Nome = nome, ._DescricaoErro = "IBAN em falta"})
            Next
            Return l
        End Function

    End Class

End Namespace
