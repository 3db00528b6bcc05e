Imports InovarMais.Core
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    Partial Public Class TempoServicoService

        ''' <summary>
        ''' The hours on each funding source of each listed staff member's latest service record up to
        ''' the civil year, with the year's pay of the person's position (TabelaIndices) and each
        ''' source's share of it (hours / full-time hours).
        ''' </summary>
        Public Function GetRegistoBiograficoCargasHorariasFF(IDEscola As Integer, Lpks As List(Of Integer), AnoLectivo As Integer, AnoCivil As Integer) As List(Of DTORegistoBiograficoHorasFF)
            Dim l As New List(Of DTORegistoBiograficoHorasFF)
            Dim vs As New VencimentosService
            ' A Nothing list counts as empty and gives an empty result. Each key is queried on its
            ' own, so a key listed twice gives two entries. IDEscola and AnoLectivo take no part
            ' in the result.
            For Each pk In If(Lpks, New List(Of Integer))
                ' Takes one service record per person: among those with no start date or a start
                ' in or before AnoCivil, the one with the latest start, with ties going to the
                ' highest record key.
                Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.Numproc, p.Nome, p.Docente, p.Indice, t.PK_PessoalTempoServico, t.Horario_Completo, t.Horario_FF111, t.Horario_FF123, t.Horario_FF242 " &
                               "FROM Pessoal p JOIN PessoalTempoServico t ON t.IDFuncionario = p.PK_Pessoal WHERE p.PK_Pessoal = @pk AND (t.DataInicio IS NULL OR YEAR(t.DataInicio) <= @ano) " &
                               "ORDER BY t.DataInicio DESC, t.PK_PessoalTempoServico DESC LIMIT 1", SQL.Parameter("pk", pk), SQL.Parameter("ano", AnoCivil))
                ' A person with no matching record is left out of the list, not given zero hours.
                If dt.Rows.Count = 0 Then Continue For
                Dim r = dt.Rows(0)
                ' CInt rounds any fractional hours to the nearest whole number, with halves going
                ' to the even one (16.5 becomes 16, 17.5 becomes 18).
                Dim d As New DTORegistoBiograficoHorasFF With {._PKRegistoBiografico = CInt(r("PK_PessoalTempoServico")), ._FKPessoal = pk, ._NumeroProcesso = VencimentosService.Inteiro(r("Numproc")),
                    ._Nome = VencimentosService.Texto(r("Nome")), ._Docente = VencimentosService.EDocente(r("Docente")), ._Indice = VencimentosService.Inteiro(r("Indice")),
                    ._HorarioCompleto = CInt(VencimentosService.Numero(r("Horario_Completo"))), ._FF111Horas = CInt(VencimentosService.Numero(r("Horario_FF111"))),
                    ._FF123Horas = CInt(VencimentosService.Numero(r("Horario_FF123"))), ._FF242Horas = CInt(VencimentosService.Numero(r("Horario_FF242")))}
                ' The base pay depends on the civil year, the teacher flag and the index, so it
                ' must be computed after those three fields are filled.
                d._VencimentoBase = vs.DaVencimentoBaseIndice(AnoCivil, d._Docente, d._Indice)
                ' Splits the base pay by hours. When there are zero full-time hours, every source
                ' gets 0. A source holding exactly the full hours gets the whole pay, unrounded.
                ' Any other source gets a share rounded to 2 places: with pay 1500 and 22
                ' full-time hours, 7 hours gives 477.27. Each source is computed on its own, so
                ' more hours than full time give more than the base pay.
                Dim parte = Function(h As Integer) If(d._HorarioCompleto = 0, 0, If(h = d._HorarioCompleto, d._VencimentoBase, GLOBAL_.UtilService.Arredonda(d._VencimentoBase * h / d._HorarioCompleto, 2)))
                d._FF111VencBase = parte(d._FF111Horas) : d._FF123VencBase = parte(d._FF123Horas) : d._FF242VencBase = parte(d._FF242Horas)
                l.Add(d)
            Next
            Return l
        End Function

        ''' <summary>Saves the hours on each funding source of the service records.</summary>
        Public Sub UpdateHorasFFRegistoBiografico(Lista As List(Of DTORegistoBiograficoHorasFF), LogUtilizadorIP As String)
            ' Lista must not be Nothing. Each entry overwrites the three hour columns of the
            ' record named by _PKRegistoBiografico; LogUtilizadorIP is not written.
            For Each d In Lista
                SQL.X(SQL.BdItem.Pessoal, "UPDATE PessoalTempoServico SET Horario_FF111 = @a, Horario_FF123 = @b, Horario_FF242 = @c WHERE PK_PessoalTempoServico = @pk",
                      SQL.Parameter("a", d._FF111Horas), SQL.Parameter("b", d._FF123Horas), SQL.Parameter("c", d._FF242Horas), SQL.Parameter("pk", d._PKRegistoBiografico))
            Next
        End Sub

    End Class

End Namespace
