''' <summary>
''' Holds one record as a flat set of read-write auto-properties, with no constructor, validation or
''' behaviour. A caller may set any subset; unset String properties stay Nothing and unset Integer
''' properties stay 0.
''' </summary>
Public Class ExportaPrimavera
    ''' <summary>
    ''' Only this property and the two after it are Integer; every other property is a String.
    ''' </summary>
    Public Property CDU_SIG_Linha As Integer
    Public Property CDU_SIG_EMPRESA As String
    ''' <summary>
    ''' Nothing limits this or the next value to a range, so a month of 0 or 13 is stored as given.
    ''' </summary>
    Public Property CDU_SIG_Ano As Integer
    Public Property CDU_SIG_mes As Integer
    Public Property CDU_SIG_CONTRIBUINTE As String
    Public Property CDU_SIG_FonteFinan As String
    Public Property CDU_SIG_DEPARTAMENTO As String
    Public Property CDU_SIG_DESIGNDEP As String
    Public Property CDU_SIG_CAPITULO As String
    Public Property CDU_SIG_DESIGCAP As String
    Public Property CDU_SIG_DIVISAO As String
    Public Property CDU_SIG_DESIGDIVISAO As String
    Public Property CDU_SIG_SUBDIVISAO As String
    Public Property CDU_SIG_DESIGSUBDIVISAO As String
    Public Property CDU_SIG_ACCAO As String
    Public Property CDU_SIG_DESIGNACAO As String
    Public Property CDU_SIG_ACTIVIDADE As String
    Public Property CDU_SIG_CENTROCUSTO As String
    Public Property CDU_SIG_ORCAMENTO As String
    Public Property CDU_SIG_NOME As String
    Public Property CDU_SIG_CONTRIBUINTEFUNCI As String
    Public Property CDU_SIG_NIBFUNCI As String
    Public Property CDU_SIG_POC As String
    Public Property CDU_SIG_CLASSECONOMICA As String
    Public Property CDU_SIG_GRUPO As String
    Public Property CDU_SIG_DESGABONODESCONTO As String
    Public Property CDU_SIG_NIFFORNECEDOR As String
    Public Property CDU_SIG_NOMEFORNECEDOR As String
    Public Property CDU_SIG_CODIGOABONODESC As String
    ''' <summary>
    ''' Kept as a String, so no numeric parsing, rounding or decimal-separator handling happens
    ''' here.
    ''' </summary>
    Public Property CDU_SIG_VALOR As String
    Public Property CDU_SIG_RECEITADESPESA As String
    Public Property CDU_SIG_ABONDESC As String
    ''' <summary>
    ''' The properties ending in ERP are independent auto-properties, so setting one never changes
    ''' the unsuffixed property with the same stem.
    ''' </summary>
    Public Property CDU_SIG_EMPRESAERP As String
    Public Property CDU_SIG_CLASSECONOMICAERP As String
    Public Property CDU_SIG_FONTEFINANERP As String
    Public Property CDU_SIG_CENTROCUSTOERP As String
    Public Property CDU_SIG_ACTIVIDADEERP As String
    Public Property CDU_SIG_FORNECEDORERP As String
    Public Property CDU_SIG_CONTATERCEIROERP As String
    Public Property CDU_SIG_MOEDA As String

End Class
