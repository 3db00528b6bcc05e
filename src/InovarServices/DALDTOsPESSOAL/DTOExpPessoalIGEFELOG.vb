Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>An IGEFE staff export saved or sent: when, by whom, IGEFE's answer, the zip and the staff it carried.</summary>
    Public Class DTOExpPessoalIGEFELOG
        Public Property PK_ExpPessoalIGEFELOG As Integer
        Public Property Data As String = ""
        Public Property Versao_Software As String = ""
        Public Property Utilizador_Programa As String = ""
        Public Property Endereco_IP As String = ""
        ''' <summary>
        ''' Sending and success are separate flags; _RelatorioErrosEnvio keeps the text and
        ''' Erros_PDF the bytes.
        ''' </summary>
        Public Property _EnviouFicheiro As Boolean
        Public Property _FicheiroEnviadoComSucesso As Boolean
        Public Property _RelatorioErrosEnvio As String = ""
        Public Property Erros_PDF As Byte()
        Public Property Ficheiro_ZIP As Byte()
        Public Property Nome_FicheiroZIP As String = ""
        ''' <summary>
        ''' The list is created with each new log, so it starts empty rather than Nothing.
        ''' </summary>
        Public Property _PessoalEnviado As New List(Of DTOExpPIGEFELogPessoalEnviado)
        Public ReadOnly Property Tem_FicheiroZIP As Boolean
            Get
                ' AndAlso avoids reading Length on Nothing; a missing or zero-length zip gives
                ' False.
                Return Ficheiro_ZIP IsNot Nothing AndAlso Ficheiro_ZIP.Length > 0
            End Get
        End Property
    End Class

End Namespace
