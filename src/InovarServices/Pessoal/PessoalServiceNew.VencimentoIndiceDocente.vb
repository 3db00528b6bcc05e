Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class PessoalServiceNew

        ''' <summary>The monthly pay of a pay position this year for the person's staff type.</summary>
        Public Function GetVencimentoPeloIndice(FK_Pessoal As Integer, Docente As Boolean, Indice As Integer) As Double
            Return New VencimentosService().DaVencimentoBaseIndice(Date.Today.Year, Docente, Indice)
        End Function

        ''' <summary>True when the person is teaching staff (the first cycle's teachers are paid their overtime lessons at the full-time hourly pay).</summary>
        Public Function CheckDocente_1Ciclo(PKEscola As Integer, FK_Pessoal As Integer) As Boolean
            Return New PessoalService().VerificaEDocente(FK_Pessoal)
        End Function

    End Class

End Namespace
