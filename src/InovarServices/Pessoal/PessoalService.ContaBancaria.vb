Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalService

        ''' <summary>The staff member's bank account as changed on a line of the bank file (JVencBanco).</summary>
        Public Sub ActualizaNIBFuncionario(IDFuncionario As Integer, NIB As String, LogUtilizador As String)
            ' Writes the Pessoal column NIB; the three public setters differ only in the column
            ' they pass.
            ActualizaContaFuncionario(IDFuncionario, "NIB", NIB)
        End Sub

        Public Sub ActualizaIBANFuncionario(IDFuncionario As Integer, IBAN As String, LogUtilizador As String)
            ActualizaContaFuncionario(IDFuncionario, "IBAN", IBAN)
        End Sub

        Public Sub ActualizaBICSWIFTFuncionario(IDFuncionario As Integer, BICSWIFT As String, LogUtilizador As String)
            ' The BIC/SWIFT code is stored in the column Codigo_SWIFT.
            ActualizaContaFuncionario(IDFuncionario, "Codigo_SWIFT", BICSWIFT)
        End Sub

        ''' <summary>
        ''' Coluna goes into the SQL text as it is, so the callers pass literal column names; only
        ''' the value is a parameter. One row changes, chosen by staff key.
        ''' </summary>
        Private Sub ActualizaContaFuncionario(IDFuncionario As Integer, Coluna As String, Valor As String)
            SQL.X(SQL.BdItem.Pessoal, "UPDATE Pessoal SET " & Coluna & " = @v WHERE PK_Pessoal = @p", SQL.Parameter("v", Valor), SQL.Parameter("p", IDFuncionario))
        End Sub

    End Class

End Namespace
