Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A salary of the month that can be charged to another funding source (JRelFuncMudarFF): its gross pay and the employer's CGA or SS contribution.</summary>
    Public Class DTOVencimentosMudaFF

        Public Property _FKVencimento As Integer
        Public Property _Processo As Integer
        Public Property _Nome As String = ""
        Public Property _FF As Integer
        Public Property _Atividade As Integer
        Public Property _TipoEntidadePatronal As String = ""
        Public Property _ValorIliquido As Double
        Public Property _ValorEntidadePatronal As Double

    End Class

End Namespace
