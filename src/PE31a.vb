' Produces the PE031 IRS withholding statements for employees chosen in a dialog, as one PDF, a
' single Word file or a zip of Word files. The report button opens the employee-selection dialog,
' and the dialog's print event calls PreparaValores. PreparaValores copies the year, school
' details, user identity and options into fields, then AbreProgress starts a progress-bar task
' that runs GeraMapa. GeraMapa logs the RGPD access, fetches the data tables, renders each table
' through ImprimeP031 and collects the streams. MostraResultados runs when the task finishes and
' reads that shared state, so the fields must be filled before AbreProgress is called.
Imports Pessoal.UserHelper
Imports InovarMais.Core.Shared
Imports System.Collections.Generic
Imports System.Linq
Imports System.Web
Imports InovarMais.Core.Web
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports MembershipRolesProfiles
Imports InovarServices
Imports RGPD_UI

Public Class PE31a
    Inherits UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' Holds the exception text from GeraMapa or AbreProgress. Any non-blank value makes
    ''' MostraResultados show it instead of sending files, so PreparaValores clears it for each run.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Holds one exported stream per rendered DataTable. PreparaValores replaces the list on each
    ''' run so results from an earlier print are not resent.
    ''' </summary>
    Private _ListaPDF As New List(Of IO.Stream)
    Private _IDDaEscola As Integer = 0
    Private _NomeImpressaoEscola As String = ""
    Private _MoradaEscola As String = ""
    Private _CodPostalEscola As String = ""
    Private _TelefoneEscola As String = ""
    Private _FaxEscola As String = ""
    Private _EmailEscola As String = ""
    ''' <summary>
    ''' This logo table is bound to the first subreport of every generated report.
    ''' </summary>
    Private _Logotipos As New DataTable
    Private _NIFEscola As String = ""
    Private _NomeEscola As String = ""
    ''' <summary>
    ''' Holds the employee keys picked in the dialog, which are used both for the RGPD log and for
    ''' the data request.
    ''' </summary>
    Private _ListaPKPessoal As New List(Of Integer)
    ''' <summary>
    ''' From 2013 on, the year selects the newer service call and report layouts; 0 falls back to
    ''' the program's civil year.
    ''' </summary>
    Private _Ano As Int32 = 0
    Private _ImpWord As Boolean = False
    Private _Dividir_A3_A4 As Boolean = False
    Private _ImpRetencaoGlobal As Boolean = False

    ''' <summary>
    ''' This user identity is captured so the RGPD log and the progress-bar key do not depend on
    ''' reading UserHelper inside the task.
    ''' </summary>
    Private _LogIP As String = ""

    Private _TipoUtilizadorProgramaNome As String = ""
    Private _TipoIDUtilizadorProgramaPKUtilizador As Integer = 0
    Private _TipoIDUtilizadorProgramaPKPessoal As Integer = 0
    Private _LogUtilizadorIP As String = ""

    Private sImpressao As New InovarServices.Pessoal.ImpressoesService
    Private PBar As TaskBarEx.FrmProgressBar

#Region " TT"

    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is taken from the button's tooltip text.
            Return Me.ToolTip1.GetToolTip(Me.cmdReport)

        End Get

    End Property

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text

        End Get

    End Property

    Public ReadOnly Property SensivelRGPD() As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return True

        End Get

    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Goes through the same click handler, so the user-type check and the dialog still apply.
        Me.cmdReport.PerformClick()

    End Sub

#End Region

    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' Users of the base program type get a message and never reach the dialog.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            Utils.MostraMessageBox("Impressões", "RGPD - Dados Pessoais")
            Exit Sub

        End If

        ' The annual IRS menu's year overrides the monthly one.
        Dim IDDoFuncionario As Integer = ReportingHelper.Reporting_PK_Pessoal_ListaPessoalVencIRS

        Dim Ano As Integer = ReportingHelper.Reporting_IRSMensal_AnoCivil
        If ReportingHelper.Reporting_Menu_IRSAnual Then
            Ano = ReportingHelper.Reporting_IRSAnual_AnoCivil

        End If

        Dim FIRS As New EscolherFuncionariosIRS
        FIRS.idFuncionario = IDDoFuncionario
        ' The handler is attached before ShowDialog, so PreparaValores runs from inside the modal
        ' dialog when it raises PodeImprimirIRS.
        AddHandler FIRS.PodeImprimirIRS, AddressOf PreparaValores
        FIRS.PopulateForm(Ano, True)
        FIRS.ShowDialog()


    End Sub

    ''' <summary>
    ''' Receives the selection and options from the dialog, snapshots everything the task needs, and
    ''' starts it.
    ''' </summary>
    Private Sub PreparaValores(ByVal L As List(Of Integer), ByVal ImpWord As Boolean, ByVal DividirA3A4 As Boolean, ByVal ImpRetencaoGlobal As Boolean)

        _IDDaEscola = UserHelper.IDDaEscola

        If ReportingHelper.Reporting_Menu_IRSAnual Then
            _Ano = ReportingHelper.Reporting_IRSAnual_AnoCivil

        Else
            _Ano = ReportingHelper.Reporting_IRSMensal_AnoCivil

        End If

        ' With no reporting year set, the program's civil year is used.
        If _Ano = 0 Then
            _Ano = UserHelper.AnoCivilPrograma

        End If

        _ListaPKPessoal = L
        _NomeImpressaoEscola = UserHelper.EscolaNomeEscolaImpressao
        _MoradaEscola = UserHelper.EscolaMoradaEscola
        _CodPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _TelefoneEscola = UserHelper.EscolaTelefoneEscola
        _FaxEscola = UserHelper.EscolaFaxEscola
        _EmailEscola = UserHelper.EscolaEmailEscola
        _Logotipos = UserHelper.LogotiposRelatoriosDataTable
        _NIFEscola = UserHelper.EscolaNIFEscola
        _NomeEscola = UserHelper.EscolaNomeEscola

        _ImpWord = ImpWord
        _Dividir_A3_A4 = DividirA3A4
        _ImpRetencaoGlobal = ImpRetencaoGlobal

        _LogIP = UserHelper.LogIPAdress

        _TipoUtilizadorProgramaNome = UserHelper.TipoUtilizadorProgramaNome
        _TipoIDUtilizadorProgramaPKUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
        _TipoIDUtilizadorProgramaPKPessoal = UserHelper.TipoIDUtilizadorProgramaPKPessoal
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP

        _ListaPDF = New List(Of IO.Stream)
        _ErroBarraProgresso = ""

        Me.AbreProgress()

    End Sub

    ''' <summary>
    ''' Builds a single log entry recording that the Nome, NIF and Morada of the given employees
    ''' were consulted, under the name "short-long" report name. The list always has that one entry,
    ''' so it is always saved.
    ''' </summary>
    Private Sub SaveRGPD(LFKPessoal As List(Of Integer))
        Dim Entidade As String() = New String() {"Nome", "NIF", "Morada"}

        Dim LogIP As String = _LogIP
        Dim EntidadeConsultada = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)
        Dim LogsSave = New List(Of MembershipRolesProfiles.RGPD.RGPD_Log)

        Dim NomeRelatorio As String = Me.NomeReduzidoRelatorio + "-" + Me.NomeExtensoRelatorio
        LogsSave.Add(RGPD_Helper.BuildLog(LogIP, NomeRelatorio, EntidadeConsultada, Entidade.ToList(), _TipoUtilizadorProgramaNome, _TipoIDUtilizadorProgramaPKUtilizador, _TipoIDUtilizadorProgramaPKPessoal))
        If LogsSave.Any() Then InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(LogsSave)
    End Sub

    Private Sub AbreProgress()
        ' The task key joins the report code with the user's IP.
        PBar = New TaskBarEx.FrmProgressBar("PRINT_PE031A" & _LogUtilizadorIP, True)
        PBar.SetTitle("PE031A")
        ' The completion callback is registered before RunTask, so MostraResultados is set up to
        ' show the results or errors.
        PBar.Terminou(New Action(AddressOf Me.MostraResultados))
        ' This only catches failures raised by RunTask itself; failures inside GeraMapa are caught
        ' there.
        Try
            PBar.RunTask(New Action(AddressOf Me.GeraMapa))
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString

        End Try

    End Sub

    Private Sub GeraMapa()

        Try

            If _Ano = 0 Then
                _Ano = UserHelper.AnoCivilPrograma

            End If

            Dim DicDTs As New Dictionary(Of String, List(Of DataTable))

            ' The access is logged before any data is fetched, so it is recorded even if fetching
            ' or rendering fails.
            SaveRGPD(_ListaPKPessoal)

            ' Example: 2013 calls ImprimirMapa031_Novo with the 2014 flag False, 2014 passes True,
            ' and 2012 uses ImprimirMapa031, which takes no A3/A4 or global option.
            If _Ano >= 2013 Then
                DicDTs = sImpressao.ImprimirMapa031_Novo(_IDDaEscola, _Ano, _ListaPKPessoal, _Ano >= 2014, _Dividir_A3_A4, _ImpRetencaoGlobal)

            Else
                DicDTs = sImpressao.ImprimirMapa031(_IDDaEscola, _Ano, _ListaPKPessoal)

            End If

            If PBar IsNot Nothing Then
                ' The range is the key count plus one while i starts at 1. For example, with 3
                ' employees the range is 1 to 4 and the reports are 1, 2 and 3.
                PBar.SetMinMaxProgressBar(1, DicDTs.Keys.Count() + 1)

            End If

            Dim i As Integer = 1

            For Each DTKey As String In DicDTs.Keys

                Dim PDF As IO.Stream = Nothing

                ' Each key is '#'-separated, with the name at index 1, the NIF at 2 and the
                ' address at 3. Index 0 is not read. A key with fewer than four parts throws, and
                ' the exception is caught below.
                Dim Dados As String() = Split(DTKey, "#")

                Dim Nome As String = Dados(1)
                Dim NIF As String = Dados(2)
                Dim Morada As String = Dados(3)

                If PBar IsNot Nothing Then
                    PBar.ReportProgress(i, "", NIF & " - " & Nome & " (" & i & " de " & DicDTs.Keys().Count & ")")

                End If

                i += 1

                ' One employee key can map to several tables, each exported as its own document.
                ' Null streams are skipped.
                For Each DTAno As DataTable In DicDTs(DTKey)

                    PDF = Me.ImprimeP031(_Ano, Nome, NIF, Morada, DTAno)

                    If PDF IsNot Nothing Then
                        _ListaPDF.Add(PDF)

                    End If

                Next

            Next

        Catch ex As Exception
            ' Any exception ends the whole loop. Streams already collected stay in the list, but
            ' MostraResultados will show the error instead of sending them.
            _ErroBarraProgresso = ex.ToString

        End Try

    End Sub

    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")

        Else

            If _ListaPDF.Count > 0 Then
                If _ImpWord Then
                    ' Example: in Word mode, one stream is sent as a .doc and three are zipped
                    ' with .doc entries. In PDF mode, all streams are merged into one PDF.
                    If _ListaPDF.Count = 1 Then
                        Me.SendFile(_ListaPDF(0), "IRSRetencaoNaFonte.doc", DownloadContentType.Word)

                    Else
                        Me.SendFile(InovarServices.Zip.CompressStreamsToByteArray(_ListaPDF, ".doc"), "IRSRetencaoNaFonte.zip", DownloadContentType.Word)

                    End If

                Else
                    Me.SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), "IRSRetencaoNaFonte.pdf", DownloadContentType.PDF)

                End If

            Else
                ' Reached when no stream was produced, for example when the service returned no
                ' keys.
                Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Renders one table with the school as paying entity and the employee as income holder, and
    ''' returns the exported stream.
    ''' </summary>
    Private Function ImprimeP031(ByVal Ano As Integer, ByVal Nome As String, ByVal NIF As String, ByVal Morada As String, ByVal DTAno As DataTable) As IO.Stream

        Dim Ret As IO.Stream = Nothing

        Dim CRReport As ReportDocument = Nothing

        ' Years from 2013 use the global or the new layout depending on the retention option;
        ' earlier years use the old layout.
        If Ano >= 2013 Then
            If _ImpRetencaoGlobal Then
                CRReport = New PE031_IRS_RetencaoNaFonte_Global

            Else
                CRReport = New PE031_IRS_RetencaoNaFonte_Novo

            End If

        Else
            CRReport = New PE031_IRS_RetencaoNaFonte

        End If

        ' The Using block disposes the report after export, while the returned stream is kept by
        ' the caller.
        Using CRReport

            CRReport.Subreports(0).Database.Tables(0).SetDataSource(_Logotipos)
            ' Text formulas are written as single-quoted Crystal string literals, after passing
            ' through Utils.FazTexto.
            CRReport.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_NomeImpressaoEscola) & "'"
            CRReport.Database.Tables(0).SetDataSource(DTAno)
            CRReport.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            CRReport.DataDefinition.FormulaFields("NIF_EntidadePagadora").Text = "'" & _NIFEscola & "'"
            CRReport.DataDefinition.FormulaFields("Nome_EntidadePagadora").Text = "'" & Utils.FazTexto(_NomeEscola) & "'"
            ' Line breaks in the address become spaces so it prints on one line, followed by the
            ' postal code.
            CRReport.DataDefinition.FormulaFields("MoradaEntidadePagadora").Text = "'" & Utils.FazTexto(Replace(_MoradaEscola, vbNewLine, " ")) & " - " & Utils.FazTexto(_CodPostalEscola) & "'"
            CRReport.DataDefinition.FormulaFields("NIF_TitularRendimentos").Text = "'" & NIF & "'"
            CRReport.DataDefinition.FormulaFields("Nome_TitularRendimentos").Text = "'" & Utils.FazTexto(Nome) & "'"
            CRReport.DataDefinition.FormulaFields("MoradaTitularRendimentos").Text = "'" & Utils.FazTexto(Replace(Morada, vbNewLine, " ")) & "'"

            ' This tests the field _Ano, which equals the Ano parameter because GeraMapa passes
            ' _Ano.
            If _Ano >= 2013 Then

                Dim TemPensoes As Boolean = False

                ' Totals come from the first row only. They are written unquoted as numeric
                ' formulas, with the comma swapped for a dot, so "1234,56" becomes 1234.56.
                If DTAno.Rows.Count > 0 Then
                    CRReport.DataDefinition.FormulaFields("AnosAnterioresH").Text = Replace(CStr(DTAno.Rows(0).Item("TAnosAnterioresH")), ",", ".") & ""
                    CRReport.DataDefinition.FormulaFields("TributavelH").Text = Replace(CStr(DTAno.Rows(0).Item("TTributavelH")), ",", ".") & ""
                    CRReport.DataDefinition.FormulaFields("IRSH").Text = Replace(CStr(DTAno.Rows(0).Item("TIRSH")), ",", ".") & ""
                    CRReport.DataDefinition.FormulaFields("IRSExtraH").Text = Replace(CStr(DTAno.Rows(0).Item("TIRSExtraH")), ",", ".") & ""
                    CRReport.DataDefinition.FormulaFields("ContribuicoesH").Text = Replace(CStr(DTAno.Rows(0).Item("TContribuicoesH")), ",", ".") & ""
                    CRReport.DataDefinition.FormulaFields("Sindicatos").Text = Replace(CStr(DTAno.Rows(0).Item("TSindicatosH")), ",", ".") & ""
                    ' The global layout has no CategoriaH formula, so it is set only for the new
                    ' layout.
                    If Not _ImpRetencaoGlobal Then CRReport.DataDefinition.FormulaFields("CategoriaH").Text = "'" & CStr(DTAno.Rows(0).Item("CategoriaH")) & "'"

                    ' With no rows, TemPensoes stays False and the rendimentos section is shown.
                    TemPensoes = CBool(DTAno.Rows(0).Item("TemPensoes"))

                End If

                Dim Categoria As String = If(DTAno.Rows.Count > 0, CStr(DTAno.Rows(0).Item("Categoria")), "")

                'Quando Existirem Pensões Não mostrar "Rendimentos - Tratamento Fiscal"
                CRReport.DataDefinition.FormulaFields("EscondeRendimentosH").Text = CStr(Not TemPensoes) & ""
                ' With no rows, Categoria is empty, so no ColunaTributavel text is set below.
                CRReport.DataDefinition.FormulaFields("Categoria").Text = "'" & Categoria & "'"

                If Not _ImpRetencaoGlobal Then

                    ' Example: "A12" prints 'ISENTO' and "A21" prints 'NÃO SUJEITO'. Any other
                    ' category keeps the report's own ColunaTributavel formula.
                    Select Case Categoria

                        Case "A11", "A12", "A13", "A14", "A15", "A16", "A17", "A18", "A19"
                            CRReport.DataDefinition.FormulaFields("ColunaTributavel").Text = "'ISENTO'"

                        Case "A5", "A20", "A21", "A22", "A23"
                            CRReport.DataDefinition.FormulaFields("ColunaTributavel").Text = "'NÃO SUJEITO'"

                    End Select

                End If
            End If

            ' The second subreport receives the fixed model name and the school's contact details.
            CRReport.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE031'"
            CRReport.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_MoradaEscola) & " - " & Utils.FazTexto(_CodPostalEscola) & "'"
            CRReport.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_TelefoneEscola) & "'"
            CRReport.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_FaxEscola) & "'"
            CRReport.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EmailEscola) & "'"

            ' The export format follows _ImpWord, matching the file extension MostraResultados
            ' later uses.
            If _ImpWord Then
                Ret = CRReport.ExportToStream(ExportFormatType.WordForWindows)

            Else
                Ret = CRReport.ExportToStream(ExportFormatType.PortableDocFormat)

            End If

        End Using

        Return Ret

    End Function


End Class
