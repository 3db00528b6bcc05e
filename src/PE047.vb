' Produces one Crystal report PDF per rubric picked in EscolherDadosPE047, for the
' Reporting_Folha_Vencimentos year, and sends them as a single FuncionariosPorRubricas.pdf. A
' click opens the dialog, prefilled with that year and month. Its PodeImprimir event passes the
' rubrics and an integer list to PreparaValores, which stores them and the school settings in
' fields and starts a fresh PDF list. AbreProgressBar then runs GeraMapa through StartAsyncTask,
' with MostraResultados as the follow-up. GeraMapa queries each rubric and calls GearMapa to fill
' and export the report. Unlike PE046, no RGPD log is written.
Imports Utilizadores.Helper
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports RGPD_UI
Imports System.Collections.Generic
Imports InovarMais.Core.Extensions.Data
Imports Gizmox.WebGUI.Forms

Public Class PE047
    Inherits UserControlBase
    Implements IAmReportButton

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            '23/06/2021 - Foi alterado na reunião com o utilizador que não ia ser guardado registo dela e é invocado checkout do impresso como os outros
            Return False
        End Get
    End Property

    Sub Print() Implements IAmReportButton.Print
        ' Print simulates a click, so it opens the same selection dialog.
        cmdReport.PerformClick()
    End Sub


    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click

        Dim EscolherDadosPE047 As New EscolherDadosPE047
        AddHandler EscolherDadosPE047.PodeImprimir, AddressOf PreparaValores
        ' Both year and month prefill the dialog. Only the year is used again later, read afresh
        ' in PreparaValores.
        EscolherDadosPE047.PopulateForm(ReportingHelper.Reporting_Folha_Vencimentos.Ano_Folha, ReportingHelper.Reporting_Folha_Vencimentos.Mes_Folha)
        EscolherDadosPE047.ShowDialog()
    End Sub

    Private Sub PreparaValores(ByVal LRubricas As List(Of InovarServices.DALDTOs.DTOVencimentoAbono), ByVal ListaFF As List(Of Integer))
        ' Everything GeraMapa and GearMapa read is copied into fields here, because the method
        ' handed to StartAsyncTask takes no arguments.
        _IDDaEscola = UserHelper.IDDaEscola
        _Ano = ReportingHelper.Reporting_Folha_Vencimentos.Ano_Folha
        _ListaRubricas = LRubricas
        _ListaFF = ListaFF
        _NomeImpressaoEscola = UserHelper.EscolaNomeEscolaImpressao
        _MoradaEscola = UserHelper.EscolaMoradaEscola
        _CodPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _TelefoneEscola = UserHelper.EscolaTelefoneEscola
        _FaxEscola = UserHelper.EscolaFaxEscola
        _EmailEscola = UserHelper.EscolaEmailEscola
        _Logotipos = UserHelper.LogotiposRelatoriosDataTable
        _TratarDiasHorarioIncompleto = UserHelper.TratarNumDiasSSHorIncompletos
        _NIFEscola = UserHelper.EscolaNIFEscola

        ' A new list per run keeps streams from an earlier run out of this download.
        _ListaPDF = New List(Of IO.Stream)


        AbreProgressBar()
    End Sub

    Private Sub AbreProgressBar()
        ' Resetting the error stops a failure from an earlier run from blocking MostraResultados
        ' now.
        _ErroBarraProgresso = ""

        StartAsyncTask(AddressOf GeraMapa, AddressOf MostraResultados, 600, "", Nothing)
    End Sub

    Private Sub GeraMapa()
        Try
            ' Each rubric gives one query and one export. An empty rubric list gives no PDFs, so
            ' the no-data message is shown.
            For Each Rubrica In _ListaRubricas
                Dim _Mapa As DataTable = ServicoImp.PrintMapa047(_IDDaEscola, _Ano, Rubrica.FK_Abono, _ListaFF, _TratarDiasHorarioIncompleto, _NIFEscola)

                ' For example, Classificacao_Economica A and Nome_Abono B give " - A (B)", which
                ' becomes the ClassifEconomica formula.
                Dim NomeRubrica = " - " & Rubrica.Classificacao_Economica & " (" & Rubrica.Nome_Abono & ")"
                ' The report is exported even when _Mapa is empty. When every export succeeds, the
                ' PDF count equals the rubric count.
                Dim pdfStream = GearMapa(_Ano, NomeRubrica, _Mapa)

                If (pdfStream IsNot Nothing) Then
                    _ListaPDF.Add(pdfStream)
                End If
            Next

        Catch ex As Exception
            ' An exception ends the loop. MostraResultados then shows only the error text, and any
            ' PDFs already made are not sent.
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Being in Finally, the task is marked finished after both success and failure.
            SetAsyncTaskAsFinished()
        End Try
    End Sub


    Private Sub MostraResultados()
        ' Trim makes an error string of only spaces count as no error.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Select Case _ListaPDF.Count
            ' Indica que não existem dados para imprimir
            Case 0
                Cursor = Cursors.Default
                Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            ' A single PDF is sent as it is, skipping the merge.
            Case 1
                SendFile(_ListaPDF(0), "FuncionariosPorRubricas.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
            Case Else
                SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), "FuncionariosPorRubricas.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
        End Select
    End Sub

    Private Function GearMapa(ByVal Ano As Integer, ByVal Rubrica As String, ByVal DT As DataTable) As IO.Stream
        Dim MyStream As IO.Stream = Nothing

        Using Doc As New PE047_AbonosPorRubrica
            ' Here Subreports(1) takes the logos and school name, and Subreports(0) the contact
            ' fields, the reverse of PE046.
            Doc.Subreports(1).Database.Tables(0).SetDataSource(_Logotipos)
            Doc.Subreports(1).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(_NomeImpressaoEscola) & "'"

            Doc.Database.Tables(0).SetDataSource(DT)
            Doc.DataDefinition.FormulaFields("AnoEconomico").Text = "'" & Ano & "'"
            Doc.DataDefinition.FormulaFields("ClassifEconomica").Text = "'" & Rubrica & "'"


            Doc.Subreports(0).DataDefinition.FormulaFields("NomeMod").Text = "'PE047'"
            Doc.Subreports(0).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(_MoradaEscola & " - " & _CodPostalEscola) & "'"
            Doc.Subreports(0).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(_TelefoneEscola) & "'"
            Doc.Subreports(0).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(_FaxEscola) & "'"
            Doc.Subreports(0).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(_EmailEscola) & "'"

            ' If the export yields nothing, Nothing is returned, and GeraMapa skips it.
            MyStream = Doc.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
        End Using

        Return MyStream
    End Function


    'Global Variables
    Private ServicoImp As New InovarServices.Pessoal.ImpressoesService

    Private _Ano As Integer = 0
    Private _ListaRubricas As New List(Of InovarServices.DALDTOs.DTOVencimentoAbono)
    ''' <summary>
    ''' Passed unchanged to PrintMapa047 for every rubric.
    ''' </summary>
    Private _ListaFF As New List(Of Integer)
    Private _ListaPDF As New List(Of IO.Stream)


    Private _IDDaEscola As Integer = 0
    Private _NomeImpressaoEscola As String = ""
    Private _MoradaEscola As String = ""
    Private _CodPostalEscola As String = ""
    Private _TelefoneEscola As String = ""
    Private _FaxEscola As String = ""
    Private _EmailEscola As String = ""
    Private _Logotipos As New DataTable

    Private _ErroBarraProgresso As String = ""

    ''' <summary>
    ''' This default is replaced in PreparaValores before any GeraMapa run.
    ''' </summary>
    Private _TratarDiasHorarioIncompleto As Boolean = True
    Private _NIFEscola As String = ""

End Class
