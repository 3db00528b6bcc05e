Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesServiceNew

        ''' <summary>The detailed payslip: the same rows as the monthly one, each allowance and deduction on its own line.</summary>
        Public Function ImprimirMapa030_Detalhado(IDEscola As Integer, Ano As Integer, Mes As Integer, PKPessoal As Integer, FF As Integer, MultiMoeda As Boolean, MesTexto As String) As List(Of DataTable)
            Return New ImpressoesService().ImprimirMapa030(IDEscola, Ano, Mes, PKPessoal, FF, MultiMoeda, MesTexto)
        End Function

    End Class

End Namespace
