' Prints a list of staff birthdays for a chosen month, or for the whole year, through a Crystal
' Reports document, exported as PDF or Excel. A click first blocks users flagged as base users. It
' then opens a month dialog whose PodeImprimir event calls ImprimirMapa. ImprimirMapa fetches the
' data and writes an RGPD access log for every distinct person before it fills the report's
' formula fields and subreports and sends the file. All of this runs in one synchronous call, with
' only the wait cursor as feedback.
Imports CrystalDecisions.CrystalReports.Engine
Imports InovarServices.CrystalReportsExtensions
Imports MembershipRolesProfiles.RGPD
Imports MENSAGENS = InovarMais.Core.Messaging
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Public Class PE049
    Implements IAmReportButton

#Region "PROPRIEDADES"

    ''' <summary>
    ''' Propriedade que diz o nome extenso do Relatório 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    ''' <summary>
    ''' Propriedade que dá o nome reduzido do Relatório (Usado para exportações ou geração de ficheiros)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD() As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            ' Returns True because the list exposes names and birth dates, which is why SaveRGPD
            ' logs each consultation.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Pedidos de impressão
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Print() Implements IAmReportButton.Print

        cmdReport.PerformClick()

    End Sub


#End Region

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' Users with the base flag see an RGPD message and never reach the month dialog.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            MostraMessageBox("Impressões", "RGPD - Dados Pessoais")
            Exit Sub
        End If

        Dim child As New EscolherMes
        AddHandler child.PodeImprimir, New EscolherMes.PodeImprimirEventHandler(AddressOf ImprimirMapa)
        child.PopulateForm()
        child.ShowDialog()

    End Sub

    ''' <summary>
    ''' Builds one log entry covering every person consulted and the two fields shown. The action is
    ''' labelled with the short and long report names joined by "-".
    ''' </summary>
    Private Sub SaveRGPD(ByVal LFKPessoal As List(Of Integer))

        'Parte RGPD LOG
        Dim Campos As List(Of String) = New String() {"Nome", "Data Nascimento"}.ToList
        Dim IP As String = UserHelper.LogIPAdress
        Dim Entidade As List(Of RGPD_LOG_Entidade) = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)
        Dim LstLogs As New List(Of RGPD_Log)
        LstLogs.Add(RGPD_Helper.BuildLog(IP, NomeReduzidoRelatorio & "-" & NomeExtensoRelatorio, Entidade, Campos, UserHelper.TipoUtilizadorProgramaNome, UserHelper.TipoIDUtilizadorProgramaPKUtilizador, UserHelper.TipoIDUtilizadorProgramaPKPessoal))
        If LstLogs.Any Then
            InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(LstLogs)
        End If


    End Sub


    Private Sub ImprimirMapa(ByVal Mes As Integer, ByVal MesTexto As String, ByVal ImpExcel As Boolean)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim dtAni As DataTable = New InovarServices.Pessoal.ImpressoesServiceNew().ImprimirMapa049(Mes)

        ' With no rows, no log is written and no file is sent.
        If dtAni.Rows.Count = 0 Then
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para imprimir.")
            Exit Sub
        End If

        'RGPD
        Dim LFKPessoal As List(Of Integer) = dtAni.Distinct("FKPessoal").ToList
        SaveRGPD(LFKPessoal)

        ' The Using block releases the report document once the export has been sent.
        Using RptMapa049 As New PE049_Listagem_Aniversarios

            ' Subreports are addressed by position: 0 gets the logo table and school name, and 1
            ' gets the footer contact data. Reordering the subreports in the report design would
            ' send this data to the wrong place.
            CType(RptMapa049, ReportDocument).Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' Formula values are wrapped in single quotes so that Crystal treats them as string
            ' literals.
            CType(RptMapa049, ReportDocument).Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            CType(RptMapa049, ReportDocument).Database.Tables(0).SetDataSource(dtAni)


            ' Mes 0 means the whole year, so the heading shows only the calendar year. Otherwise
            ' it shows month text and year, for example 'MesTexto/AnoCivilPrograma'.
            If Mes = 0 Then
                CType(RptMapa049, ReportDocument).DataDefinition.FormulaFields("MesAniversario").Text = "'" & UserHelper.AnoCivilPrograma & "'"
            Else
                CType(RptMapa049, ReportDocument).DataDefinition.FormulaFields("MesAniversario").Text = "'" & MesTexto & "/" & UserHelper.AnoCivilPrograma & "'"
            End If

            CType(RptMapa049, ReportDocument).Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'" & "PE049" & "'"
            CType(RptMapa049, ReportDocument).Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            CType(RptMapa049, ReportDocument).Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            CType(RptMapa049, ReportDocument).Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            CType(RptMapa049, ReportDocument).Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' The same filled report is exported in the chosen format and named with the short
            ' report name.
            If ImpExcel Then
                Me.SendFile(CType(RptMapa049, ReportDocument).ExportToStream(DownloadContentType.Excel.ToCrystalFormat), NomeReduzidoRelatorio & ".xls", DownloadContentType.Excel)
            Else
                Me.SendFile(CType(RptMapa049, ReportDocument).ExportToStream(DownloadContentType.PDF.ToCrystalFormat), NomeReduzidoRelatorio & ".pdf", DownloadContentType.PDF)
            End If


        End Using

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default


    End Sub


End Class
