Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>A whole number in Portuguese words, as printed on the funds request and the guias: 0 gives "Zero", 1234 "Mil Duzentos e Trinta e Quatro".</summary>
        Public Function PorExtenso2(Numero As Long) As String
            If Numero = 0 Then Return "Zero"
            Dim Partes As New List(Of String)
            Dim Milhoes As Long = Numero \ 1000000, Milhares As Long = (Numero \ 1000) Mod 1000, Resto As Long = Numero Mod 1000
            If Milhoes > 0 Then Partes.Add(If(Milhoes = 1, "Um Milhão", Centenas(Milhoes) & " Milhões"))
            If Milhares > 0 Then Partes.Add(If(Milhares = 1, "Mil", Centenas(Milhares) & " Mil"))
            If Resto > 0 Then Partes.Add(Centenas(Resto))
            ' The last group takes "e" when it is under a hundred or a round hundred (e.g. "Mil e Cem").
            If Partes.Count > 1 AndAlso (Resto < 100 OrElse Resto Mod 100 = 0) AndAlso Resto > 0 Then
                Return String.Join(" ", Partes.Take(Partes.Count - 1)) & " e " & Partes.Last
            End If
            Return String.Join(" ", Partes)
        End Function

        Private Shared Function Centenas(N As Long) As String
            Dim Unidades() As String = {"", "Um", "Dois", "Três", "Quatro", "Cinco", "Seis", "Sete", "Oito", "Nove", "Dez", "Onze", "Doze", "Treze", "Catorze", "Quinze", "Dezasseis", "Dezassete", "Dezoito", "Dezanove"}
            Dim Dezenas() As String = {"", "", "Vinte", "Trinta", "Quarenta", "Cinquenta", "Sessenta", "Setenta", "Oitenta", "Noventa"}
            Dim Cents() As String = {"", "Cento", "Duzentos", "Trezentos", "Quatrocentos", "Quinhentos", "Seiscentos", "Setecentos", "Oitocentos", "Novecentos"}
            If N = 100 Then Return "Cem"
            Dim Palavras As New List(Of String)
            If N >= 100 Then Palavras.Add(Cents(N \ 100))
            Dim D As Long = N Mod 100
            If D >= 20 Then
                Palavras.Add(Dezenas(D \ 10) & If(D Mod 10 > 0, " e " & Unidades(D Mod 10), ""))
            ElseIf D > 0 Then
                Palavras.Add(Unidades(D))
            End If
            Return String.Join(" e ", Palavras)
        End Function

    End Class

End Namespace
