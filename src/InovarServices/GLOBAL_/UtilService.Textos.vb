Namespace Global.InovarServices.GLOBAL_

    Partial Public Class UtilService

        ''' <summary>A text without its accents (ç to c, ã to a ...), as the output files take it.</summary>
        Public Shared Function TiraAcentos(Texto As String) As String
            Dim d = If(Texto, "").Normalize(System.Text.NormalizationForm.FormD)
            Return New String(d.Where(Function(c) Globalization.CharUnicodeInfo.GetUnicodeCategory(c) <> Globalization.UnicodeCategory.NonSpacingMark).ToArray()).Normalize(System.Text.NormalizationForm.FormC)
        End Function

        ''' <summary>A value padded on the left with a character up to a length.</summary>
        Public Shared Function ColocaValoresParaPreencheString_Esquerda(Valor As String, Tamanho As Integer, Caracter As String) As String
            Return If(Valor, "").PadLeft(Tamanho, CChar(Caracter))
        End Function

        ''' <summary>The dictionary's entries ordered by their values (names in a combo).</summary>
        Public Shared Function SortDictionary(Of TChave)(Dict As Dictionary(Of TChave, String)) As Dictionary(Of TChave, String)
            Return Dict.OrderBy(Function(k) k.Value).ToDictionary(Function(k) k.Key, Function(k) k.Value)
        End Function

        ''' <summary>A grid cell's text as a number (comma or point as decimal separator; 0 when it is none).</summary>
        Public Function CDouble(Texto As String) As Double
            Dim v As Double
            Return If(Double.TryParse(Replace(If(Texto, ""), ",", "."), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, v), v, 0)
        End Function

        Public Function CInteger(Texto As String) As Integer
            Return CInt(Math.Truncate(CDouble(Texto)))
        End Function

        ''' <summary>The text's digits only (a beneficiary number typed with letters or separators).</summary>
        Public Shared Function RetiraLetrasDaString(Texto As String) As String
            Return New String(If(Texto, "").Where(Function(c) Char.IsDigit(c)).ToArray())
        End Function

        ''' <summary>A value padded on the right with a character up to a length.</summary>
        Public Shared Function ColocaValoresParaPreencheString_Direita(Valor As String, Tamanho As Integer, Caracter As String) As String
            Return If(Valor, "").PadRight(Tamanho, CChar(Caracter))
        End Function

    End Class

End Namespace
