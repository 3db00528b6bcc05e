Imports InovarMais.Core
Imports InovarServices.DALDTOs

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The school's access control (SIGE/Unicard) as a source of absences: the working days on which a staff member's card
    ''' shows no entry or no exit, and the log of the checks run and of the days already turned into absences; and the staff
    ''' sent to SIGE 3.0.
    ''' </summary>
    Public Class UtilsSige

        ''' <summary>
        ''' Per staff member (active, with a NIF), the working days of the period (weekends and holidays aside) with no entry or
        ''' no exit at the access points, unless an absence is already registered that day or the day was already handled. Each
        ''' day is one line: GrupoApoio holds the last entry and the last exit ("HH:mm##**HH:mm", blank when none).
        ''' </summary>
        Public Function CheckFaltasPorControloAcesso(DataInicio As Date, DataFim As Date, SoDocentes As Boolean, TemProfissional As Boolean, AnoLetivo As Integer,
                                                     ProfissionalSumariosHoraInicioFim As Boolean, ApenasAtividadesNaoLetivas As Boolean, MinutosTolerancia As Integer,
                                                     pr As InovarMais.Core.Shared.ProgressReporter, LogUtilizadorIP As String, PontosAcessosIguaisSalasAulas As Boolean) As Dictionary(Of DTOListaPessoal, List(Of DTOHorarioDocenteConjunto))
            Dim sMun As New PessoalMunicipiosService, sFaltas As New FaltasService
            Dim pessoal = sMun.GetListaPessoal_PortalMunicipio(True).Where(Function(p) Trim(p.NIF_Funcionario) <> "" AndAlso (Not SoDocentes OrElse p.Docente = "S")).ToList
            Dim acessos = sMun.GetControloAcessosSIGE_PortalMunicipio(DataInicio, DataFim, pr, pessoal)
            Dim res As New Dictionary(Of DTOListaPessoal, List(Of DTOHorarioDocenteConjunto))
            For Each p In pessoal
                Dim dias As New List(Of DTOHorarioDocenteConjunto)
                Dim ocupados = SQL.Q(SQL.BdItem.Pessoal, "SELECT DATE(Data_Falta) FROM FaltasFuncionario WHERE Id_Funcionario = @f AND Data_Falta >= @de AND Data_Falta < @ate " &
                                     "UNION SELECT Dia FROM LogControloAcessosSIGETratados WHERE FK_Pessoal = @f AND Dia >= @de AND Dia < @ate",
                                     SQL.Parameter("f", p.PK_Pessoal), SQL.Parameter("de", DataInicio.Date), SQL.Parameter("ate", DataFim.Date.AddDays(1))).Rows.Cast(Of DataRow).Select(Function(r) CDate(r(0)).Date).ToList
                Dim d = DataInicio.Date
                While d <= DataFim.Date
                    If d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday AndAlso Not sFaltas.VerificaDataEFeriado(d) AndAlso Not ocupados.Contains(d) Then
                        Dim dia = d
                        Dim doDia = If(acessos.ContainsKey(p), acessos(p), New List(Of API.SIGEWeb.Models.ApiSigeAssiduidade)).Where(Function(a) a.Data.Date = dia).OrderBy(Function(a) a.Data).ToList
                        Dim entrada = doDia.LastOrDefault(Function(a) a.Sentido = "Entrada"), saida = doDia.LastOrDefault(Function(a) a.Sentido = "Saída")
                        If entrada Is Nothing OrElse saida Is Nothing Then
                            dias.Add(New DTOHorarioDocenteConjunto With {.Dia = dia, .GrupoApoio = If(entrada Is Nothing, "", entrada.Data.ToString("HH:mm")) & "##**" & If(saida Is Nothing, "", saida.Data.ToString("HH:mm"))})
                        End If
                    End If
                    d = d.AddDays(1)
                End While
                If dias.Count > 0 Then res(p) = dias
            Next
            Return res
        End Function

        ''' <summary>Logs a check of the access control: the period, the portal asked, and its error if it failed.</summary>
        Public Sub SaveRegistoLogControloAcessos(DataInicio As Date, DataFim As Date, EndPoint As String, Erro As Boolean, Mensagem As String, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO LogControloAcessosSIGE (Data, DataInicio, DataFim, EndPoint, Erro, Mensagem, LogUser) VALUES (NOW(), @i, @f, @e, @err, @m, @u)",
                  SQL.Parameter("i", DataInicio.Date), SQL.Parameter("f", DataFim.Date), SQL.Parameter("e", EndPoint), SQL.Parameter("err", Erro), SQL.Parameter("m", Mensagem), SQL.Parameter("u", LogUtilizadorIP))
        End Sub

        ''' <summary>Logs a day of a staff member turned into an absence from the access control, so that it is not offered again.</summary>
        Public Sub SaveRegistosTratadosLogControloAcessos(FK_Pessoal As Integer, Dia As Date, Hora As String, UltimaEntrada As String, UltimaSaida As String, LogUtilizadorIP As String)
            SQL.X(SQL.BdItem.Pessoal, "INSERT INTO LogControloAcessosSIGETratados (FK_Pessoal, Dia, Hora, UltimaEntrada, UltimaSaida, Data, LogUser) VALUES (@f, @d, @h, @e, @s, NOW(), @u)",
                  SQL.Parameter("f", FK_Pessoal), SQL.Parameter("d", Dia.Date), SQL.Parameter("h", Hora), SQL.Parameter("e", UltimaEntrada), SQL.Parameter("s", UltimaSaida), SQL.Parameter("u", LogUtilizadorIP))
        End Sub

        ''' <summary>
        ''' Sends the staff to SIGE 3.0 (UserHelper.WebServiceSIGE3, POST api/pessoal): NIF, process number after the prefix of
        ''' teachers or of non-teaching staff, name, teacher or not, and the photo when asked. Returns one line per refusal.
        ''' </summary>
        Public Function ExportaPessoalSige3(Lista As List(Of DTOListaPessoal), PrefixoD As String, PrefixoND As String, AtualizarFoto As Boolean, Url As String) As List(Of String)
            Dim erros As New List(Of String)
            Using c As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
                For Each f In Lista
                    Dim foto = If(AtualizarFoto, SQL.Q(SQL.BdItem.Imagens, "SELECT Foto FROM ImagemPessoal WHERE FK_Pessoal = @p ORDER BY PK_ImagemPessoal DESC LIMIT 1", SQL.Parameter("p", f.PK_Pessoal)), Nothing)
                    Dim o As New Newtonsoft.Json.Linq.JObject From {{"nif", f.NIF_Funcionario}, {"processo", If(f.Docente = "S", PrefixoD, PrefixoND) & f.NumProcesso}, {"nome", f.Nome}, {"docente", f.Docente = "S"}}
                    If foto IsNot Nothing AndAlso foto.Rows.Count > 0 AndAlso TypeOf foto.Rows(0)(0) Is Byte() Then o("foto") = Convert.ToBase64String(CType(foto.Rows(0)(0), Byte()))
                    c.Headers(Net.HttpRequestHeader.ContentType) = "application/json"
                    Try
                        c.UploadString(Url.TrimEnd("/"c) & "/api/pessoal", o.ToString())
                    Catch ex As Net.WebException
                        erros.Add(f.Nome & " (" & f.NumProcesso & "): " & If(ex.Response Is Nothing, ex.Message, New IO.StreamReader(ex.Response.GetResponseStream()).ReadToEnd()))
                    End Try
                Next
            End Using
            Return erros
        End Function

    End Class

End Namespace
