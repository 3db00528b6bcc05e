' Builds a withholding-tax statement per person for a chosen civil year and sends it to the
' browser as one merged PDF, a single Word file or a zip of Word files. The report button opens a
' selection dialog, and that dialog's PodeImprimirIRS event hands the chosen rows and the Word
' flag to PreparaValores. PreparaValores copies school and user data from UserHelper into fields,
' then starts a progress-bar task. That task runs GeraMapa, which logs the personal-data access,
' groups the rows per person and renders one report each through ImprimeP031. MostraResultados
' runs when the task ends and reads the error text and collected streams left in the shared
' fields.
Imports Gizmox.WebGUI.Forms
Imports TaskBarEx
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Utility.Extensions
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports MembershipRolesProfiles.RGPD
Imports InovarMais.Utilizadores.Helper
Public Class PE31c

    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Properties"
    ''' <summary>
    ''' Set by GeraMapa or AbreProgress when something throws; a non-blank value makes
    ''' MostraResultados show the error instead of sending any file.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Holds one exported stream per person, either PDF or Word depending on _ImpWord, and is
    ''' replaced with a new list on each run.
    ''' </summary>
    Private _ListaPDF As New List(Of IO.Stream)

    Private _IDDaEscola As Integer = 0

    Private _NomeImpressaoEscola As String = ""
    Private _MoradaEscola As String = ""
    Private _CodPostalEscola As String = ""
    Private _TelefoneEscola As String = ""
    Private _FaxEscola As String = ""
    Private _EmailEscola As String = ""

    Private _Logotipos As New DataTable

    Private _NIFEscola As String = ""
    Private _NomeEscola As String = ""

    Private _ListaPessoal As New List(Of DTOLinhaFicheiroIRS)

    Private _ImpWord As Boolean = False
    ''' <summary>
    ''' Taken from ReportingHelper when the button is clicked, before the dialog opens, and printed
    ''' into each report's Ano field.
    ''' </summary>
    Private _Ano As Integer = 0

    Private _LogIP As String = ""
    Private _TipoUtilizadorProgramaNome As String = ""
    Private _TipoIDUtilizadorProgramaPKUtilizador As Integer = 0
    Private _TipoIDUtilizadorProgramaPKPessoal As Integer = 0
    Private _LogUtilizadorIP As String = ""
    ''' <summary>
    ''' Created anew on every run; GeraMapa checks for Nothing before reporting progress.
    ''' </summary>
    Private PBar As FrmProgressBar

    Dim sImpressao As New InovarServices.Pessoal.ImpressoesService


#End Region

#Region "Botões de Relatório"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    ''' <summary>
    ''' Printing from outside goes through the same click handler, so the user-type and empty-list
    ''' checks still apply.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            ' The report always counts as holding personal data.
            Return True
        End Get
    End Property

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click


        ' Users of this program type are stopped here with a message and never reach the dialog.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            Utils.MostraMessageBox("Impressões", "RGPD - Dados Pessoais")
            Exit Sub
        End If

        If ReportingHelper.Reporting_Menu_IRSAnual_ListaPessoal.Count = 0 Then
            Utils.MostraMessageBox("Impressões", "Não existem registos para imprimir")
            Exit Sub
        End If

        _Ano = ReportingHelper.Reporting_IRSAnual_AnoCivil

        Dim FEscolherDadosP031c As New EscolherDadosP031c
        ' The dialog decides when printing goes ahead; PreparaValores runs only if it raises
        ' PodeImprimirIRS.
        AddHandler FEscolherDadosP031c.PodeImprimirIRS, AddressOf PreparaValores
        FEscolherDadosP031c.PopulateForm(ReportingHelper.Reporting_Menu_IRSAnual_ListaPessoal)

        FEscolherDadosP031c.ShowDialog()
    End Sub

    Private Sub PreparaValores(L As List(Of DTOLinhaFicheiroIRS), ImpWord As Boolean)
        ' Everything later steps need from UserHelper is copied into fields here, so GeraMapa,
        ' ImprimeP031 and SaveRGPD read only these fields.
        _IDDaEscola = UserHelper.IDDaEscola

        _ListaPessoal = L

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

        _LogIP = UserHelper.LogIPAdress
        _TipoUtilizadorProgramaNome = UserHelper.TipoUtilizadorProgramaNome
        _TipoIDUtilizadorProgramaPKUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
        _TipoIDUtilizadorProgramaPKPessoal = UserHelper.TipoIDUtilizadorProgramaPKPessoal
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP

        ' Results and errors from a previous run are cleared before the new task starts.
        _ListaPDF = New List(Of Stream)
        _ErroBarraProgresso = ""

        AbreProgress()

    End Sub

    Private Sub SaveRGPD(LFKPessoal As List(Of Integer))
        ' Each run writes a single log entry that covers every person in the list and records that
        ' name, tax number and address were read.
        Dim campos As List(Of String) = (New String() {"Nome", "NIF", "Morada"}).ToList
        Dim ip As String = _LogIP
        Dim L_Entidades As List(Of RGPD_LOG_Entidade) = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)

        Dim L_RGPD_Log As New List(Of RGPD_Log)

        Dim descricao As String = Me.NomeReduzidoRelatorio & "-" & Me.NomeExtensoRelatorio

        L_RGPD_Log.Add(RGPD_Helper.BuildLog(ip, descricao, L_Entidades, campos, _TipoUtilizadorProgramaNome, _TipoIDUtilizadorProgramaPKUtilizador, _TipoIDUtilizadorProgramaPKPessoal))

        If L_RGPD_Log.Any Then
            InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(L_RGPD_Log)
        End If

    End Sub
#End Region


#Region "Codigo da Progress"

    Private Sub AbreProgress()
        PBar = New FrmProgressBar("PRINT_PE031C" & _LogUtilizadorIP, True)
        PBar.SetTitle("PE031C")
        ' The completion callback is registered before the task starts so that MostraResultados
        ' runs once GeraMapa finishes.
        PBar.Terminou(New Action(AddressOf MostraResultados))

        Try
            PBar.RunTask(New Action(AddressOf GeraMapa))
        Catch ex As Exception
            ' This only catches exceptions from starting the task; failures inside GeraMapa are
            ' caught there.
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub GeraMapa()

        Try
            Dim LOrganizada As New Dictionary(Of String, DataTable)

            ''LOG
            SaveRGPD((From x In _ListaPessoal Select x.FK_Pessoal).Distinct.ToList)

            ' Each key holds Nome, NIF and Morada joined by "#", and each value holds that
            ' person's rows.
            LOrganizada = sImpressao.ImprimirMapa031c(_ListaPessoal)


            If Not PBar Is Nothing Then
                ' The range is one larger than the number of people. For 3 keys it runs from 1 to
                ' 4, while the reports below send 1, 2 and 3 labelled "(1 de 3)" through "(3 de
                ' 3)".
                Call PBar.SetMinMaxProgressBar(1, LOrganizada.Keys.Count + 1)
            End If

            Dim cont As Integer = 1
            For Each Key As String In LOrganizada.Keys

                Dim peP031 As Stream = Nothing

                ' A key with fewer than two "#" separators throws here, and the outer Catch
                ' records it, so the remaining keys are not processed.
                Dim strValores() = Split(Key, "#")
                Dim Nome As String = strValores(0)
                Dim NIF As String = strValores(1)
                Dim Morada As String = strValores(2)

                If Not PBar Is Nothing Then
                    PBar.ReportProgress(cont, "", NIF & " - " & Nome & " (" & cont & " de " & LOrganizada.Keys.Count & ")")
                End If

                cont += 1

                peP031 = ImprimeP031(_Ano, Nome, NIF, Morada, LOrganizada(Key))

                ' Only exports that are not Nothing are kept, so a person can be left out of the
                ' output without stopping the loop.
                If Not peP031 Is Nothing Then
                    _ListaPDF.Add(peP031)
                End If

            Next

        Catch ex As Exception
            '' Há algum erro nas querys
            _ErroBarraProgresso = ex.ToString
        End Try


    End Sub

    Private Sub MostraResultados()

        If Trim(_ErroBarraProgresso) <> "" Then
            Call OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        If _ListaPDF.Count > 0 Then
            ' In Word mode one person gives a plain .doc, and two or more are zipped with a .doc
            ' extension per entry. In PDF mode every stream is merged into one file, even when
            ' there is only one.
            If _ImpWord Then
                If _ListaPDF.Count = 1 Then
                    Me.SendFile(_ListaPDF(0), "IRSRetencaoNaFonte.doc", InovarMais.Core.Shared.DownloadContentType.Word)
                Else
                    SendFile(Zip.CompressStreamsToByteArray(_ListaPDF, ".doc"), "IRSRetencaoNaFonte.zip", InovarMais.Core.Shared.DownloadContentType.Word)
                End If
            Else
                Me.SendFile(JuntarVariosPDFsNumSo(Me, _ListaPDF), "IRSRetencaoNaFonte.pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
            End If
        Else
            ' This message also shows when the dialog returned people but every export came back
            ' as Nothing.
            Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If

    End Sub

#End Region


#Region "Imprimir P031"

    Private Function ImprimeP031(Ano As Integer, Nome As String, NIF As String, Morada As String, DTAno As DataTable) As Stream

        Dim retStream As Stream = Nothing
        ' The Using block disposes the report after export, and the exported stream is returned to
        ' the caller.
        Using p031 As New Pessoal.PE031_IRS_RetencaoNaFonte_Global

            ' The first subreport gets the logo table and the printed school name. The second gets
            ' the model code and the school's contact details.
            p031.Subreports(0).Database.Tables(0).SetDataSource(_Logotipos)
            p031.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(_NomeImpressaoEscola) & "'"

            p031.Database.Tables(0).SetDataSource(DTAno)

            ' Each formula value is wrapped in single quotes so the report reads it as a string
            ' literal. For example, year 2000 becomes the formula text '2000'.
            p031.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"

            p031.DataDefinition.FormulaFields("NIF_EntidadePagadora").Text = "'" & _NIFEscola & "'"
            p031.DataDefinition.FormulaFields("Nome_EntidadePagadora").Text = "'" & FazTexto(_NomeEscola) & "'"
            ' Line breaks in addresses are replaced with spaces for the main report fields. The
            ' subreport's school address is passed without this replacement.
            p031.DataDefinition.FormulaFields("MoradaEntidadePagadora").Text = "'" & FazTexto(Replace(_MoradaEscola, vbCrLf, " ")) & " - " & FazTexto(_CodPostalEscola) & "'"

            p031.DataDefinition.FormulaFields("NIF_TitularRendimentos").Text = "'" & NIF & "'"
            p031.DataDefinition.FormulaFields("Nome_TitularRendimentos").Text = "'" & FazTexto(Nome) & "'"
            p031.DataDefinition.FormulaFields("MoradaTitularRendimentos").Text = "'" & FazTexto(Replace(Morada, vbCrLf, " ")) & "'"


            p031.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE031c'"

            p031.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(_MoradaEscola) & " - " & FazTexto(_CodPostalEscola) & "'"

            p031.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(_TelefoneEscola) & "'"
            p031.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(_FaxEscola) & "'"
            p031.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(_EmailEscola) & "'"


            ' The same _ImpWord flag that picked the export format here also decides in
            ' MostraResultados whether the results are merged, zipped or sent as one file.
            If _ImpWord Then
                retStream = p031.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.WordForWindows)
            Else
                retStream = p031.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)
            End If

        End Using

        Return retStream

    End Function

#End Region


End Class
