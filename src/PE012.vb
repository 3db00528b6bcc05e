' Produces one merged PDF of weekly timetables for the staff chosen in a selection dialog,
' skipping entries whose Docente value is "S". The button click opens the dialog, and its
' PodeImprimir event hands the chosen list to AbreBarra, which copies school details into fields
' and runs ImprimirMapa as a progress-bar task, with MostraResultados registered to run when it
' finishes. ImprimirMapa builds one report per person from Listar, which turns the loaded schedule
' into a grid of time slots by weekday whose cells hold HTML paragraphs. The worker and the
' completion handler share _ListaPDF and _ErroBarraProgresso: errors are stored rather than
' thrown, and the handler shows them, sends the merged PDF, or reports that there was nothing to
' print.
Imports System.Net
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Reporting
Imports Telerik.Reporting.Processing
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarMais.Core.Shared
Imports TaskBarEx
Imports InovarMais.Core.Exceptions
Imports InovarServices.Pessoal
Imports System.IO

Public Class PE012
    Implements IAmReportButton


#Region "Inicializacoes"

    Public Sub New()
        MyBase.New()
        ' This call is required by the Web Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private sPessoal As New PessoalService
    Private sPessoalN As New PessoalServiceNew
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _LogotipoEscola As Drawing.Image = Nothing
    Private _EscolaEmailEscola As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaNIFEscola As String = ""
    Private _EscolaLocalidadeImpressaoEscola As String = ""
    Private _FaxEscola As String = ""
    Private _LogUtilizadorIP As String = ""
    Private _ListaPessoal As New List(Of DALDTOs.DTOListaPessoal)
    Private _ListaPDF As New List(Of Stream)
    ''' <summary>
    ''' Week reference for the timetables, set from ReportingHelper on each click. Until then it
    ''' holds 1900-01-01.
    ''' </summary>
    Private _Monday As Date = New Date(1900, 1, 1).Date
    Private PBar As FrmProgressBar

#End Region

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' Goes through the same path as a user click, so the staff selection dialog always opens.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        _Monday = ReportingHelper.Reporting_Horario_Monday
        Dim Formulario As New JEscolherFuncionariosND
        ' Printing only starts when the dialog raises PodeImprimir with the chosen staff list.
        ' Closing it without that event prints nothing.
        AddHandler Formulario.PodeImprimir, AddressOf AbreBarra
        Formulario.PopulateForm(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal)
        Formulario.ShowDialog()
    End Sub

    Private Sub AbreBarra(ListaPessoal As List(Of DALDTOs.DTOListaPessoal))
        ' The error is reset and all school data is copied into fields before RunTask.
        ' ImprimirMapa therefore reads only these fields, and _ListaPDF is cleared so PDFs from an
        ' earlier run are not merged again.
        _ErroBarraProgresso = ""
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _LogotipoEscola = UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _EscolaNIFEscola = UserHelper.EscolaNIFEscola
        _EscolaLocalidadeImpressaoEscola = UserHelper.EscolaLocalidadeImpressaoEscola
        _FaxEscola = UserHelper.EscolaFaxEscola
        _ListaPessoal = ListaPessoal
        _ListaPDF.Clear()
        ' The bar name includes the user's IP, which gives each user's run its own progress bar
        ' name.
        Dim nomeBarra As String = "PE012_" & _LogUtilizadorIP
        PBar = New FrmProgressBar(nomeBarra, True)
        PBar.SetTitle("PE012")
        ' The completion callback is registered before the task starts, so MostraResultados sees
        ' whatever ImprimirMapa left in _ListaPDF and _ErroBarraProgresso.
        PBar.Terminou(AddressOf MostraResultados)
        Try
            PBar.RunTask(AddressOf ImprimirMapa)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Shared between the task and the completion handler. A non-blank value means the run failed
    ''' and takes priority over any PDFs collected.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Pessoal.Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _ListaPDF.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor
                ' Every per-person PDF stream is joined into one file named after the button text.
                SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), NomeReduzidoRelatorio & ".pdf", DownloadContentType.PDF)
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Impressões", "Não existem dados para imprimir")
            End If
        End If
    End Sub

    Private Sub ImprimirMapa()
        Try
            Dim TotalRegistos As Integer = _ListaPessoal.Count
            If PBar IsNot Nothing Then
                ' The range runs from 1 to count+1 so the counter, which starts at 1, fits even if
                ' every entry is reported.
                PBar.SetMinMaxProgressBar(1, TotalRegistos + 1)
            End If
            Dim RegistosReportados As Integer = 1
            For Each item In _ListaPessoal
                ' Entries with Docente = "S" are skipped and do not advance the counter. For
                ' example, with 5 entries and 2 skipped, the bar stops at 4 of a maximum of 6.
                If item.Docente <> "S" Then
                    If PBar IsNot Nothing Then
                        PBar.ReportProgress(RegistosReportados, "", item.NumProcesso & " - " & item.Nome & " (" & RegistosReportados & " de " & TotalRegistos & ")")
                    End If
                    RegistosReportados += 1
                    Dim fHorario As New Relatorios.Pessoal.HorarioProfessor.Formula
                    fHorario.NomeEscola = _EscolaNomeEscolaImpressao
                    fHorario.DataImpresso = Date.Now.ToShortDateString
                    fHorario.ImgCabecalho = _LogotipoEscola
                    fHorario.IDRelatorio = "PE012"
                    fHorario.EmailEscola = _EscolaEmailEscola
                    fHorario.MoradaEscola = _EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola
                    fHorario.TelefoneEscola = _EscolaTelefoneEscola
                    fHorario.FaxEscola = _FaxEscola

                    Dim Horario = Listar(item.PK_Pessoal, _Monday).ToTypedList(Of Relatorios.Pessoal.HorarioProfessor.Formula.DiaHorario)
                    ' A person whose grid has no rows gets no PDF. If nobody has rows,
                    ' MostraResultados shows the "no data" message.
                    If Horario.Count <> 0 Then
                        ' The school year shown is the calendar year of the reference Monday.
                        fHorario.AnoLetivo = _Monday.Year
                        fHorario.Professor = item.Nome
                        fHorario.Horario = Horario
                        Dim rpt1 As Telerik.Reporting.IReportDocument
                        rpt1 = New Relatorios.Pessoal.HorarioProfessor.Relatorio(Relatorios.Pessoal.HorarioProfessor.Formula.TipoRelatorio.PDF, fHorario)
                        Dim mStream1 As New MemoryStream(rpt1.ToPDF)
                        If mStream1 IsNot Nothing Then
                            _ListaPDF.Add(mStream1)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' One timetable slot, kept as the raw start and end strings. Distinct and FindIndex compare
    ''' these strings exactly.
    ''' </summary>
    Private Structure Tempo
        Public Property HoraInicio As String
        Public Property HoraTermo As String
    End Structure

    Private Function Listar(pkPessoal As Integer, monday As Date) As DataTable
        Dim cc As New Pessoal.HorarioVM

        Dim horario As List(Of DALDTOs.DTOHorarioDocenteConjunto) = cc.CarregarHorarioFuncionario(pkPessoal, monday)

        Dim ccv As New InovarServices.GLOBAL_.UtilService
        ' Entries whose start or end EHora rejects are removed first, so they create no slot and
        ' never reach DateTime.Parse in ConstroiListaTempos.
        horario.RemoveAll(Function(x) Not ccv.EHora(x.HoraInicio) OrElse Not ccv.EHora(x.HoraTermo))
        Dim tempos As List(Of Tempo) = ConstroiListaTempos(horario)
        tempos.RemoveAll(Function(x) Not ccv.EHora(x.HoraInicio) OrElse Not ccv.EHora(x.HoraTermo))

        ' One grid row exists per slot, in the same order as tempos. The slot's index in tempos is
        ' therefore its row index.
        Using tabelaHorario As DataTable = ListarGrelhaComTempos(tempos)
            Dim eventosCelula As New Dictionary(Of Tuple(Of Integer, Integer), List(Of DALDTOs.DTOHorarioDocente))
            ' The numeric DayOfWeek value is used directly as the column index. Monday=1 lands in
            ' Disciplina_2Feira and Saturday=6 in Disciplina_Sabado. Sunday (0) is skipped because
            ' column 0 holds the hours.
            For Each day As DayOfWeek In [Enum].GetValues(GetType(DayOfWeek))
                If day <> DayOfWeek.Sunday Then
                    For Each evento In horario.Where(Function(x) x.Dia.DayOfWeek = day)
                        ' The slot is matched by exact start and end strings, the same strings
                        ' that built tempos.
                        Dim indexTime As Integer = tempos.FindIndex(Function(x) x.HoraInicio = evento.HoraInicio AndAlso
                                                                              x.HoraTermo = evento.HoraTermo)
                        Dim indexCelula As Tuple(Of Integer, Integer) = Tuple.Create(CInt(day), indexTime)
                        ' The list is created on the first event for a (day, slot) cell, so later
                        ' events in the same cell are added to it.
                        If Not eventosCelula.ContainsKey(indexCelula) Then
                            eventosCelula.Item(indexCelula) = New List(Of DALDTOs.DTOHorarioDocente)
                        End If
                        Dim eventosNaCelula As List(Of DALDTOs.DTOHorarioDocente) = eventosCelula.Item(indexCelula)
                        eventosNaCelula.Add(evento)
                        eventosCelula.Item(indexCelula) = eventosNaCelula
                    Next
                End If
            Next
            For Each celula In eventosCelula
                ' Key.Item2 selects the row (slot) and Key.Item1 selects the column (day). For
                ' example, a Wednesday event in the third slot fills row 2, column 3.
                tabelaHorario.Rows(celula.Key.Item2).Item(celula.Key.Item1) = ListarEventoParaCelula(celula.Value)
            Next
            tabelaHorario.AcceptChanges()
            Return tabelaHorario
        End Using
    End Function

    ''' <summary>
    ''' Builds sorted, distinct slots and then adds filler slots for gaps of 30 minutes or more, so
    ''' free periods show as their own rows.
    ''' </summary>
    Private Function ConstroiListaTempos(horario As IEnumerable(Of DALDTOs.DTOHorarioDocente)) As List(Of Tempo)
        Const minutesBetween As Integer = 30

        Dim tempos As List(Of Tempo) =
            horario.Where(Function(n) n.HoraInicio.Trim <> "" AndAlso n.HoraTermo.Trim <> "").
                    OrderBy(Function(n) n.HoraInicio).
                    ThenBy(Function(n) n.HoraTermo).
                    Select(Function(n) New Tempo With {
                        .HoraInicio = n.HoraInicio,
                        .HoraTermo = n.HoraTermo
                    }).
                    Distinct().
                    ToList

        ' The loop walks backwards so that inserting at iTempo+1 does not shift the pairs that
        ' have not been checked yet.
        For iTempo As Integer = tempos.Count - 2 To 0 Step -1
            Dim previousTime As Tempo = tempos.Item(iTempo)
            Dim actualTime As Tempo = tempos.Item(iTempo + 1)
            ' Example: 08:00-08:50 followed by 10:00-10:50 is a 70-minute gap, so 08:50-10:00 is
            ' inserted. A 20-minute gap, or an overlap with a negative difference, adds nothing.
            If DateDiff(DateInterval.Minute, DateTime.Parse(previousTime.HoraTermo), DateTime.Parse(actualTime.HoraInicio)) >= minutesBetween Then
                tempos.Insert(iTempo + 1,
                    New Tempo With {
                        .HoraInicio = previousTime.HoraTermo,
                        .HoraTermo = actualTime.HoraInicio
                    }
                )
            End If
        Next

        Return tempos
    End Function

    ''' <summary>
    ''' Seven string columns: Horas, Monday to Friday, and Saturday. Each row fills only Horas, with
    ''' text such as "08:00 - 08:50", and leaves the day cells empty for Listar.
    ''' </summary>
    Private Function ListarGrelhaComTempos(tempos As IEnumerable(Of Tempo)) As DataTable
        Dim tblGrelha As New DataTable
        tblGrelha.Columns.Add("Horas", GetType(String))
        For i As Integer = 2 To 6
            tblGrelha.Columns.Add("Disciplina_" & i & "Feira", GetType(String))
        Next
        tblGrelha.Columns.Add("Disciplina_Sabado", GetType(String))
        tblGrelha.AcceptChanges()
        For Each tempo As Tempo In tempos
            tblGrelha.Rows.Add(
            {
                                "{0} - {1}".FormatWith(tempo.HoraInicio, tempo.HoraTermo)
            })
        Next
        tblGrelha.AcceptChanges()
        Return tblGrelha
    End Function

    Private Function ListarEventoParaCelula(eventos As IEnumerable(Of DALDTOs.DTOHorarioDocente)) As String

        Dim texto As String = ""

        ' Each discipline is HTML-encoded inside its own left-aligned paragraph and joined with no
        ' separator. Several events in one cell therefore show as stacked paragraphs.
        Return String.Join(texto, eventos.Select(Function(x) "<p align='left'>{0}</p>".FormatWith(WebUtility.HtmlEncode(x.Disciplina))))
    End Function
End Class
