Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>Bank account numbers: the IBAN of a Portuguese NIB and a bank's SWIFT/BIC (table Bancos).</summary>
    Partial Public Class BancosService

        ''' <summary>
        ''' The Portuguese IBAN of a 21-digit NIB: "PT", the two ISO 7064 check digits (98 less the
        ''' remainder modulo 97 of the NIB followed by "PT00" as digits, 252900), then the NIB.
        ''' "" when the text is not 21 digits.
        ''' </summary>
        Public Function GetIBAN(nib As String) As String
            Dim n = New String(If(nib, "").Where(Function(c) Char.IsLetterOrDigit(c)).ToArray())
            If n.Length <> 21 OrElse Not n.All(Function(c) Char.IsDigit(c)) Then Return ""
            Dim resto = 0
            For Each c In n & "252900"
                resto = (resto * 10 + AscW(c) - 48) Mod 97
            Next
            Return "PT" & (98 - resto).ToString("00") & n
        End Function

        ''' <summary>
        ''' The SWIFT/BIC of the bank of a NIB or a Portuguese IBAN (its first four digits after the
        ''' "PTnn"), from the table Bancos; "" when the bank is not listed.
        ''' </summary>
        Public Function GetSwift(nibOuIban As String) As String
            Dim n = New String(If(nibOuIban, "").Where(Function(c) Char.IsLetterOrDigit(c)).ToArray()).ToUpper()
            If n.StartsWith("PT") Then n = n.Substring(Math.Min(4, n.Length))
            If n.Length < 4 Then Return ""
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Swift FROM Bancos WHERE CodigoBanco = @b", SQL.Parameter("b", n.Substring(0, 4)))
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)) Then Return ""
            Return CStr(dt.Rows(0)(0))
        End Function

    End Class

End Namespace
