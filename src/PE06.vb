' Builds one staff member's presentation bulletin as a Crystal Reports PDF and sends it to the
' client as a download, while also acting as a report button for a host. A click, or a call to
' Print, passes through the user-type and selection checks in cmdReport_Click before ImprimirMapa
' runs with the selected person's key. ImprimirMapa first logs the personal-data access through
' SaveRGPD. It then loads the person's identification, professional and fiscal data through
' PessoalService and UtilService, and writes each value into a report formula field. It also fills
' a two-column table for a subreport, then exports and sends the PDF.
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports Telerik.Reporting.Processing
Imports InovarServices.CrystalReportsExtensions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports MembershipRolesProfiles.RGPD
Imports System.Linq
Imports Gizmox.WebGUI.Common.Resources

Public Class PE06
    Inherits UserControlBase

    Implements IAmReportButton


    ''' <summary>
    ''' The long report name is the tooltip text of cmdReport. SaveRGPD uses it as the second half
    ''' of the access-log title.
    ''' </summary>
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

    ''' <summary>
    ''' This is always True, so a host reading the flag treats this report as one that exposes
    ''' personal data.
    ''' </summary>
    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return True
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Printing through a simulated click means programmatic calls run the same checks as a
        ' user click.
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        ' Users of this type get only a message. Nothing is logged, loaded or exported for them.
        If UserHelper.TipoUtilizadorProgramaInovar_Base Then
            Utils.MostraMessageBox("Impressões", "RGPD - Dados Pessoais")
            Exit Sub
        End If

        ' A key of 0 means no staff member was chosen. Stopping here avoids writing an access log
        ' for nobody.
        If ReportingHelper.Reporting_PK_Pessoal_ListaPessoal = 0 Then
            Utils.MostraMessageBox("Impressões", "Não indicou o Docente/Funcionário que pretende imprimir.")
            Exit Sub
        End If


        ImprimirMapa(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal)

    End Sub

    ''' <summary>
    ''' The field list names every personal item the bulletin shows, so the log records what was
    ''' revealed for each consulted entity. For example, a button text of "A" and a tooltip of "B"
    ''' give the title "A-B".
    ''' </summary>
    Private Sub SaveRGPD(ByVal LFKPessoal As List(Of Integer))
        Dim LCamposConsulta As List(Of String) = (New String() {"Nome", "Data Nascimento", "Estado Civil", "Morada", "Doc. Identificação", "Código Postal", "Telefone", "Telemóvel", "Email", "Naturalidade"}).ToList
        LCamposConsulta.AddRange((New String() {"Nº Contribuinte", "Titulares IRS", "Dependentes IRS", "Dependentes Deficientes IRS", "Nº CGA", "Nº ADSE", "Nº SS"}).ToList)
        Dim IPFrom As String = UserHelper.LogIPAdress
        Dim LEntidadesConsultadas As List(Of RGPD_LOG_Entidade) = RGPD_Helper.GetEntidadeConsultada(LFKPessoal)
        Dim LRGPD_Log As New List(Of RGPD_Log)
        Dim TituloLista = NomeReduzidoRelatorio & "-" & NomeExtensoRelatorio
        LRGPD_Log.Add(RGPD_Helper.BuildLog(IPFrom, TituloLista, LEntidadesConsultadas, LCamposConsulta, UserHelper.TipoUtilizadorProgramaNome, UserHelper.TipoIDUtilizadorProgramaPKUtilizador, UserHelper.TipoIDUtilizadorProgramaPKPessoal))
        If LRGPD_Log.Any Then
            InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(LRGPD_Log)
        End If
    End Sub

    Private Sub ImprimirMapa(ByVal PKPessoal As Integer)

        Dim dtAux As New DataTable

        Me.Cursor = Cursors.WaitCursor

        ' The access is logged before any data is read or the report is built. A failure in a
        ' later step still leaves the log entry behind.
        SaveRGPD((New Integer() {PKPessoal}).ToList)

        Dim PessoalServ As New PessoalService
        Dim Util As New UtilService
        Using rptDoc As New PE006_Boletim_Apresentacao

            ' Subreport 0 holds the header, with the logo table and the school name.
            rptDoc.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' Formula field text must be a Crystal string literal, so every value is wrapped in
            ' single quotes. Free-text values go through FazTexto before quoting, while most other
            ' values are quoted as they come.
            rptDoc.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            ' The two columns must match the table of subreport 2, which receives dtAux further
            ' down.
            With dtAux
                .Columns.Add("Descricao", GetType(String))
                .Columns.Add("Numero", GetType(String))
                .AcceptChanges()
            End With

            ' Every later field reads from this single DTO, which comes from the person's key and
            ' the program's civil year.
            Dim DTOFuncionario = PessoalServ.LeDadosFuncionarioIdentificacao(PKPessoal, UserHelper.AnoCivilPrograma)

            With rptDoc

                .DataDefinition.FormulaFields("Nome").Text = "'" & Utils.FazTexto(DTOFuncionario.DTO_DadosFuncIdentificacao.Nome) & "'"
                .DataDefinition.FormulaFields("Categoria").Text = "'" & PessoalServ.DaNomeCategoriaProfissional(DTOFuncionario.DTO_DadosFuncSitProfissional.FK_CategoriaProfissional) & "'"
                .DataDefinition.FormulaFields("Habilitacao").Text = "'" & PessoalServ.DaUltimaHabilitacao(PKPessoal) & "'"
                .DataDefinition.FormulaFields("Grupo").Text = "'" & Util.DaNomeCodigoGrupo(DTOFuncionario.DTO_DadosFuncSitProfissional.FK_CodigoGrupo) & "'"

                ' An empty literal '' leaves these fields blank on the printed bulletin.
                .DataDefinition.FormulaFields("Ultm_Estab_Ensino_Servico").Text = "''"
                .DataDefinition.FormulaFields("Ultm_Estab_Ensino_Quadro").Text = "''"

                .DataDefinition.FormulaFields("NumBi").Text = "'" & DTOFuncionario.DTO_DadosFuncIdentificacao.NumeroIdentificacao & "'"
                .DataDefinition.FormulaFields("EmissaoBI").Text = "'" & DTOFuncionario.DTO_DadosFuncIdentificacao.DataEmissaoIdentificacao & "'"
                .DataDefinition.FormulaFields("ValidadeBI").Text = "'" & DTOFuncionario.DTO_DadosFuncIdentificacao.DataValidadeIdentificacao & "'"
                .DataDefinition.FormulaFields("ArquivoBI").Text = "'" & Util.DaNomeArquivoIdentificacao(DTOFuncionario.DTO_DadosFuncIdentificacao.FK_ArquivoIdentificacao) & "'"

                Dim datanascimento As String = ""
                ' "01-01-1900" is treated as "no birth date", and that case prints an empty field.
                If DTOFuncionario.DTO_DadosFuncIdentificacao.DataNascimento <> "01-01-1900" Then
                    datanascimento = DTOFuncionario.DTO_DadosFuncIdentificacao.DataNascimento
                End If

                .DataDefinition.FormulaFields("DataNascimento").Text = "'" & datanascimento & "'"


                .DataDefinition.FormulaFields("Naturalidade").Text = "'" & Util.DaNomeNaturalidade(DTOFuncionario.DTO_DadosFuncIdentificacao.FK_Nacionalidade) & "'"


                .DataDefinition.FormulaFields("Morada").Text = "'" & Utils.FazTexto(DTOFuncionario.DTO_DadosFuncIdentificacao.Morada) & "'"
                Dim DTOCP = Util.DaDadosCodigoPostal(DTOFuncionario.DTO_DadosFuncIdentificacao.FK_CodigoPostal)
                ' The postal code is printed as CP4-CP3. For example, CP4 "1000" and CP3 "001"
                ' give '1000-001'.
                .DataDefinition.FormulaFields("Cod_Postal").Text = "'" & DTOCP.CP4 & "-" & DTOCP.CP3 & "'"
                .DataDefinition.FormulaFields("Localidade").Text = "'" & Utils.FazTexto(DTOCP.Localidade) & "'"
                .DataDefinition.FormulaFields("Telefone").Text = "'" & DTOFuncionario.DTO_DadosFuncIdentificacao.Telefone & "'"
                .DataDefinition.FormulaFields("Telemovel").Text = "'" & DTOFuncionario.DTO_DadosFuncIdentificacao.Telemovel & "'"
                .DataDefinition.FormulaFields("Email").Text = "'" & DTOFuncionario.DTO_DadosFuncIdentificacao.E_Mail & "'"

                .DataDefinition.FormulaFields("NumContribuinte").Text = "'" & DTOFuncionario.DTO_DadosFuncFiscaisBancarios.NumContribuinte & "'"

                .DataDefinition.FormulaFields("NumDependentesDeficientes").Text = "'" & DTOFuncionario.DTO_DadosFuncFiscaisBancarios.DependentesDeficientes & "'"
                .DataDefinition.FormulaFields("Conc/BFiscal").Text = "''"


                .DataDefinition.FormulaFields("EstadoCivil").Text = "'" & Util.DaNomeEstadoCivil(DTOFuncionario.DTO_DadosFuncIdentificacao.FK_EstadoCivil) & "'"
                .DataDefinition.FormulaFields("TitularesIRS").Text = "'" & DTOFuncionario.DTO_DadosFuncFiscaisBancarios.TitularesIRS & "'"
                .DataDefinition.FormulaFields("NumDependentes").Text = "'" & DTOFuncionario.DTO_DadosFuncFiscaisBancarios.TotalDependentes & "'"
                ' NumAbonos is filled from the same TotalDependentes value as NumDependentes.
                .DataDefinition.FormulaFields("NumAbonos").Text = "'" & DTOFuncionario.DTO_DadosFuncFiscaisBancarios.TotalDependentes & "'"
                .DataDefinition.FormulaFields("Escalao").Text = "'" & DTOFuncionario.DTO_DadosFuncSitProfissional.Escalao & "'"
                .DataDefinition.FormulaFields("Indice_Vencimento").Text = "'" & DTOFuncionario.DTO_DadosFuncSitProfissional.Indice & "'"
                .DataDefinition.FormulaFields("NIB").Text = "'" & DTOFuncionario.DTO_DadosFuncFiscaisBancarios.NIB & "'"

                .DataDefinition.FormulaFields("Observacoes").Text = "'" & Utils.FazTexto(DTOFuncionario.DTO_DadosFuncIdentificacao.Observacoes) & "'"


                ' Each entry becomes one row of the form "(abbreviation) description" plus the
                ' beneficiary number. For example, abbreviation "X" and description "Y" give "(X)
                ' Y".
                For Each Dto In PessoalServ.DaListaPessoalDescontos(PKPessoal, False)
                    dtAux.Rows.Add("(" & Dto.AbreviaturaDesconto & ") " & Dto.DescricaoDesconto, Dto.NumBeneficiario)
                    dtAux.AcceptChanges()
                Next

                'adiciona linha quando a pessoa tem numero de utente de saúde
                If DTOFuncionario.DTO_DadosFuncIdentificacao._NumUtenteSistemaSaude <> "" Then
                    ' The health-system number row is appended after all the entries from the
                    ' list, and only when that number is not empty.
                    dtAux.Rows.Add("(SNS) Utente de Saúde", DTOFuncionario.DTO_DadosFuncIdentificacao._NumUtenteSistemaSaude)
                    dtAux.AcceptChanges()
                End If


                ' When no rows were added, subreport 2 receives four rows of empty strings instead
                ' of an empty table.
                If dtAux.Rows.Count = 0 Then
                    For x As Integer = 1 To 4
                        dtAux.Rows.Add("", "")
                        dtAux.AcceptChanges()
                    Next

                End If

                ' Subreport 2 is bound only after all rows are in place, including the SNS row and
                ' the blank rows.
                .Subreports(2).Database.Tables(0).SetDataSource(dtAux)

                ' Subreport 1 carries the model code and the school's address, phone, fax and
                ' email.
                .Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE006'"
                .Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
                .Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
                .Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
                .Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"

                ' The export happens inside the Using block, while the report document is still
                ' alive. The file name is the short report name plus ".pdf".
                SendFile(.ExportToStream(DownloadContentType.Pdf.ToCrystalFormat()), NomeReduzidoRelatorio & ".pdf", DownloadContentType.Pdf)


            End With

        End Using


        ' The cursor is reset only once the report has been exported and disposed.
        Me.Cursor = Cursors.Default

    End Sub

End Class
