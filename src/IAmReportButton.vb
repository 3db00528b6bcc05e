''' <summary>
''' Contract for a printable report with full and short names and an RGPD flag.
''' </summary>
Public Interface IAmReportButton
    ReadOnly Property NomeExtensoRelatorio As String
    ReadOnly Property NomeReduzidoRelatorio As String
    ReadOnly Property SensivelRGPD As Boolean

    Sub Print()
End Interface
