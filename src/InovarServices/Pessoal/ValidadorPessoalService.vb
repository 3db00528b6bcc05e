Namespace Global.InovarServices.Pessoal

    ''' <summary>The checks the staff validator and the identification tab run on staff data.</summary>
    Partial Public Class ValidadorPessoalService

        ''' <summary>
        ''' An identity-card (BI) number: 7 or 8 digits, optionally followed by its check digit, which must then
        ''' make the weighted sum (9 down to 1) a multiple of 11 (a check digit of 10 is written 0).
        ''' </summary>
        Public Function VerificarSeBIValidoECalculaDigito(Numero As String) As Boolean
            Dim n = Replace(Trim(Numero), " ", "")
            If n.Length < 7 OrElse n.Length > 9 OrElse Not n.All(AddressOf Char.IsDigit) Then Return False
            If n.Length < 9 Then Return True
            Dim soma = 0
            For i = 0 To 7
                soma += (AscW(n(i)) - 48) * (9 - i)
            Next
            Dim digito = (11 - soma Mod 11) Mod 11
            Return If(digito = 10, 0, digito) = AscW(n(8)) - 48
        End Function

        ''' <summary>
        ''' A citizen-card (CC) number: the whole document number (8 digits, check digit, 2 letters, version digit),
        ''' whose characters (letters A=10 .. Z=35) pass the card's mod-10 check, every second one from the right
        ''' doubled; or the civil number alone, checked as an identity-card number.
        ''' </summary>
        Public Function ValidaCC(Numero As String) As Boolean
            Dim n = Replace(Trim(Numero), " ", "").ToUpperInvariant()
            If n.All(AddressOf Char.IsDigit) Then Return VerificarSeBIValidoECalculaDigito(n)
            If n.Length <> 12 Then Return False
            Dim soma = 0
            For i = 0 To 11
                Dim c = n(11 - i)
                Dim v As Integer
                If Char.IsDigit(c) Then
                    v = AscW(c) - 48
                ElseIf c >= "A"c AndAlso c <= "Z"c AndAlso (i = 1 OrElse i = 2) Then
                    v = AscW(c) - 55
                Else
                    Return False
                End If
                If i Mod 2 = 1 Then
                    v *= 2
                    If v > 9 Then v -= 9
                End If
                soma += v
            Next
            Return soma Mod 10 = 0
        End Function

    End Class

End Namespace
