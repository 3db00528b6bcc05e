Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A SEPA file saved or sent to IGEFE: when, by whom, for which funding source, the answer and the zip.</summary>
    Public Class DTOExpIGEFESepaLOG
        Public Property _PKExpIGEFELog As Integer
        Public Property _DataEnvio As String = ""
        ''' <summary>
        ''' _DataRD is a Date, while _DataEnvio is text.
        ''' </summary>
        Public Property _DataRD As Date
        Public Property _DescricaoBancoEscola As String = ""
        Public Property _IBANEscola As String = ""
        Public Property _SWIFTEscola As String = ""
        Public Property _VersaoSoftware As String = ""
        ''' <summary>
        ''' Sending and success are separate flags, so a file can be recorded as sent but not
        ''' accepted.
        ''' </summary>
        Public Property _EnviouFicheiro As Boolean
        Public Property _EnviouFicheiroComSucesso As Boolean
        ''' <summary>
        ''' The error report is held as bytes, while the sending report is a String.
        ''' </summary>
        Public Property _RelatorioErros As Byte()
        Public Property _RelatorioEnvioFicheiro As String = ""
        ''' <summary>
        ''' The exported file bytes; may be Nothing or empty.
        ''' </summary>
        Public Property _FicheiroExportado As Byte()
        Public Property _NomeFicheiro As String = ""
        Public Property _EnderecoIP As String = ""
        Public Property _Utilizador As String = ""
        Public Property _FFEnviada As String = ""
        Public ReadOnly Property _TemFicheiroExportado As Boolean
            Get
                ' AndAlso checks for Nothing before Length is read. A Nothing or zero-length array
                ' gives False, so test this before using _FicheiroExportado.
                Return _FicheiroExportado IsNot Nothing AndAlso _FicheiroExportado.Length > 0
            End Get
        End Property
    End Class

End Namespace
