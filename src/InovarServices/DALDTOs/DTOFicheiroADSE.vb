Namespace Global.InovarServices.DALDTOs

    ''' <summary>A school's ADSE file of one payroll month: the header the file carries (service code, NIPC, name, DUC reference or State budget retention, sequence number) and its lines.</summary>
    Public Class DTOFicheiroADSE
        Public Property PK_FicheriroADSE As Integer
        Public Property Ano_Ficheiro As Integer
        Public Property Mes_Ficheiro As Integer
        Public Property Codigo_Servico As String = ""
        Public Property NIPC_Escola As String = ""
        Public Property Nome_Escola As String = ""
        Public Property Referencia_DUC As String = ""
        Public Property Retencao_OE As String = ""
        Public Property Numero_Ficheiro As Integer = 1
        Public Property FicheiroADSE_Valores As New List(Of DTOLinhaFicheiroADSE)
    End Class

End Namespace
