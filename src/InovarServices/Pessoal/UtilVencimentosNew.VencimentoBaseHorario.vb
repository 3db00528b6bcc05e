Namespace Global.InovarServices.Pessoal

    Partial Public Class UtilVencimentosNew

        ''' <summary>The base pay of the pay position that year (Item1) and its part for the hours of a partial schedule over the full one (Item2).</summary>
        Public Function GetVencBase_VencHorario(Funcionario As InovarDal.DALPESSOAL.Pessoal, Ano As Integer, Docente As Boolean, Indice As Integer, IDEscola As Integer,
                                                HorarioCompleto As Double, Horas As Double) As Tuple(Of Double, Double)
            Dim base = New VencimentosService().DaVencimentoBaseIndice(Ano, Docente, Indice)
            Return Tuple.Create(base, If(HorarioCompleto > 0, Math.Round(base * Horas / HorarioCompleto, 2, MidpointRounding.AwayFromZero), 0))
        End Function

    End Class

End Namespace
