Imports System.Configuration
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The teachers' absences seen by the outside lesson-summaries program (address: setting SumariosUrl): each lesson of the
    ''' period left without its summary is a day of absence to classify, unless the day already holds the teacher's notice or record.
    ''' </summary>
    Public Class FaltasProgramaExternoService

        Private Shared Function Aulas(Inicio As Date, Fim As Date, SemSumario As Boolean, NIFs As List(Of String)) As Newtonsoft.Json.Linq.JArray
            Using c As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
                Return Newtonsoft.Json.Linq.JArray.Parse(c.DownloadString(ConfigurationManager.AppSettings("SumariosUrl").TrimEnd("/"c) & "/api/aulas?inicio=" & Inicio.ToString("yyyy-MM-dd") &
                                                                        "&fim=" & Fim.ToString("yyyy-MM-dd") & If(SemSumario, "&semSumario=1", "") & "&nifs=" & Uri.EscapeDataString(String.Join(",", NIFs))))
            End Using
        End Function

        ''' <summary>Whether the day's lessons are over: none of them ends after now.</summary>
        Public Function CheckJaTerminaramAulas(Dia As Date) As Boolean
            Dim agora = Now.ToString("HH:mm")
            Return Not Aulas(Dia, Dia, False, New List(Of String)).Any(Function(a) String.CompareOrdinal(CStr(a("horaFim")), agora) > 0)
        End Function

        ''' <summary>
        ''' One line per teacher (of the NIFs given; of the cycle director's teachers when any) and day with lessons left without summary:
        ''' the periods are the lessons, the lessons are listed, the reason says so. With SumariosSemPFaltaInjustificada the
        ''' line comes already classified as unjustified.
        ''' </summary>
        Public Function GetFaltasDocentesProgramaExterno(DataInicio As Date, DataFim As Date, EnderecoIP As String, SumariosSemPFaltaInjustificada As Boolean,
                                                         PKPessoalDirCiclo As Integer, NIFs As List(Of String)) As List(Of DTOFaltasPorClassificar)
            Dim lista As New List(Of DTOFaltasPorClassificar)
            Dim sFaltas As New FaltasService
            Dim docentes = New PessoalService().DaListaPessoal(True, 1).Where(Function(d) NIFs.Contains(d.NIF_Funcionario)).ToList
            For Each grupo In Aulas(DataInicio, DataFim, True, NIFs).GroupBy(Function(a) Tuple.Create(CStr(a("nif")), CStr(a("data"))))
                Dim d = docentes.FirstOrDefault(Function(x) x.NIF_Funcionario = grupo.Key.Item1)
                If d Is Nothing Then Continue For
                Dim dia = Date.ParseExact(grupo.Key.Item2, "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
                If sFaltas.VerificaJaExisteMarcacaoComunicadoDiaFuncionario(d.PK_Pessoal, dia, False) OrElse sFaltas.VerificaJaExistemFaltasMarcadas(d.PK_Pessoal, dia, dia).Count > 0 Then Continue For
                lista.Add(New DTOFaltasPorClassificar With {._FKPessoal = d.PK_Pessoal, ._NumeroProcesso = d.NumProcesso, ._NomeFuncionario = d.Nome,
                    ._dtoComunicacaoFalta = New DTOComunicacaoFaltas With {.FK_Funcionario = d.PK_Pessoal, .Dia_Falta = dia.ToString("dd-MM-yyyy"), ._DiaFaltaDate = dia, .Tempos_Falta = grupo.Count,
                                                                          .Motivo_Falta = "Aula(s) sem sumário", ._FKClassificacaoFalta = If(SumariosSemPFaltaInjustificada, 3, 0)},
                    ._ldtoComunicacaoFaltaDisciplinas = grupo.Select(Function(a) New DTOComunicacaoFaltaDisciplina(0, CStr(a("disciplina")), CStr(a("ano")), CStr(a("turma")), CStr(a("horaInicio")), CStr(a("horaFim")), 0)).ToList})
            Next
            Return lista
        End Function

    End Class

End Namespace
