' Builds a monthly map of faltas entries as one Crystal Reports export per page and sends them to
' the user as a download. The button click loads school and session data, then opens a year and
' month dialog whose PodeImprimir event calls GeraMapa. GeraMapa splits the month's entries into
' one férias list and pages of normal entries, then starts an async task that runs ConstroiMapa
' and, afterwards, MostraResultados. ConstroiMapa renders each page through GeraImpressao into
' _ListaPDFs, and MostraResultados reads that list and _ErroBarraProgresso, which the task fills.
Imports Gizmox.WebGui.Forms
Imports InovarDAL
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarMais.Core.Ext
Imports i9.Services
Imports i9.Web
Imports InovarServices.DALDTOs
Imports InovarMais.Core
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web

Public Class PE045
    Inherits UserControlBase
    Implements IAmReportButton

    Private _anoCivil As Integer = 0
    Private _Mes As Integer = 0
    Private _MesTexto As String = ""

    Private _LogotiposRelatoriosDataTable As DataTable = New DataTable

    Private _EscolaNomeEscolaImpressao As String = ""

    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""

    ''' <summary>
    ''' Holds one exported stream per rendered page, in Excel or PDF format depending on _ImpExcel,
    ''' for MostraResultados to send.
    ''' </summary>
    Private _ListaPDFs As List(Of IO.Stream) = New List(Of IO.Stream)

    ''' <summary>
    ''' Férias-type entries shared by every page. GeraMapa pads this list to at least five entries.
    ''' </summary>
    Private _LFaltasFerias As List(Of DTOFaltas) = New List(Of DTOFaltas)
    ''' <summary>
    ''' Pages of normal entries. GeraMapa closes each page at 16 entries, and ConstroiMapa pads
    ''' shorter pages to 16.
    ''' </summary>
    Private _LFaltasNormais As List(Of List(Of DTOFaltas)) = New List(Of List(Of DTOFaltas))
    Private _MostrasubReport As Boolean = False

    ''' <summary>
    ''' Any exception text from the async task. A non-empty value makes MostraResultados show the
    ''' error instead of any output.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

    Private _FKEscolaExerce As Integer = 0
    Private _NomeEscolaExerce As String = ""

    Private _ImpExcel As Boolean = False

    Private _IncluirNumeroProcessoMunic As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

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
            Return False
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click

        Dim relatorio = ReportingHelper.Reporting_PK_Pessoal_ListaPessoal

        _anoCivil = UserHelper.AnoCivilAtivoNaSessao

        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable

        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao

        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola

        ' Clear the lists here so a second run does not append to the pages and streams from the
        ' previous one.
        _LFaltasFerias.Clear()
        _LFaltasNormais.Clear()
        _ListaPDFs.Clear()

        Dim frm As New EscolherAnoMes
        frm.PopulateForm(True, False, True, True)
        ' The dialog raises PodeImprimir with the chosen values, and that event is the only path
        ' into GeraMapa.
        AddHandler frm.PodeImprimir, AddressOf GeraMapa
        frm.ShowDialog()

    End Sub

    Private Sub GeraMapa(ByVal Ano As Integer, ByVal Mes As Integer, MesTexto As String, ImpSubReport As Boolean, FKEscolaExerce As Integer, NomeEscolaExerce As String, ByVal ImpExcel As Boolean, ByVal IncluirNumeroProcesso As Boolean)

        Me.Cursor = Cursors.WaitCursor

        ' These values overwrite the session year set in the click handler, so the dialog's choice
        ' of year is the one used from here on.
        _anoCivil = Ano
        _Mes = Mes
        _MesTexto = MesTexto
        _MostrasubReport = ImpSubReport

        _ErroBarraProgresso = ""

        _FKEscolaExerce = FKEscolaExerce
        _NomeEscolaExerce = NomeEscolaExerce

        _ImpExcel = ImpExcel

        _IncluirNumeroProcessoMunic = IncluirNumeroProcesso

        Dim Service As FaltasService = New FaltasService

        ' Codes in this list decide whether an entry goes to the férias list or to the paged
        ' normal list.
        Dim ListaMEsFaltasFerias = Service.GetListaFaltasFerias()
        Dim LFaltasPaginaNormal As List(Of DTOFaltas) = New List(Of DTOFaltas)
        Dim ContaPaginaNormal As Integer = 1

        Dim FIMLFaltasNormais As Boolean = False

        For Each Falta In Service.GetListaFaltasDoMes(_anoCivil, _Mes, False, _FKEscolaExerce)

            ' Entries with Cod_ME 73 are dropped unless their letter is F98.
            If Falta.Cod_ME = 73 AndAlso Falta.Letra <> "F98" Then
                Continue For
            End If

            'Mapa de Ferias
            If ListaMEsFaltasFerias.Contains(Falta.Cod_ME) Then
                _LFaltasFerias.Add(Falta)
            Else
                ' The counter starts at 1 and is 16 after 15 entries have been added. The 16th
                ' entry is then added, a copy of the page is stored, and the working list is
                ' cleared and restarts at 1. Each closed page therefore holds exactly 16 entries.
                If ContaPaginaNormal = 16 Then
                    'Estamos no proximo mapa
                    FIMLFaltasNormais = True
                    ContaPaginaNormal = 1
                    LFaltasPaginaNormal.Add(Falta)
                    Dim TL As List(Of DTOFaltas) = New List(Of DTOFaltas)
                    ' The stored page must be a copy because the working list is cleared and
                    ' reused right after.
                    TL.AddRange(LFaltasPaginaNormal)
                    _LFaltasNormais.Add(TL)
                    LFaltasPaginaNormal.Clear()
                Else
                    FIMLFaltasNormais = False
                    LFaltasPaginaNormal.Add(Falta)
                    ContaPaginaNormal = ContaPaginaNormal + 1
                End If
            End If
        Next

        ' Stores the unfinished last page, which is the working list itself rather than a copy. An
        ' empty page is also stored when there were no normal entries, but not when the last entry
        ' exactly closed a page.
        If FIMLFaltasNormais = False Then
            _LFaltasNormais.Add(LFaltasPaginaNormal)
        End If

        ' Count <= 4 pads with blank entries until at least five exist. Blank letters are "", so
        ' GeraImpressao leaves them out of the legend.
        While _LFaltasFerias.Count <= 4
            _LFaltasFerias.Add(New DTOFaltas(0, "", "", 0, Nothing))
        End While

        Me.Cursor = Cursors.Default

        ' LANÇA A BARRA DE PROGRESSO
        _ErroBarraProgresso = ""
        ' The cursor is reset before this call because the rendering runs in ConstroiMapa under
        ' the async task, with MostraResultados as the completion step.
        Me.StartAsyncTask(AddressOf ConstroiMapa, AddressOf MostraResultados, 300, "", Nothing)

    End Sub

    Private Sub ConstroiMapa()

        Try

            Dim ServiceImp As New ImpressoesService

            For index = 0 To _LFaltasNormais.Count - 1

                Dim LFaltas = _LFaltasNormais(index)

                ' Pads each page to at least 16 entries, so the page always fills Faltas1 to
                ' Faltas16 in GeraImpressao.
                While LFaltas.Count <= 15
                    LFaltas.Add(New DTOFaltas(0, "", "", 0, Nothing))
                End While

                Dim DT As DataTable = ServiceImp.PrintMapa045(_anoCivil, _Mes, _LFaltasFerias, LFaltas, _FKEscolaExerce, _IncluirNumeroProcessoMunic)

                ' A page whose service call returns no rows produces no stream.
                If DT.Rows.Count = 0 Then
                    Continue For
                End If

                Me.GeraImpressao(DT, LFaltas)

            Next

        Catch ex As Exception
            ' Capturing the exception stops the remaining pages, and MostraResultados later shows
            ' this text.
            _ErroBarraProgresso = ex.ToString

        Finally
            ' Runs on success and on error, so the task is always marked finished and
            ' MostraResultados can run.
            Me.SetAsyncTaskAsFinished()

        End Try

    End Sub

    ''' <summary>
    ''' Renders one page. DT supplies the main data, the legend subreport lists every non-blank
    ''' letter, and formula fields carry the header, school details and each column letter.
    ''' </summary>
    Private Sub GeraImpressao(ByVal DT As DataTable, ByVal LFaltas As List(Of DTOFaltas))

        Dim LegendaFaltas As DataTable = New DataTable
        Dim LegendaTotal As String = ""


        LegendaFaltas.Columns.Add("Legenda", GetType(String))
        LegendaFaltas.AcceptChanges()

        Dim LegendaLinha As String

        ' The legend takes the férias letters first and then this page's letters, all joined into
        ' LegendaTotal with " ; ". For example, letters A and B with descriptions X and Y give "A
        ' » X ; B » Y".
        For Each Falta In _LFaltasFerias
            If Falta.Letra <> "" Then
                LegendaLinha = Falta.Letra & " » " & Falta.Descricao
                LegendaFaltas.Rows.Add(LegendaLinha)
                If Trim(LegendaTotal) = "" Then
                    LegendaTotal = LegendaLinha
                Else
                    LegendaTotal = LegendaTotal & " ; " & LegendaLinha
                End If
            End If
        Next

        LegendaFaltas.AcceptChanges()

        For Each Falta In LFaltas

            If Falta.Letra <> "" Then
                LegendaLinha = Falta.Letra & " » " & Falta.Descricao
                LegendaFaltas.Rows.Add(LegendaLinha)
                If Trim(LegendaTotal) = "" Then
                    LegendaTotal = LegendaLinha
                Else
                    LegendaTotal = LegendaTotal & " ; " & LegendaLinha
                End If
            End If
        Next

        LegendaFaltas.AcceptChanges()

        Using _Report As CrystalDecisions.CrystalReports.Engine.ReportDocument = New PE045_RelacaoFaltas_PessoalNaoDocente()

            _Report.Subreports.Item(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
            ' Formula text is wrapped in single quotes so Crystal treats the value as a string
            ' literal.
            _Report.Subreports.Item(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(_EscolaNomeEscolaImpressao) & "'"

            _Report.Database.Tables(0).SetDataSource(DT)
            _Report.Subreports(2).Database.Tables(0).SetDataSource(LegendaFaltas)

            Dim AnoFrase As String = CStr(_anoCivil)

            ' Appends the school to the year when one was chosen, giving the year followed by " -
            ' " and the school name.
            If _NomeEscolaExerce <> "" Then
                AnoFrase = AnoFrase & " - " & _NomeEscolaExerce
            End If

            _Report.DataDefinition.FormulaFields("Ano").Text = "'" & FazTexto(AnoFrase) & "'"
            _Report.DataDefinition.FormulaFields("Mes").Text = "'" & _MesTexto & "'"
            _Report.DataDefinition.FormulaFields("Legenda").Text = "'" & FazTexto(LegendaTotal) & "'"
            ' Concatenating with "" turns the Boolean into the text True or False for the formula.
            _Report.DataDefinition.FormulaFields("MostraSubReportLegenda").Text = _MostrasubReport & ""

            Dim Conta As Integer = 0

            ' Numbers the formula fields from 1 in list order, so the first férias entry sets
            ' Ferias1 and the first page entry sets Faltas1.
            For Each FaltaFeria In _LFaltasFerias
                Conta = Conta + 1
                _Report.DataDefinition.FormulaFields("Ferias" & Conta).Text = "'" & FaltaFeria.Letra & "'"
            Next

            Conta = 0

            For Each LM In LFaltas
                Conta = Conta + 1
                _Report.DataDefinition.FormulaFields("Faltas" & Conta).Text = "'" & LM.Letra & "'"
            Next

            'DADOS DA ESCOLA
            _Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE045'"

            _Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(_EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola) & "'"
            _Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(_EscolaTelefoneEscola) & "'"
            _Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(_EscolaFaxEscola) & "'"
            _Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(_EscolaEmailEscola) & "'"

            ' A single export call produces either an Excel stream or a PDF stream according to
            ' the dialog choice. A Nothing result adds no stream to the list.
            Dim _StreamPDF = _Report.ExportToStream(If(_ImpExcel = True, ExportFormatType.Excel, ExportFormatType.PortableDocFormat))
            If _StreamPDF IsNot Nothing Then
                _ListaPDFs.Add(_StreamPDF)
            End If


        End Using

    End Sub

    Private Sub MostraResultados()

        ' Errors are checked before output, so a failure on any page sends nothing, even if
        ' earlier pages were rendered.
        If Trim(Me._ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        If _ListaPDFs.Count = 0 Then
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para imprimir")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        If _ImpExcel = True Then

            ' A single Excel export is sent as it is. Several Excel exports are zipped, because
            ' separate spreadsheets are not merged into one file.
            If _ListaPDFs.Count = 1 Then
                SendFile(_ListaPDFs(0), NomeReduzidoRelatorio & ".xls", InovarMais.Core.Shared.DownloadContentType.Excel)
            Else
                SendFile(Zip.CompressStreamsToByteArray(_ListaPDFs, ".xls"), NomeReduzidoRelatorio & ".zip", InovarMais.Core.Shared.DownloadContentType.Excel)
            End If
        Else
            ' In PDF mode every page is merged into one document, even when there is only one
            ' stream.
            SendFile(JuntarVariosPDFsNumSo(Me, _ListaPDFs), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)

        End If

        Me.Cursor = Cursors.Default

    End Sub

End Class
