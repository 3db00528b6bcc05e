Imports InovarServices.DALDTOs
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports InovarServices.CrystalReportsExtensions
Imports MembershipRolesProfiles.RGPD

''' <summary>
''' Report button that prints the selected staff member's biographical record (PE005) as a PDF and
''' records the access in the RGPD log.
''' </summary>
Public Class PE05
    Inherits UserControlBase

    Implements IAmReportButton

    ''' <summary>
    ''' The long name is read from the tooltip on cmdReport. It is used in the RGPD log description.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    ''' <summary>
    ''' The short name is the button caption, used both as the PDF file name and as the prefix of
    ''' the log description.
    ''' </summary>
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    ''' <summary>
    ''' Returns True unconditionally, marking this report as sensitive for callers of
    ''' IAmReportButton.
    ''' </summary>
    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Printing goes through the button's click, so a programmatic print faces the same user-type
    ''' and selection checks as a manual click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        ' Users of this type get a message only, and nothing is logged or printed.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            Utils.MostraMessageBox("Impressões", "RGPD - Dados Pessoais")
            Exit Sub
        End If

        ' A key of 0 means no staff member is selected, so nothing is logged or printed.
        If ReportingHelper.Reporting_PK_Pessoal_ListaPessoal = 0 Then
            Utils.MostraMessageBox("Impressões", "Não indicou o Docente/Funcionário que pretende imprimir.")
            Exit Sub
        End If

        ImprimirMapa(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal)
    End Sub

    ''' <summary>
    ''' Builds a single log entry that covers every staff key in the list, with the consulted fields
    ''' and the current user's identity, and hands it to the parallel save.
    ''' </summary>
    Private Sub SaveRGPD(ByVal LFKPessoal As List(Of Integer))
        ' These names describe the personal fields the record prints. The log lists the field
        ' names, not their values.
        Dim LCamposConsulta As List(Of String) = (New String() {"Nome", "Data Nascimento", "Estado Civil", "Morada", "Doc. Identificação", "Código Postal", "Telefone", "Email", "Naturalidade", "Habilitações"}).ToList
        Dim LEntidadesConsultadas As List(Of RGPD_LOG_Entidade) = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)
        Dim LRGPD_Log As New List(Of RGPD_Log)
        LRGPD_Log.Add(RGPD_Helper.BuildLog(UserHelper.LogIPAdress, NomeReduzidoRelatorio & "-" & NomeExtensoRelatorio, LEntidadesConsultadas, LCamposConsulta, UserHelper.TipoUtilizadorProgramaNome, UserHelper.TipoIDUtilizadorProgramaPKUtilizador, UserHelper.TipoIDUtilizadorProgramaPKPessoal))
        InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(LRGPD_Log)
    End Sub

    Private Sub ImprimirMapa(ByVal PKPessoal As Integer)
        Me.Cursor = Cursors.WaitCursor
        ' The access is logged before any data is read, so a failure while building the report
        ' still leaves the log entry.
        SaveRGPD((New Integer() {PKPessoal}).ToList)

        Dim PessoalServ As New PessoalService
        Dim Util As New UtilService
        Dim DTOFuncionario = PessoalServ.LeDadosFuncionarioIdentificacao(PKPessoal, UserHelper.AnoCivilPrograma)

        ' One row per academic qualification of the staff member.
        Dim dtHabilitacoes As New DataTable
        dtHabilitacoes.Columns.Add("Habilitacao", GetType(String))
        dtHabilitacoes.Columns.Add("Curso", GetType(String))
        dtHabilitacoes.Columns.Add("Instituicao", GetType(String))
        dtHabilitacoes.Columns.Add("Classificacao", GetType(String))
        dtHabilitacoes.Columns.Add("DataConclusao", GetType(String))
        ' With no qualifications the table stays empty, and the report is still produced with no
        ' rows.
        For Each Dto In PessoalServ.DaListaHabilitacoesPessoal(PKPessoal)
            dtHabilitacoes.Rows.Add(Dto.Habilitacao, Dto.Curso, Dto.Instituicao, Dto.Classificacao, Dto.DataConclusao)
        Next

        Using rptDoc As New PE005_Ficha_Biografica
            ' Subreport 0 gets the logo table and the school's print name. Subreport 1, further
            ' down, gets the module code and the school's contacts.
            rptDoc.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' Formula text is parsed by Crystal, so strings are wrapped in single quotes to become
            ' literals. FazTexto is applied to free-text values such as names and addresses.
            rptDoc.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"
            rptDoc.Database.Tables(0).SetDataSource(dtHabilitacoes)

            With DTOFuncionario.DTO_DadosFuncIdentificacao
                rptDoc.DataDefinition.FormulaFields("Nome").Text = "'" & Utils.FazTexto(.Nome) & "'"
                ' The date "01-01-1900" is printed as blank, so a record with that value yields
                ' '', while "15-03-1980" prints unchanged.
                rptDoc.DataDefinition.FormulaFields("DataNascimento").Text = "'" & If(.DataNascimento <> "01-01-1900", .DataNascimento, "") & "'"
                rptDoc.DataDefinition.FormulaFields("Naturalidade").Text = "'" & Util.DaNomeNaturalidade(.FK_Nacionalidade) & "'"
                rptDoc.DataDefinition.FormulaFields("EstadoCivil").Text = "'" & Util.DaNomeEstadoCivil(.FK_EstadoCivil) & "'"
                rptDoc.DataDefinition.FormulaFields("NumBi").Text = "'" & .NumeroIdentificacao & "'"
                rptDoc.DataDefinition.FormulaFields("Morada").Text = "'" & Utils.FazTexto(.Morada) & "'"
                Dim DTOCP = Util.DaDadosCodigoPostal(.FK_CodigoPostal)
                ' The postal line joins the two code parts and the locality, so CP4 "4700", CP3
                ' "123" and locality "Braga" print as '4700-123 Braga'.
                rptDoc.DataDefinition.FormulaFields("Cod_Postal").Text = "'" & DTOCP.CP4 & "-" & DTOCP.CP3 & " " & Utils.FazTexto(DTOCP.Localidade) & "'"
                rptDoc.DataDefinition.FormulaFields("Telefone").Text = "'" & .Telefone & "'"
                rptDoc.DataDefinition.FormulaFields("Email").Text = "'" & .E_Mail & "'"
            End With
            With DTOFuncionario.DTO_DadosFuncSitProfissional
                ' Category and group names are looked up from their keys in the
                ' professional-situation part, and the step is printed as stored.
                rptDoc.DataDefinition.FormulaFields("Categoria").Text = "'" & PessoalServ.DaNomeCategoriaProfissional(.FK_CategoriaProfissional) & "'"
                rptDoc.DataDefinition.FormulaFields("Grupo").Text = "'" & Util.DaNomeCodigoGrupo(.FK_CodigoGrupo) & "'"
                rptDoc.DataDefinition.FormulaFields("Escalao").Text = "'" & .Escalao & "'"
            End With

            rptDoc.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE005'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            rptDoc.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' The report is exported inside Using because the document is disposed on leaving it.
            ' A caption "X" downloads as "X.pdf".
            SendFile(rptDoc.ExportToStream(DownloadContentType.Pdf.ToCrystalFormat()), NomeReduzidoRelatorio & ".pdf", DownloadContentType.Pdf)
        End Using

        Me.Cursor = Cursors.Default
    End Sub

End Class
