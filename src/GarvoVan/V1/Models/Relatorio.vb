Namespace Global.GarvoVan.V1.Models

    ''' <summary>A report button of a report bar as the report list shows it: short and long name, the button that prints it, its type, and whether it shows personal data.</summary>
    Public Class Relatorio
        Public ReadOnly Property NomeReduzido As String
        Public ReadOnly Property NomeExtenso As String
        Public ReadOnly Property Botao As Pessoal.IAmReportButton
        Public ReadOnly Property Tipo As Type
        Public ReadOnly Property SensivelRGPD As Boolean

        Public Sub New(NomeReduzido As String, NomeExtenso As String, Botao As Pessoal.IAmReportButton, Tipo As Type, SensivelRGPD As Boolean)
            Me.NomeReduzido = NomeReduzido
            Me.NomeExtenso = NomeExtenso
            Me.Botao = Botao
            Me.Tipo = Tipo
            Me.SensivelRGPD = SensivelRGPD
        End Sub
    End Class

End Namespace
