' Produces an accrued service-time report for one or more staff members, exported as PDF, Word or
' Excel. A click copies school and user details into fields and then branches. Professors and
' non-teaching assistants print only the person already chosen in ReportingHelper, through a
' format dialog handled by ImprimirMapa. Other users pick staff in a selection dialog handled by
' GeraMapa, which runs GerarMapas under a progress bar. Both paths call GeraRelatorio once per
' person, and each call appends an exported stream to _ListaR. MostraImpressao then sends a single
' file, a zip or a merged PDF. The format flags, stream list and error text are shared state that
' each click resets.
Imports Gizmox.WebGUI.Forms
Imports System.IO
Imports Telerik.Reporting
Imports InovarMais.Core.Shared

Partial Public Class PE099
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' Used only by GeraRelatorio to choose between the two report layouts; the other methods
    ''' create their own local service.
    ''' </summary>
    Private sPessoal As New InovarServices.Pessoal.PessoalService
    ''' <summary>
    ''' Word is tested before Excel everywhere, so Word wins when both flags are set, and PDF is
    ''' produced when neither is.
    ''' </summary>
    Private _ImpWord As Boolean = False
    Private _ImpExcel As Boolean = False
    ''' <summary>
    ''' Holds exception text from a run. A non-blank value makes MostraImpressao show the error
    ''' popup instead of sending any file.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' The progress form is keyed by "PE099_" plus the user's IP captured on click.
    ''' </summary>
    Private PBar As TaskBarEx.FrmProgressBar
    Private _LogUtilizadorIP As String = ""
    ''' <summary>
    ''' Holds one exported stream per person, in the order GeraRelatorio runs. MostraImpressao uses
    ''' the count to choose between a single file and a combined one.
    ''' </summary>
    Private _ListaR As New List(Of Stream)
    ''' <summary>
    ''' Maps each staff key to a display name. The keys drive the report loop and the names feed the
    ''' progress messages.
    ''' </summary>
    Private _DictPessoal As New Dictionary(Of Integer, String)

    ''' <summary>
    ''' These hold values copied from UserHelper on click. GeraRelatorio reads them instead of
    ''' UserHelper, so they must be filled before any report is built.
    ''' </summary>
    Private _LogotiposRelatoriosDataTable As New DataTable
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""
    Private _EscolaEscolaContinente As Boolean = False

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

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' The copy comes first because both dialogs' callbacks build reports from these fields.
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _EscolaEscolaContinente = UserHelper.EscolaEscolaContinente

        ' Clears the previous run's error, streams and format so none of them carry into this one.
        _ErroBarraProgresso = ""
        _ListaR.Clear()
        _ImpExcel = False
        _ImpWord = False


        ' These users may print only the person already selected in ReportingHelper. A key of 0
        ' means nobody was chosen, so they get a warning and nothing prints.
        If UserHelper.TipoUtilizadorProgramaProfessor = True OrElse UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente Then

            If ReportingHelper.Reporting_PK_Pessoal_ListaPessoal = 0 Then
                Utils.MostraMessageBox("Impressões", "Não indicou o Docente")
            Else

                ' The value is True for non-teaching assistants and False for professors, and it
                ' is passed as both PopulateForm arguments.
                Dim SoImpRel As Boolean = Not UserHelper.TipoUtilizadorProgramaProfessor

                Dim frmEscolherFormatoRelatorio As New EscolherFormatoRelatorio
                ' ImprimirMapa handles PodeImprimir and receives the chosen format and a file
                ' extension.
                AddHandler frmEscolherFormatoRelatorio.PodeImprimir, AddressOf ImprimirMapa
                frmEscolherFormatoRelatorio.PopulateForm(SoImpRel, SoImpRel)
                frmEscolherFormatoRelatorio.ShowDialog()
            End If

        Else


            ' The current ReportingHelper key is passed as idFuncionario. PodeImprimir delivers a
            ' key-to-name dictionary plus Word and Excel flags to GeraMapa.
            Dim frmEscolherFuncionarios As New EscolherFuncionarios
            frmEscolherFuncionarios.listaPKsPessoal = New List(Of Integer)
            frmEscolherFuncionarios.idFuncionario = ReportingHelper.Reporting_PK_Pessoal_ListaPessoal
            frmEscolherFuncionarios.impressaoListaAntiguidade = False
            frmEscolherFuncionarios.impressaoRetencaoFonte = False
            AddHandler frmEscolherFuncionarios.PodeImprimir, AddressOf GeraMapa
            frmEscolherFuncionarios.PopulateForm(True, True, True)
            frmEscolherFuncionarios.ShowDialog()

        End If


    End Sub

    ''' <summary>
    ''' Stores the selection and flags, then runs GerarMapas as the progress-bar task, with
    ''' MostraImpressao registered through Terminou before RunTask starts.
    ''' </summary>
    Private Sub GeraMapa(ByVal ListaPKPessoal As Dictionary(Of Integer, String), ByVal ImpWord As Boolean, ByVal ImpExcel As Boolean)
        _ImpWord = ImpWord
        _ImpExcel = ImpExcel

        _DictPessoal = ListaPKPessoal
        _ListaR.Clear()
        _ErroBarraProgresso = ""

        PBar = New TaskBarEx.FrmProgressBar("PE099_" & _LogUtilizadorIP, True)
        PBar.SetTitle("Tempo de Serviço")
        PBar.Terminou(AddressOf MostraImpressao)
        Try
            PBar.RunTask(AddressOf GerarMapas)
        Catch ex As Exception
            ' An exception thrown by RunTask itself is stored in the same shared error field that
            ' GerarMapas uses.
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    ''' <summary>
    ''' An error shows a popup and an empty list shows a message. For Word, one stream is sent as
    ''' TempoServico.doc, and several are zipped with .doc entries into TempoServico.zip; Excel
    ''' works the same with .xls. Otherwise every PDF is merged into one TempoServico.pdf. For
    ''' example, three people in PDF give one merged file, and two people in Word give a zip.
    ''' </summary>
    Private Sub MostraImpressao()

        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else

            Me.Cursor = Cursors.WaitCursor

            If _ListaR.Count > 0 Then

                If _ImpWord Then

                    If _ListaR.Count = 1 Then

                        SendFile(_ListaR.Item(0), "TempoServico.doc", DownloadContentType.Word)

                    Else

                        SendFile(InovarServices.Zip.CompressStreamsToByteArray(_ListaR, ".doc"), "TempoServico.zip", DownloadContentType.Word)

                    End If

                ElseIf _ImpExcel Then

                    If _ListaR.Count = 1 Then

                        SendFile(_ListaR.Item(0), "TempoServico.xls", DownloadContentType.XLS)

                    Else

                        SendFile(InovarServices.Zip.CompressStreamsToByteArray(_ListaR, ".xls"), "TempoServico.zip", DownloadContentType.XLS)

                    End If

                Else

                    SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaR), "TempoServico.pdf", DownloadContentType.PDF)

                End If

            Else
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
            End If

        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub GerarMapas()

        Dim sPessoal As New InovarServices.Pessoal.ImpressoesService
        Dim DT As List(Of DataTable)
        Dim i As Integer
        Dim Fmt As DownloadContentType
        Dim ListaPKPessoal As List(Of Integer)
        Me.Cursor = Cursors.WaitCursor

        Try

            If PBar IsNot Nothing Then
                ' The range runs from 1 to Count+1 while i counts from 1 to Count. With 3 people,
                ' progress is reported as 1, 2 and 3 against a maximum of 4.
                PBar.SetMinMaxProgressBar(1, _DictPessoal.Count + 1)
            End If

            i = 1
            Fmt = DownloadContentType.PDF

            If _ImpExcel Then
                Fmt = DownloadContentType.XLS
            End If

            ' The Word check comes last, so it takes precedence over Excel when both flags are
            ' set.
            If _ImpWord Then
                Fmt = DownloadContentType.Word
            End If


            ListaPKPessoal = _DictPessoal.Keys.ToList

            ' Each person is fetched and rendered on their own with a one-item key list, so each
            ' gets a separate stream. The progress text reads, for example, "» name (2 de 5)".
            For Each PKPessoal In _DictPessoal.Keys

                If PBar IsNot Nothing Then
                    PBar.ReportProgress(i, "", "» " & _DictPessoal.Item(PKPessoal) & " (" & i & " de " & _DictPessoal.Count & ")")
                End If


                DT = sPessoal.PrintMapa099(New List(Of Integer) From {PKPessoal}, _EscolaEscolaContinente)
                GeraRelatorio(DT, Fmt, PKPessoal)
                i = i + 1

            Next

        Catch ex As Exception
            ' Any failure stops the loop. Streams already built stay in _ListaR, but the non-blank
            ' error makes MostraImpressao show the error instead.
            _ErroBarraProgresso = ex.ToString
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Single-person path with no progress bar. The format sets the flags, which the click reset to
    ''' False, so a PDF leaves both unset. Data comes from the ReportingHelper key with the live
    ''' UserHelper continent flag, and MostraImpressao sends the result directly.
    ''' </summary>
    Private Sub ImprimirMapa(ByVal formato As DownloadContentType, ByVal ExtensaoFicheiro As String)
        Dim sPessoal As New InovarServices.Pessoal.ImpressoesService
        Dim DT As List(Of DataTable)
        Dim Fmt As DownloadContentType
        Dim ListaPKPessoal As List(Of Integer)
        Me.Cursor = Cursors.WaitCursor

        Fmt = formato
        If Fmt = DownloadContentType.Word Then
            _ImpWord = True
        End If
        If Fmt = DownloadContentType.XLS Then
            _ImpExcel = True
        End If

        ListaPKPessoal = New List(Of Integer)
        ListaPKPessoal.Add(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal)

        DT = sPessoal.PrintMapa099(ListaPKPessoal, UserHelper.EscolaEscolaContinente)
        GeraRelatorio(DT, Fmt, ReportingHelper.Reporting_PK_Pessoal_ListaPessoal)

        MostraImpressao()
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Uses PE099a by default and switches to PE099 when VerificaEDocente returns true for the
    ''' person. Only the first table in the list is used.
    ''' </summary>
    Private Sub GeraRelatorio(ByVal LDT As List(Of DataTable), ByVal formato As DownloadContentType, ByVal FKPessoal As Integer)
        Dim RelDados As CrystalDecisions.CrystalReports.Engine.ReportDocument

        RelDados = New PE099a_TempoServicoAcumulado
        If sPessoal.VerificaEDocente(FKPessoal) Then
            RelDados = New PE099_TempoServicoAcumulado
        End If

        Using RelDados

            Dim DT As DataTable = LDT(0)

            Dim TipoDocFaltaDisc As String = ""
            Dim TipoDocFaltaAssist As String = ""
            Dim TipoDocFaltaInjust As String = ""
            Dim TipoDocPerdaVenci As String = ""

            Dim NomeFunc As String = ""
            Dim NumMecFunc As String = ""

            ' Name and number come from the first row. An empty table leaves them blank and
            ' produces no absence codes or legend.
            If DT.Rows.Count > 0 Then
                NomeFunc = DT.Rows(0).Item("Nome")
                NumMecFunc = DT.Rows(0).Item("Processo")
            End If

            Dim LegendaFaltas As String = ""

            ' When any row has a nonzero value in one of the four columns, its code F-1 to F-4 is
            ' turned on and its legend text is appended, joined by "; " in fixed order. If only
            ' AssistFam and Injust are nonzero, Falta2 is "F-2", Falta3 is "F-3", and the legend
            ' is the F-2 text followed by "; F-3 » Faltas Injustificadas".
            Dim dtFaltaDisc As DataRow() = DT.Select("Doenca <> 0")
            If dtFaltaDisc.Count > 0 Then
                TipoDocFaltaDisc = "F-1"

                LegendaFaltas = "F-1 » Doença / Doença com Internamento Hospitalar / Doença - Junta Médica / Doença (Prolongada) / Consultas Médicas e Exames / Tratamento (Ambulatório - Próprio) / Doença Decorrente de Deficiência de Funcionário"

            End If

            Dim dtFaltaAssist As DataRow() = DT.Select("AssistFam <> 0")
            If dtFaltaAssist.Count > 0 Then
                TipoDocFaltaAssist = "F-2"

                If Trim(LegendaFaltas) = "" Then
                    LegendaFaltas = "F-2 » Faltas Por Assistênca a Familiares ... "
                Else
                    LegendaFaltas = LegendaFaltas & "; F-2 » Faltas Por Assistênca a Familiares ..."
                End If

            End If

            Dim dtFaltaInjust As DataRow() = DT.Select("Injust <> 0")
            If dtFaltaInjust.Count > 0 Then
                TipoDocFaltaInjust = "F-3"

                If Trim(LegendaFaltas) = "" Then
                    LegendaFaltas = "F-3 » Faltas Injustificadas"
                Else
                    LegendaFaltas = LegendaFaltas & "; F-3 » Faltas Injustificadas"
                End If

            End If

            Dim dtFaltaPerdaVenci As DataRow() = DT.Select("PerdaVenc <> 0")
            If dtFaltaPerdaVenci.Count > 0 Then
                TipoDocPerdaVenci = "F-4"

                If Trim(LegendaFaltas) = "" Then
                    LegendaFaltas = "F-4 » Faltas com Perda de Vencimento"
                Else
                    LegendaFaltas = LegendaFaltas & "; F-4 » Faltas com Perda de Vencimento"
                End If

            End If


            ' The header and footer subreports are filled from the copied fields, with the logo
            ' table and school name in subreport 0 and contact details in subreport 1.
            RelDados.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
            RelDados.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

            RelDados.Database.Tables(0).SetDataSource(DT)

            RelDados.DataDefinition.FormulaFields("Nome").Text = "'" & Utils.FazTexto(NomeFunc) & "'"
            RelDados.DataDefinition.FormulaFields("NumFunc").Text = "'" & NumMecFunc & "'"

            RelDados.DataDefinition.FormulaFields("Falta1").Text = "'" & TipoDocFaltaDisc & "'"
            RelDados.DataDefinition.FormulaFields("Falta2").Text = "'" & TipoDocFaltaAssist & "'"
            RelDados.DataDefinition.FormulaFields("Falta3").Text = "'" & TipoDocFaltaInjust & "'"
            RelDados.DataDefinition.FormulaFields("Falta4").Text = "'" & TipoDocPerdaVenci & "'"

            RelDados.DataDefinition.FormulaFields("LegendaFaltas").Text = "'" & LegendaFaltas & "'"

            RelDados.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE099'"
            RelDados.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_EscolaMoradaEscola) & " - " & Utils.FazTexto(_EscolaCodigoPostalEscola) & "'"
            RelDados.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
            RelDados.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
            RelDados.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"


            ' The export format follows the shared flags, with Word ahead of Excel. Each stream is
            ' appended for MostraImpressao, and the report itself is disposed when the Using block
            ' ends.
            If _ImpWord Then

                _ListaR.Add(RelDados.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows))

            ElseIf _ImpExcel Then

                _ListaR.Add(RelDados.ExportToStream(CrystalDecisions.Shared.ExportFormatType.Excel))

            Else

                _ListaR.Add(RelDados.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat))

            End If

        End Using

    End Sub


End Class
