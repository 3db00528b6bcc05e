Namespace Global.InovarServices.DALDTOs

    ''' <summary>A payroll sheet of a month and funding source (FolhasVencimentos): number, description, value, payment date, whether it is an employer's sheet, and its rubrics.</summary>
    Public Class DTOFolhaVencimentosDescricao
        Public Property PK_FolhaVencDescricao As Integer
        Public Property Numero_Folha As Integer
        Public Property Descricao_Folha As String = ""
        Public Property Valor_Folha As Double
        Public Property Data_Pagamento As String = ""
        Public Property EntidadePatronal_SS As Boolean
        Public Property EntidadePatronal_CGA As Boolean
        Public Property EntidadePatronal_ADSE As Boolean
        Public Property FolhaVencDescr_Rubricas As New List(Of DTOFolhaVencDescrRubricas)
        Public Property FK_Vinculo As Integer = -1
        Public Property _RegistoManual As Boolean
    End Class

End Namespace
