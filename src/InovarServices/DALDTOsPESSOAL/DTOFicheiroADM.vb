Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A school's ADM file of one payroll month: the header the file carries (service code, NIPC, name, sequence number) and its lines.</summary>
    Public Class DTOFicheiroADM
        Public Property _PKFicheiroADM As Integer
        Public Property _Ano As Integer
        Public Property _Mes As Integer
        Public Property _CodigoServico As String = ""
        Public Property _NIPCEscola As String = ""
        Public Property _NomeEscola As String = ""
        Public Property _NumeroFicheiro As Integer = 1
        Public Property _FicheiroADMValores As New List(Of DTOLinhaFicheiroADM)
    End Class

End Namespace
