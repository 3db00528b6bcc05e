' Report button that builds a PDF absence form for one teacher, who is selected through
' ReportingHelper. The click handler checks that a staff member is selected and is a teacher. It
' then loads the school logos, the absence record and, when one exists, an absence communication
' with its per-discipline rows. These feed a _PE101.Relatorio object together with fixed statute
' text, the teacher name and one flag per absence classification. Discipline rows padded to a
' fixed count and two blank activity rows are added, and the finished report is rendered to PDF
' and sent as a download named after the button text.
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL
Imports System.Web.HttpContext
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports PE_101

Public Class PE096
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Routes programmatic printing through the same validation checks as a user click.
        Me.cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim PessoalService As New InovarServices.Pessoal.PessoalService
        Dim FaltasService As New InovarServices.Pessoal.FaltasService
        Dim ImagensService As New InovarServices.Pessoal.ImagensService

        ' A zero key means no staff member was picked, so the handler stops before any data is
        ' loaded or the cursor changes.
        If ReportingHelper.Reporting_PK_Pessoal_ListaPessoal = 0 Then
            Utils.MostraMessageBox("Impressões", "Não indicou o Docente.")
            Exit Sub
        End If
        If Not PessoalService.VerificaEDocente(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal) Then
            Utils.MostraMessageBox("Impressões", "Impresso apenas disponivel para pessoal Docente.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim Logotipos As InovarServices.DALDTOs.DTOLogotiposRelatoriosByte = ImagensService.DaLogotiposRelatoriosByte(UserHelper.IDDaEscola)
        ' The absence record is fetched up front from its key, but it is read below only when no
        ' communication key is set.
        Dim Falta_Funcionario As InovarServices.DALDTOs.DTOFaltasFuncionario = FaltasService.GetFaltaFuncionario(ReportingHelper.Reporting_FK_FaltaFuncionario)

        Dim CF_Funcionario As InovarServices.DALDTOs.DTOComunicacaoFaltas = Nothing

        Dim lstComunicaoDisciplina As New List(Of DTOComunicacaoFaltaDisciplina)

        Dim dia_Falta As String = ""
        Dim motivo_Falta As String = ""
        ' A communication key takes precedence over the absence key, and the day, motive and
        ' discipline rows then come from the communication. Otherwise they come from the absence
        ' itself. With neither key, both texts and the discipline list stay empty.
        If ReportingHelper.Reporting_FK_ComunicacaoFaltaFuncionario <> 0 Then
            CF_Funcionario = FaltasService.LeDadosComunicacaoFaltas(ReportingHelper.Reporting_FK_ComunicacaoFaltaFuncionario)
            lstComunicaoDisciplina = FaltasService.GetComunicacaoFaltasDisciplina_PelaComunicacao(ReportingHelper.Reporting_FK_ComunicacaoFaltaFuncionario)
            dia_Falta = CF_Funcionario.Dia_Falta
            motivo_Falta = CF_Funcionario.Motivo_Falta

        ElseIf ReportingHelper.Reporting_FK_FaltaFuncionario <> 0 Then
            lstComunicaoDisciplina = FaltasService.GetComunicacaoFaltasDisciplina_PelaFalta(ReportingHelper.Reporting_FK_FaltaFuncionario)
            dia_Falta = Falta_Funcionario.Data_Falta
            motivo_Falta = Falta_Funcionario.Motivo_Falta

        End If


        Dim p_artigoEstatuto As String = "228º"
        Dim p_NumeroArtigoEstatuto As String = "29, nº 2 e 3"

        Dim p_Docente As String = " " & PessoalService.GetNomePessoal(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal)

        Dim PedidoMarcado_Licoes As Boolean = False
        Dim PedidoMarcado_GCT As Boolean = False
        Dim PedidoMarcado_Falta_Funcao As Boolean = False
        Dim PedidoMarcado_Outros As Boolean = False

        ' Classification values 1 to 4 each tick exactly one box. Any other value, or having no
        ' communication, leaves all four boxes unticked.
        If CF_Funcionario IsNot Nothing Then
            Select Case CF_Funcionario._FKClassificacaoFalta
                Case 1
                    PedidoMarcado_Licoes = True
                Case 2
                    PedidoMarcado_GCT = True
                Case 3
                    PedidoMarcado_Falta_Funcao = True
                Case 4
                    PedidoMarcado_Outros = True
            End Select
        End If

        Dim p_MotivoOutros As String = ""

        Dim Relatorio As New _PE101.Relatorio(Logotipos.Logotipo_Escola, p_artigoEstatuto, p_NumeroArtigoEstatuto, p_Docente, dia_Falta, motivo_Falta, p_MotivoOutros, PedidoMarcado_Licoes, PedidoMarcado_GCT, PedidoMarcado_Falta_Funcao, PedidoMarcado_Outros, "", "", "")
        ' Pads the discipline list to at least seven rows. With 3 rows, i runs from 3 to 6 and
        ' adds 4 blanks, giving 7. With 7 or more rows, the loop body does not run.
        For i As Integer = lstComunicaoDisciplina.Count To 6
            lstComunicaoDisciplina.Add(New DTOComunicacaoFaltaDisciplina(0, "", "", "", "", "", 0))
        Next

        For Each ComunicacaoDisciplina As DTOComunicacaoFaltaDisciplina In lstComunicaoDisciplina
            Dim Disciplina As New _PE101.Formula.Disciplina

            Disciplina.Nome = ComunicacaoDisciplina._TurmaDisciplina
            Disciplina.Ano = ComunicacaoDisciplina._TurmaAno
            Disciplina.Turma = ComunicacaoDisciplina._TurmaNome
            ' Padding rows have key 0, so their schedule cell stays empty instead of showing the
            ' "Das ... às ... horas" text with blank times.
            Disciplina.Horario = If(ComunicacaoDisciplina._PKComunicacaoFaltaDisciplina <> 0, "Das " & ComunicacaoDisciplina._HoraInicio & " às " & ComunicacaoDisciplina._HoraFim & " horas", "")
            Relatorio.AddRow(Disciplina)
        Next

        ' Two empty activity rows are always appended after the discipline rows.
        For index As Integer = 1 To 2
            Dim Atividades As New _PE101.Formula.Atividade

            Atividades.Nome = ""
            Atividades.Horario = ""
            Relatorio.AddRow(Atividades)
        Next

        ' SetToReport runs once all discipline and activity rows are in place, and the PDF sent
        ' below is produced after it.
        Relatorio.SetToReport()
        Relatorio.GetPDF()

        ' Output is always PDF, because this report offers no format dialog.
        SendFile(Relatorio.GetPDF(), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.Ficheiro_Adobe_Acrobat_pdf)
        Me.Cursor = Cursors.Default
    End Sub

End Class
