Imports System.IO
Imports InovarMais.Core
Imports NPOI.XSSF.UserModel

Namespace Global.InovarServices

    Partial Public Class SIOEService

        ''' <summary>The reference date of a month for SIOE: its last day, as yyyy-MM-dd.</summary>
        Public Shared Function GetDataReferencia(Ano As Integer, Mes As Integer) As String
            ' Date.DaysInMonth supplies the last day, so February 2024 gives 2024-02-29 and April
            ' 2023 gives 2023-04-30; a month outside 1 to 12 throws here.
            Return New Date(Ano, Mes, Date.DaysInMonth(Ano, Mes)).ToString("yyyy-MM-dd")
        End Function

        ''' <summary>
        ''' The workers' register of a month (SIOE_RegistoTrabalhadores.xlsx): every staff member in functions on the reference date, with
        ''' their identification, career, bond and the month's pay from the school's bank file.
        ''' </summary>
        Public Shared Function GetExcel(Ano As Integer, Mes As Integer, IDEscola As Integer) As Byte()
            ' A staff member is listed when they have no cessation date, or one on or after the
            ' reference date, which is parsed back from GetDataReferencia's text as the month's
            ' last day at midnight. The pay is the sum of Valor_Abonos over the school's bank-file
            ' lines for that year and month, and it is null when there are none.
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT p.NumContribuinte, p.Numproc, p.Nome, p.Sexo, p.DataNascimento, IF(p.Docente = 'S', 'Docente', 'Não Docente') AS Carreira, " &
                "a.VinculoContinente, (SELECT SUM(l.Valor_Abonos) FROM LinhaFicheiroBanco l JOIN FicheiroBanco b ON b.PK_FicheiroBanco = l.FK_FicheiroBanco " &
                "WHERE l.FK_Pessoal = p.PK_Pessoal AND b.FK_Escola = @e AND b.Ano_Ficheiro = @a AND b.Mes_Ficheiro = @m) AS Remuneracao " &
                "FROM Pessoal p LEFT JOIN Me_Acesso a ON a.Pk_Me_Acesso = p.Vinculo WHERE p.Data_CessacaoFuncao IS NULL OR p.Data_CessacaoFuncao >= @ref ORDER BY p.Nome",
                SQL.Parameter("e", IDEscola), SQL.Parameter("a", Ano), SQL.Parameter("m", Mes), SQL.Parameter("ref", Date.ParseExact(GetDataReferencia(Ano, Mes), "yyyy-MM-dd", Nothing)))
            Dim wb As New XSSFWorkbook()
            Dim sh = wb.CreateSheet("Trabalhadores " & Mes.ToString("00") & "-" & Ano)
            ' The headings follow the query's column order, since the data loop writes column i
            ' under heading i, so a column added to the query needs its heading at the same
            ' position.
            Dim cab = {"NIF", "Processo", "Nome", "Sexo", "Data de nascimento", "Carreira", "Vínculo", "Remuneração"}
            Dim r = sh.CreateRow(0)
            For i = 0 To cab.Length - 1
                r.CreateCell(i).SetCellValue(cab(i))
            Next
            For n = 0 To dt.Rows.Count - 1
                r = sh.CreateRow(n + 1)
                For i = 0 To dt.Columns.Count - 1
                    Dim v = dt.Rows(n)(i)
                    ' Null values get no cell at all, so a worker with no bank-file lines has an
                    ' empty Remuneração.
                    If IsDBNull(v) Then Continue For
                    ' Dates become dd-MM-yyyy text, column 7 (Remuneração) is written as a number
                    ' so the sheet can sum it, and every other column, NIF included, is written as
                    ' text.
                    If TypeOf v Is Date Then
                        r.CreateCell(i).SetCellValue(CDate(v).ToString("dd-MM-yyyy"))
                    ElseIf i = 7 Then
                        r.CreateCell(i).SetCellValue(CDbl(v))
                    Else
                        r.CreateCell(i).SetCellValue(v.ToString)
                    End If
                Next
            Next
            Using ms As New MemoryStream
                wb.Write(ms, True)
                Return ms.ToArray
            End Using
        End Function

    End Class

End Namespace
