' Lets the user pick staff members and a year, then builds one salary record PDF per data table
' that the print service returns, and downloads the result. A click opens a selection dialog,
' whose PodeImprimir event calls PreparaValores. PreparaValores copies the chosen options and the
' school details into fields, then AbreProgressBar runs GeraMapa in the background and
' MostraResultados when it ends. GeraMapa fills _ListaPDF and _ErroBarraProgresso, which
' MostraResultados then reads. For this reason the fields must be set before the background task
' starts.
Imports System.IO

Imports CrystalDecisions.CrystalReports.Engine
Imports InovarMais.Core.Ext
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports InovarServices.Shared
Imports i9.Utilizadores.UI

Public Class PE32
    Inherits UserControlBase
    Implements IAmReportButton

    Private sImp As New ImpressoesServiceNew2()


    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is whatever tooltip is set on cmdReport, so the two stay in
            ' step.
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
            Return False
        End Get
    End Property


    Public Sub Print() Implements IAmReportButton.Print
        ' Printing from outside goes through the same click handler, so the selection dialog still
        ' appears.
        cmdReport.PerformClick()
    End Sub


#Region "Preparação e Inicialização das variáveis"

    Private _Ano As Integer = 0
    Private _AnoLetivo As Integer = 0
    Private _PorAnoLetivo As Boolean = False
    Private _ListaPKsPessoal As New List(Of Integer)
    Private _ListaPDF As New List(Of Stream)

    Private _IDDaEscola As Integer = 0
    Private _NomeImpressaoEscola As String = ""
    Private _MoradaEscola As String = ""
    Private _CodPostalEscola As String = ""
    Private _TelefoneEscola As String = ""
    Private _FaxEscola As String = ""
    Private _EmailEscola As String = ""

    Private _Logotipos As New DataTable

    ''' <summary>
    ''' An empty or blank value means the background run succeeded. Any other text is the full
    ''' exception from GeraMapa.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""


    ''' <summary>
    '''evento do Click do Botão
    ''' </summary>
    Private Sub cmdReport_Click(sender As System.Object, e As System.EventArgs) Handles cmdReport.Click
        ' A new dialog is built on each click, seeded with the staff list and the current staff
        ' key held by ReportingHelper.
        Dim efa As New EscolherFuncionariosAno With {.listaPKsPessoal = ReportingHelper.Reporting_ListaPKPessoal_MenuVencAbonos, .idFuncionario = ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVenc}

        ' The handler is attached to this fresh dialog only, so it fires once per dialog and never
        ' piles up across clicks.
        AddHandler efa.PodeImprimir, AddressOf PreparaValores

        efa.PopulateForm(False, False, False, True, True)
        efa.ShowDialog()
    End Sub


    Private Sub PreparaValores(ByVal L As List(Of Integer), ByVal Ano As Integer, ByVal ImpWord As Boolean, ByVal DividirA3A4 As Boolean, ImpressaoRetencaoGlobal As Boolean, ByVal AnoLetivo As Integer, ByVal PorAnoLetivo As Boolean)
        _IDDaEscola = UserHelper.IDDaEscola
        _Ano = Ano
        _AnoLetivo = AnoLetivo
        _PorAnoLetivo = PorAnoLetivo

        _ListaPKsPessoal = L

        _NomeImpressaoEscola = Utils.FazTexto(UserHelper.EscolaNomeEscolaImpressao)
        _MoradaEscola = Utils.FazTexto(UserHelper.EscolaMoradaEscola)
        _CodPostalEscola = Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola)
        _TelefoneEscola = UserHelper.EscolaTelefoneEscola
        _FaxEscola = UserHelper.EscolaFaxEscola
        _EmailEscola = UserHelper.EscolaEmailEscola

        _Logotipos = UserHelper.LogotiposRelatoriosDataTable

        ' The list is replaced on each run so that PDFs from an earlier run are never sent again.
        _ListaPDF = New List(Of Stream)

        ' The options are stored before this check. An empty selection shows a message and no
        ' background task is started.
        If _ListaPKsPessoal.Count = 0 Then
            Utils.MostraMessageBox("Impressões", "Não indicou o Funcionário/Docente")
            Exit Sub
        End If

        AbreProgressBar()
    End Sub


    Private Sub AbreProgressBar()
        _ErroBarraProgresso = ""
        ' GeraMapa runs as the worker and MostraResultados as the completion step. The error text
        ' is cleared first so an earlier failure does not block this run.
        StartAsyncTask(New Action(AddressOf GeraMapa), New Action(AddressOf MostraResultados), 300, "", Nothing)
    End Sub

#End Region

#Region "Geração dos PDFs"
    Private Sub GeraMapa()
        Try
            ' Each DataTable returned yields one PDF, exported in the same order.
            Dim DTs = sImp.ImprimirMapa032(_IDDaEscola, _Ano, _ListaPKsPessoal, False, _PorAnoLetivo, _AnoLetivo)

            For Each DT In DTs
                Dim PDF = GearMapa(_Ano, DT, _NomeImpressaoEscola, _MoradaEscola, _CodPostalEscola, _TelefoneEscola, _FaxEscola, _EmailEscola, _Logotipos)
                If PDF IsNot Nothing Then
                    _ListaPDF.Add(PDF)
                End If
            Next
        Catch ex As Exception
            ' Any PDFs built before the failure stay in the list, but MostraResultados stops on
            ' the error and sends none of them.
            _ErroBarraProgresso = ex.ToString
        Finally
            ' The task is marked finished even when the service or the report fails, so the
            ' completion step still runs.
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Public Function GearMapa(ByVal Ano As Integer, ByVal DT As DataTable, ByVal NomeImpressaoEscola As String, ByVal MoradaEscola As String, ByVal CodPostalEscola As String, ByVal TelefoneEscola As String, ByVal FaxEscola As String, EmailEscola As String, ByVal Logotipos As DataTable) As Stream
        ' The report is declared outside the Try so the Finally block can dispose it even when
        ' filling the formulas throws.
        Dim rd As PE032_Ficha_Vencimentos = Nothing

        Dim PDF As Stream = Nothing
        Try

            rd = New PE032_Ficha_Vencimentos()

            rd.Subreports(0).Database.Tables(0).SetDataSource(Logotipos)
            ' Formula text is wrapped in single quotes so Crystal treats the value as a string
            ' literal.
            rd.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & NomeImpressaoEscola & "'"

            rd.Database.Tables(0).SetDataSource(DT)

            Dim Colaborador As Integer = 0
            Dim Nome As String = ""
            Dim Categoria As String = ""

            ' Only the first row with a non-zero Processo supplies the header values. If there is
            ' none, the header keeps 0 and empty strings.
            For Each Linha As DataRow In DT.Select("Processo <> 0")
                Colaborador = Linha.Item("Processo")
                Nome = Linha.Item("Nome")
                Categoria = Linha.Item("Categoria")
                Exit For
            Next

            ' Verifica se é escolhido print por ano ou por ano letivo
            If _PorAnoLetivo Then
                ' This reads the fields set by PreparaValores, not a parameter. For example, an
                ' AnoLetivo of 2023 prints "2023/2024".
                Dim Periodo As String = _AnoLetivo & "/" & (_AnoLetivo + 1)
                rd.DataDefinition.FormulaFields.Item("AnoCivil").Text = "'" & Periodo & "'"
            Else
                rd.DataDefinition.FormulaFields.Item("AnoCivil").Text = "'" & Ano & "'"
            End If

            rd.DataDefinition.FormulaFields.Item("Processo").Text = "'" & Colaborador & "'"
            rd.DataDefinition.FormulaFields.Item("Nome").Text = "'" & Utils.FazTexto(Nome) & "'"
            rd.DataDefinition.FormulaFields.Item("Categoria").Text = "'" & Utils.FazTexto(Categoria) & "'"

            For i As Integer = 1 To 8
                ' The column labels come from the first row. A table with no rows throws here, and
                ' GeraMapa records that as the error.
                rd.DataDefinition.FormulaFields.Item("Abono" & i).Text = "'" & CStr(DT.Rows(0)("Abono" & i & "Texto")) & "'"
            Next

            For i As Integer = 1 To 4
                rd.DataDefinition.FormulaFields.Item("Desconto" & i).Text = "'" & CStr(DT.Rows(0)("Desconto" & i & "Texto")) & "'"
            Next


            ' Subreport 1 carries the model code and the school contact footer. Subreport 0
            ' carries the logos and the school name.
            rd.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE032'"
            rd.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & MoradaEscola & " - " & CodPostalEscola & "'"
            rd.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(TelefoneEscola) & "'"
            rd.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(FaxEscola) & "'"
            rd.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(EmailEscola) & "'"

            ' The stream is taken before the Finally block disposes the report document.
            PDF = rd.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
        Finally
            If rd IsNot Nothing Then
                rd.Dispose()
            End If
        End Try

        Return PDF
    End Function

#End Region


    ''' <summary>
    ''' Apresenta o resultado dos PDFs 
    ''' </summary>
    Private Sub MostraResultados()
        ' Any recorded error suppresses all output and shows the error popup instead.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        ' No PDFs shows a message, one PDF is sent as it is, and several are merged into one file.
        ' Each case downloads under the same name.
        Select Case _ListaPDF.Count
            Case 0
                Me.Cursor = Gizmox.WebGUI.Forms.Cursors.[Default]
                Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            Case 1
                Me.SendFile(_ListaPDF(0), "FichaVencimentos.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
            Case Else
                Me.SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), "FichaVencimentos.pdf", InovarMais.Core.Shared.DownloadContentType.PDF)
        End Select

    End Sub


End Class
