Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>True when the Pessoal database's server is SQL Server 2000 (its version text says so).</summary>
        Public Function CheckPessoalDataBaseSQL2000() As Boolean
            Return CStr(SQL.Q(SQL.BdItem.Pessoal, "SELECT @@VERSION").Rows(0)(0)).Contains("SQL Server 2000")
        End Function

        ''' <summary>The updater's version, as its file version.update beside the program holds it ("" when there is none).</summary>
        Public Function GetVersaoDoUpdater() As String
            Dim f = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "version.update")
            Return If(IO.File.Exists(f), IO.File.ReadAllText(f).Trim(), "")
        End Function

    End Class

End Namespace
