Namespace Global.InovarServices.DALDTOs

    ''' <summary>A log row of a file sent or generated for an outside body (MISI, IGEFE, the municipality's SIGA): when, by whom, the result and the files.</summary>
    Public Class DTOExpPessoalMISILOG
        Public Property PK_ExpPessoalMISILOG As Integer
        Public Property Data_Envio As String = ""
        Public Property Versao_Software As String = ""
        Public Property Enviou_Ficheiro As Boolean
        Public Property Envio_Sucesso As Boolean
        Public Property Relatorio_Envio As String = ""
        Public Property Erros_PDF As Byte()
        Public Property Ficheiro_ZIP As Byte()
        Public Property Nome_FicheiroZIP As String = ""
        Public Property Utilizador_Programa As String = ""
        Public Property Endereco_IP As String = ""
        Public Property _ResultadoExportacaoIGEFE As String = ""
        Public Property _FicheiroIGEFE As Byte()
        Public Property _NomeFicheiroIGEFE As String = ""
        Public ReadOnly Property Tem_ErrosPDF As Boolean
            Get
                Return Erros_PDF IsNot Nothing AndAlso Erros_PDF.Length > 0
            End Get
        End Property
        Public ReadOnly Property Tem_FicheiroZIP As Boolean
            Get
                Return Ficheiro_ZIP IsNot Nothing AndAlso Ficheiro_ZIP.Length > 0
            End Get
        End Property
    End Class

End Namespace
