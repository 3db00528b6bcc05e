Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    Partial Public Class ImpressoesService

        ''' <summary>
        ''' The yearly absence map of one person (PE007 teachers, school year "2025/2026"; PE020
        ''' other staff, calendar year "2025"): month by month each absence record not refused with its
        ''' reason (type), days (a half day is 0.5) and the periods (teachers) or hours; a month with none has one
        ''' row "sem faltas".
        ''' </summary>
        Public Function ImprimirMapa007020(PKPessoal As Integer, Docente As Boolean, Ano As String) As DataTable
            Dim ano1 = CInt(Left(Trim(CStr(Ano)), 4))
            Dim inicio = If(Docente, New Date(ano1, 9, 1), New Date(ano1, 1, 1))
            Dim tabela As New DataTable
            tabela.Columns.Add("Mes", GetType(String))
            tabela.Columns.Add("Data", GetType(String))
            tabela.Columns.Add("Motivo", GetType(String))
            tabela.Columns.Add("Dias", GetType(Decimal))
            tabela.Columns.Add("T_Diurnos", GetType(Integer))
            tabela.Columns.Add("T_Nocturnos", GetType(Integer))
            Dim registos = SQL.Q(SQL.BdItem.Pessoal, "SELECT f.Data_Falta, f.Tempo, f.Horas, f.MeioDia, t.Letra, t.Descr FROM FaltasFuncionario f LEFT JOIN Faltas t ON t.Pk_Falta = f.Id_Falta " &
                                 "WHERE f.Id_Funcionario = @p AND DATE(f.Data_Falta) BETWEEN @i AND @f AND NOT (f.DataDeferido IS NOT NULL AND IFNULL(f.Deferido, 0) = 0 AND IFNULL(f.RectificarRegistoFalta, 0) = 0) " &
                                 "ORDER BY f.Data_Falta", SQL.Parameter("@p", PKPessoal), SQL.Parameter("@i", inicio), SQL.Parameter("@f", inicio.AddYears(1).AddDays(-1)))
            For m = 0 To 11
                Dim mes = inicio.AddMonths(m)
                Dim nomeMes = mes.ToString("MMMM yyyy", New Globalization.CultureInfo("pt-PT"))
                Dim doMes = registos.Rows.Cast(Of DataRow).Where(Function(r) CDate(r("Data_Falta")).Month = mes.Month AndAlso CDate(r("Data_Falta")).Year = mes.Year).ToList
                If doMes.Count = 0 Then tabela.Rows.Add(nomeMes, "", "sem faltas", 0, 0, 0)
                For Each r In doMes
                    Dim parcial = If(Docente, FaltasService.Int(r, "Tempo"), CInt(Math.Ceiling(FaltasService.Dec(r, "Horas"))))
                    Dim diaInteiro = If(parcial <> 0, 0D, If(FaltasService.Bool(r, "MeioDia"), 0.5D, 1D))
                    tabela.Rows.Add(nomeMes, CDate(r("Data_Falta")).ToString("dd-MM-yyyy"), FaltasService.Txt(r, "Letra") & " - " & FaltasService.Txt(r, "Descr"), diaInteiro, parcial, 0)
                Next
            Next
            Return tabela
        End Function

        ''' <summary>The daily list of absences (PE014): every record between two dates with the person, type, periods or hours, reason and ruling.</summary>
        Public Function ImprimirMapa014(DataInicio As Date, DataFim As Date) As DataTable
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT DATE_FORMAT(f.Data_Falta, '%d-%m-%Y') AS Data, p.Numproc AS NumProcesso, p.Nome, CONCAT(IFNULL(t.Letra, ''), ' - ', IFNULL(t.Descr, '')) AS Falta, " &
                         "IFNULL(f.Tempo, 0) AS Tempos, IFNULL(f.Horas, 0) AS Horas, IF(IFNULL(f.MeioDia, 0) = 1, 'Sim', 'Não') AS MeioDia, IFNULL(f.Motivo, '') AS Motivo, " &
                         "CASE WHEN f.RectificarRegistoFalta = 1 THEN 'Rectificar' WHEN f.DataDeferido IS NULL THEN '--' WHEN f.Deferido = 1 THEN 'Deferido' ELSE 'Indeferido' END AS Despacho " &
                         "FROM FaltasFuncionario f JOIN Pessoal p ON p.PK_Pessoal = f.Id_Funcionario LEFT JOIN Faltas t ON t.Pk_Falta = f.Id_Falta " &
                         "WHERE DATE(f.Data_Falta) BETWEEN @i AND @f ORDER BY f.Data_Falta, p.Nome", SQL.Parameter("@i", DataInicio.Date), SQL.Parameter("@f", DataFim.Date))
        End Function

    End Class

End Namespace
