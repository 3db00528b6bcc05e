' Lets the user pick staff members, then builds one yearly absence map PDF per person with Crystal
' Reports and sends them as a single merged download. The click handler opens a selection dialog,
' and its PodeImprimir event calls PreparaValores. PreparaValores copies school and school-year
' values from UserHelper into fields, then starts an async task with GeraMapa as the work and
' MostraResultados passed alongside it. GeraMapa fills either _ListaPDF or _ErroBarraProgresso,
' and MostraResultados reads those fields to decide what to show. PreparaValores must therefore
' run before GeraMapa.
Imports Pessoal.Utils
Imports InovarServices.Pessoal
Imports InovarDal.DALPESSOAL
Imports InovarDal.DALALUNOS
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class PE07
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Serviços"
    Private sImpressoes As New ImpressoesService
    Private sPessoal As New PessoalService
#End Region

#Region "Properties"
    Private _AnoLectivoTexto As String = ""
    ''' <summary>
    ''' Used as the data source of the header subreport of every generated report.
    ''' </summary>
    Private _LogotiposRelatoriosDataTable As DataTable = New DataTable()
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""

    ''' <summary>
    ''' Primary keys of the chosen staff members, one report each, in this order.
    ''' </summary>
    Private _ListaFKPessoal As New List(Of Integer)

    ''' <summary>
    ''' An empty or whitespace-only value means success, because MostraResultados checks it with
    ''' Trim.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Holds one exported PDF stream per staff member whose export returned a stream.
    ''' </summary>
    Private _ListaPDF As New List(Of System.IO.Stream)

#End Region

#Region "Utils"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            ' Always False for this report.
            Return False
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Goes through the same click path, so printing still opens the selection dialog.
        Me.cmdReport.PerformClick()
    End Sub

#End Region

#Region "Buttons"

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' The dialog does not print anything itself; it only raises PodeImprimir with the chosen
        ' keys.
        Dim frmFuncionariosP As New Pessoal.EscolherFuncionariosP005

        ''associar o evento
        AddHandler frmFuncionariosP.PodeImprimir, New Pessoal.EscolherFuncionariosP005.PodeImprimirEventHandler(AddressOf Me.PreparaValores)

        ''preencher a listagem
        frmFuncionariosP.PopulateForm(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal, True, False, False, False, False)

        ''mostra form para escolher o funcionário
        frmFuncionariosP.ShowDialog()

    End Sub

#Region "PreparaValores"
    ''' <summary>
    ''' Only ListaPks is used here. The school and year values are copied into fields so that
    ''' GeraMapa reads them from this control rather than from UserHelper.
    ''' </summary>
    Private Sub PreparaValores(ByVal ListaPks As System.Collections.Generic.List(Of Integer), ByVal MostraProcesso As Boolean, ByVal ImpExcel As Boolean, ByVal P005ImpAcoesFormacao As Boolean)

        'atribui valores de variável
        Me._AnoLectivoTexto = UserHelper.AnoLectivoTexto
        Me._LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        Me._EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        Me._EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        Me._EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        Me._EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        Me._EscolaFaxEscola = UserHelper.EscolaFaxEscola
        Me._EscolaEmailEscola = UserHelper.EscolaEmailEscola

        'preparar lista
        Me._ListaFKPessoal.Clear()
        ' After this assignment the field refers to the caller's list object, not to a copy.
        Me._ListaFKPessoal = ListaPks

        ' preparar PDF
        Me._ListaPDF = New List(Of System.IO.Stream)

        ' inicia progressBar
        Me.StartAsyncTask(New System.Action(AddressOf Me.GeraMapa), New System.Action(AddressOf MostraResultados), 900, "", Nothing)

    End Sub
#End Region

#Region "Impressão"
    Private Sub GeraMapa()

        ' Reset so that an error from an earlier run does not block this run's results.
        Me._ErroBarraProgresso = ""

        ' Any exception stops the loop for the remaining staff. PDFs already made stay in
        ' _ListaPDF, but MostraResultados then shows only the error.
        Try

            For I As Integer = 0 To _ListaFKPessoal.Count - 1

                Dim pk As Integer = _ListaFKPessoal(I)

                ' Dados Pessoais
                Dim DadosPessoal As InovarDal.DALPESSOAL.Pessoal = New InovarDal.DALPESSOAL.Pessoal(pk)

                '' Obtem os dados
                Dim table As DataTable = sImpressoes.ImprimirMapa007020(pk, True, Me._AnoLectivoTexto)

                ' Simula uma estrutura para colocar o total de ausências por motivo
                Dim tableFaltasAgrupadas As New DataTable()

                ' Define as 4 colunas para efetuar a contagem
                tableFaltasAgrupadas.Columns.Add("Motivo", GetType(String))
                ' These three integer columns receive the per-reason sums of the columns with the
                ' same names in table.
                tableFaltasAgrupadas.Columns.Add("Dias", GetType(Integer))
                tableFaltasAgrupadas.Columns.Add("T_Diurnos", GetType(Integer))
                tableFaltasAgrupadas.Columns.Add("T_Nocturnos", GetType(Integer))

                'confirmar as alterações
                tableFaltasAgrupadas.AcceptChanges()


                ' Ordena a tabela por motivo
                Dim dv As DataView = table.DefaultView
                ' The same sort string is reused by Select below, so rows with the same reason
                ' come out next to each other.
                dv.Sort = "Motivo"

                Dim motivoAnterior = ""

                ' Rows whose reason is 'sem faltas' are skipped, so they never get a total row.
                ' For example, rows Doença(2,1,0), Doença(1,0,1) and Luto(3,3,0) produce Doença
                ' 3,1,1 and Luto 3,3,0.
                For Each row As DataRow In dv.Table.Select("Motivo <> 'sem faltas'", dv.Sort)

                    ' Only the first row of each reason triggers the summing; later rows with the
                    ' same reason are already counted.
                    If motivoAnterior <> CStr(row("Motivo")) Then

                        ' Conta ocorrencias com o mesmo motivo
                        Dim numDiasUnicos = 0
                        Dim numDiurnosDiasUnicos = 0
                        Dim numNocturnosDiasUnicos = 0

                        ' Single quotes in the reason are doubled so the filter expression stays
                        ' valid; for example, O'Neil becomes O''Neil.
                        For Each a As DataRow In table.Select("Motivo = '" & Replace(CStr(row("Motivo")), "'", "''") & "'")
                            numDiasUnicos = numDiasUnicos + CInt(a("Dias"))
                            numDiurnosDiasUnicos = numDiurnosDiasUnicos + CInt(a("T_Diurnos"))
                            numNocturnosDiasUnicos = numNocturnosDiasUnicos + CInt(a("T_Nocturnos"))
                        Next

                        ' Acrescenta resultado à tabela de faltas agrupadas
                        tableFaltasAgrupadas.Rows.Add(CStr(row("Motivo")), numDiasUnicos, numDiurnosDiasUnicos, numNocturnosDiasUnicos)
                        tableFaltasAgrupadas.AcceptChanges()

                    End If

                    ' Updated on every row so the next row can be compared with this one.
                    motivoAnterior = CStr(row("Motivo"))

                Next

                ' The report object is disposed after each export, so every staff member gets a
                ' fresh instance.
                Using rpt As New Pessoal.PE007_Mapa_Faltas_Anual_Docente


                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    ' Estes dados estão a ser postos nos subreports
                    ' preenchimento do cabeçalho
                    rpt.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
                    ' Formula text is wrapped in single quotes so Crystal reads the value as a
                    ' string literal.
                    rpt.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

                    ' preencher a grelha com os dados mensais
                    rpt.Database.Tables(0).SetDataSource(table)
                    rpt.DataDefinition.FormulaFields("AnoLectivo").Text = "'" & Me._AnoLectivoTexto & "'"
                    rpt.DataDefinition.FormulaFields("NomeFuncionario").Text = "'" & Utils.FazTexto(DadosPessoal.Nome) & "'"
                    rpt.DataDefinition.FormulaFields("NumProcesso").Text = "'" & DadosPessoal.Numproc & "'"


                    ' preencher o rodapé com o nome do relatório, data e página
                    rpt.Subreports(2).Database.Tables(0).SetDataSource(tableFaltasAgrupadas)
                    ' Subreport 1 takes the footer fields; the grouped totals went to subreport 2
                    ' on the line above.
                    rpt.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'" & "PE007" & "'"
                    rpt.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola) & "'"
                    rpt.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
                    rpt.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
                    rpt.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"

                    ' Exporta para Stream
                    Dim stream As System.IO.Stream = rpt.ExportToStream(ExportFormatType.PortableDocFormat)

                    ' coloca-o no array de PDF
                    If Not stream Is Nothing Then
                        ' A missing stream is skipped, so an empty list later leads to the no-data
                        ' message.
                        Me._ListaPDF.Add(stream)
                    End If

                End Using

            Next

        Catch ex As Exception
            Me._ErroBarraProgresso = ex.ToString
        Finally
            ' Runs in Finally, so the task is marked finished even after an exception.
            Me.SetAsyncTaskAsFinished()
        End Try

    End Sub


    Private Sub MostraResultados()

        ' Errors take priority: if any text was recorded, no PDF is sent.
        If Trim(Me._ErroBarraProgresso) <> "" Then

            OpenPopupErrosProgressBar(Me._ErroBarraProgresso, "ERROS")

        Else

            If Me._ListaPDF.Count > 0 Then
                ' All streams are merged into one PDF, named after the button's caption.
                SendFile(JuntarVariosPDFsNumSo(Me, Me._ListaPDF), Me.NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.PDF)

            Else
                ' Reached when no staff member produced a stream, including when no one was
                ' selected.
                MostraMessageBox("Impressões", "Não existem dados para Imprimir")

            End If

        End If

    End Sub

#End Region

#End Region

End Class
