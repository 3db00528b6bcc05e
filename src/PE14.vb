Imports InovarDal
Imports Pessoal.Utils.WebGui
Imports InovarMais.Core.Shared
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Inserimos herança (Implements IAmReportButton) da public property NomeExtensoRelatorio
''' que obtemos a partir da tooltip do button, para obter o nome do botão que despoleta o forms
''' A herança é feita partir do componente (aqui) e não do contentor, uma vez que o controle 
''' apresenta também a herança public property NomeExtensoRelatorio
''' </summary>
Public Class PE14
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Referência á Classe do Pelmera que despoleta o form"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name comes from the button's tooltip, so the tooltip text is also
            ' the name callers receive.
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property
    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            ' The caption "PE014" names the download, e.g. "PE014.pdf".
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
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim ef As New EscolherEntreDatas
        ef.PopulateForm()
        ' Attached before ShowDialog so the dialog's PodeImprimir event delivers the start and end
        ' dates to ImprimirMapa.
        AddHandler ef.PodeImprimir, AddressOf ImprimirMapa
        ef.ShowDialog()
    End Sub

    Private Sub ImprimirMapa(ByVal DataInicio As Date, ByVal DataFim As Date)
        Me.Cursor = Cursors.WaitCursor
        Dim ServicePessoal As New InovarServices.Pessoal.ImpressoesService
        Dim DT As DataTable = ServicePessoal.ImprimirMapa014(DataInicio, DataFim)
        ' With no rows the cursor is restored before the message and no file is sent.
        If DT.Rows.Count = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não há dados para imprimir")
        Else

            ' Only one document is produced, but it still goes through the PDF merge helper, so
            ' the result is always a single PDF.
            Dim listaDocumentos As New List(Of System.IO.Stream)

            listaDocumentos.Add(GeraImpressao(DT))

            SendFile(Utils.JuntarVariosPDFsNumSo(Me, listaDocumentos),
                     NomeReduzidoRelatorio & ".pdf", DownloadContentType.Pdf)
            'Liberta a memória usada
            For Each MfileStream As System.IO.Stream In listaDocumentos
                ' The streams are disposed only after SendFile has the merged result, because the
                ' merge helper takes them as its input.
                MfileStream.Dispose()
            Next

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Function GeraImpressao(ByVal DT As DataTable) As System.IO.Stream
        ' The exported stream is returned from inside the Using block; the report is disposed on
        ' return while the stream is owned and disposed by the caller.
        Using Rel = New PE014_Relacao_Faltas_Diarias

            Rel.Subreports(0).Database.Tables.Item(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            Rel.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = _
                        "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            Rel.Database.Tables(0).SetDataSource(DT)

            'dados do rodapé
            Rel.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'" & "PE014" & "'"
            Rel.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & _
                             " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            Rel.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Rel.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Rel.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            Dim docstream As System.IO.Stream
            docstream = Rel.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)
            'Obtem o stream
            Return docstream
        End Using
    End Function

End Class
