' Lets the user pick staff members and produces an annual absence map for each one, merged into a
' single PDF download. cmdReport_Click opens the selection dialog, and its PodeImprimir event
' calls PreparaValores. PreparaValores copies the session and school values from UserHelper into
' fields, then passes GeraMapa to StartAsyncTask with MostraResultados as the completion routine.
' GeraMapa reads only those fields and writes only _ListaPDF and _ErroBarraProgresso, which
' MostraResultados then inspects. So PreparaValores must always run before the task starts.
Imports InovarDal
Imports Pessoal.Utils.WebGui
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

''' <summary>
''' Inserimos herança (Implements IAmReportButton) da public property NomeExtensoRelatorio
''' que obtemos a partir da tooltip do button, para obter o nome do botão que despoleta o forms
''' A herança é feita partir do componente (aqui) e não do contentor, uma vez que o controle 
''' apresenta também a herança public property NomeExtensoRelatorio
''' </summary>
Public Class PE20
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton


#Region " Referência á Classe do Pelmera que despoleta o form "
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property
    ''' <summary>
    ''' The button caption also names the merged file that MostraResultados sends.
    ''' </summary>
    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property
    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Função disponível na interface IAmReportButton 
    ''' que indica que este relatório/impressão deve ser chamado pelo ImprimirWindow
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        ' Runs the same path as a real click, so printing from outside still shows the selection
        ' dialog first.
        cmdReport.PerformClick()
    End Sub

    Dim sPessoal As New InovarServices.Pessoal.PessoalService
    Dim sImpressoes As New InovarServices.Pessoal.ImpressoesService
    ''' <summary>
    ''' The fields below are filled by PreparaValores and consumed by GeraMapa, which does not read
    ''' UserHelper itself.
    ''' </summary>
    Dim _AnoCivilAtivoNaSessao As String = ""
    Dim _LogotiposRelatoriosDataTable As New DataTable
    Dim _EscolaNomeEscolaImpressao As String = ""
    Dim _EscolaMoradaEscola As String = ""
    Dim _EscolaCodigoPostalEscola As String = ""
    Dim _EscolaTelefoneEscola As String = ""
    Dim _EscolaFaxEscola As String = ""
    Dim _EscolaEmailEscola As String = ""
    Dim _ListaFKPessoal As New List(Of Integer)
    ''' <summary>
    ''' An empty string means the run succeeded. MostraResultados treats any non-blank text as a
    ''' failure.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' Holds one exported PDF stream per selected person, in selection order.
    ''' </summary>
    Dim _ListaPDF As New List(Of System.IO.Stream)

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim FormEscolherFuncionarios As New EscolherFuncionariosP005
        AddHandler FormEscolherFuncionarios.PodeImprimir, AddressOf PreparaValores
        FormEscolherFuncionarios.PopulateForm(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal, False, True, False, False, False)  '-->para ter a Listview preenchida com apenas os selecionados no Docente
        FormEscolherFuncionarios.ShowDialog()
    End Sub

    Private Sub PreparaValores(ByVal ListaPks As List(Of Integer), ByVal MostraProcesso As Boolean, ByVal ImpExcel As Boolean, ByVal P005ImpAcoesFormacao As Boolean)
        _AnoCivilAtivoNaSessao = UserHelper.AnoCivilAtivoNaSessao
        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola

        _ListaFKPessoal.Clear()
        _ListaFKPessoal = ListaPks

        ' Creating a fresh list keeps streams from an earlier run out of this merge.
        _ListaPDF = New List(Of System.IO.Stream)


        ' MostraResultados runs only after GeraMapa signals completion through
        ' SetAsyncTaskAsFinished.
        StartAsyncTask(AddressOf GeraMapa, AddressOf MostraResultados, 600, "", Nothing)
    End Sub

    Private Sub GeraMapa()
        ' Reset so an error text left from a previous run does not stop this one.
        _ErroBarraProgresso = ""
        Try

            ' Each selected key produces its own report and its own stream.
            For I05 = 0 To _ListaFKPessoal.Count - 1
                Dim PkPessoal As Integer = _ListaFKPessoal(I05)
                Dim Pessoal = New DALPESSOAL.Pessoal(PkPessoal)

                'Gera a informação no DataTable com os Docentes e os Funcionários que estão selecionados
                '***Gera a Informação MÊS a MÊS
                Dim DT As DataTable = sImpressoes.ImprimirMapa007020(PkPessoal, False, _AnoCivilAtivoNaSessao)
                ' The summary holds one row per absence reason, with the same value columns that
                ' are summed from DT.
                Dim DT_Resumo As New DataTable
                With DT_Resumo
                    .Columns.Add("Motivo", GetType(String))
                    .Columns.Add("Dias", GetType(Decimal))
                    .Columns.Add("T_Diurnos", GetType(Integer))
                    .Columns.Add("T_Nocturnos", GetType(Integer))
                    .AcceptChanges()
                End With

                Dim DV_Datos As DataView = DT.DefaultView
                ' Sorting by Motivo places equal reasons next to each other. Together with
                ' MotivoAnterior, a reason is summed only on its first occurrence. Example: Doença
                ' 2 and Doença 1.5 plus Férias 3 gives the rows Doença 3.5 and Férias 3.
                DV_Datos.Sort = "Motivo"
                Dim MotivoAnterior As String = ""
                ' Rows whose Motivo is 'sem faltas' never enter the summary. The same filter is
                ' evaluated again on the next line for each row.
                For e = 0 To DV_Datos.Table.Select("Motivo <> 'sem faltas'", DV_Datos.Sort).Length - 1
                    Dim dr_Datos As DataRow = DV_Datos.Table.Select("Motivo <> 'sem faltas'", DV_Datos.Sort)(e)
                    If MotivoAnterior <> CStr(dr_Datos.Item("Motivo")) Then
                        Dim dias As Decimal = 0
                        Dim Diurnos As Integer = 0
                        Dim Nocturnos As Integer = 0
                        ' Single quotes are doubled so the reason is valid inside the Select
                        ' filter expression. The loop sums every row of DT with that reason.
                        For Each dr_Dados_Old As DataRow In DT.Select("Motivo = '" & Replace(dr_Datos.Try("Motivo", ""), "'", "''") & "'")
                            dias = dias + CDec(dr_Dados_Old.Item("Dias"))
                            Diurnos = Diurnos + CInt(dr_Dados_Old.Item("T_Diurnos"))
                            Nocturnos = Nocturnos + CInt(dr_Dados_Old.Item("T_Nocturnos"))
                        Next
                        DT_Resumo.Rows.Add(CStr(dr_Datos.Item("Motivo")), dias, Diurnos, Nocturnos)
                        DT_Resumo.AcceptChanges()
                    End If
                    MotivoAnterior = dr_Datos.Item("Motivo")
                Next

                Using Rel = New PE020_Mapa_Faltas_Anual_Nao_Docente

                    ' Subreport 0 carries the header (logos and school name), subreport 2 the
                    ' per-reason summary, and subreport 1 the footer.
                    Rel.Subreports(0).Database.Tables.Item(0).SetDataSource(_LogotiposRelatoriosDataTable)
                    Rel.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = _
                        "'" & Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

                    Rel.Database.Tables(0).SetDataSource(DT)
                    ' The AnoLectivo formula receives the active civil year from the session.
                    Rel.DataDefinition.FormulaFields("AnoLectivo").Text = "'" & _AnoCivilAtivoNaSessao & "'"

                    'CodigoFuncionario
                    Rel.DataDefinition.FormulaFields("NomeFuncionario").Text = "'" & Utils.FazTexto(Pessoal.Nome) & "'"
                    Rel.DataDefinition.FormulaFields("NumProcesso").Text = "'" & Pessoal.Numproc & "'"

                    Rel.Subreports(2).Database.Tables(0).SetDataSource(DT_Resumo)

                    'dados do rodapé
                    Rel.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'" & "PE020" & "'"
                    Rel.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_EscolaMoradaEscola &
                                     " - " & _EscolaCodigoPostalEscola) & "'"
                    Rel.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
                    Rel.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
                    Rel.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"

                    Dim docstream As System.IO.Stream
                    docstream = Rel.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
                    'Obtem o stream

                    If docstream IsNot Nothing Then _ListaPDF.Add(docstream)

                End Using

            Next
        Catch ex As Exception
            ' An exception stops the loop for the remaining people. Streams already added stay in
            ' the list but are not sent.
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Placed in Finally so completion is signalled even when an exception occurs, and
            ' MostraResultados still runs.
            SetAsyncTaskAsFinished()
        End Try

    End Sub

    Private Sub MostraResultados()

        ' An error takes precedence: the error popup is shown and no partial PDF is sent.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If


        If _ListaPDF.Count > 0 Then
            ' All per-person PDFs are combined into one document named after the button caption.
            SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), NomeReduzidoRelatorio & ".pdf", DownloadContentType.Pdf)
        Else
            Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If


    End Sub

End Class
