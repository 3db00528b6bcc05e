Imports InovarDal
Imports Pessoal.Utils.WebGui
Imports InovarMais.Core.Shared
Imports InovarServices.CrystalReportsExtensions
Imports Gizmox.WebGUI.Forms

''' <summary>
''' Inserimos herança (Implements IAmReportButton) da public property NomeExtensoRelatorio
''' que obtemos a partir da tooltip do button, para obter o nome do botão que despoleta o forms
''' A herança é feita partir do componente (aqui) e não do contentor, uma vez que o controle 
''' apresenta também a herança public property NomeExtensoRelatorio
''' </summary>
Public Class PE100
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

#Region "Referência á Classe do Pelmera que despoleta o form"
    ''' <summary>
    ''' The long report name is read from the button's tooltip, so editing the tooltip text in the
    ''' designer also changes the name callers receive.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property
    ''' <summary>
    ''' The short name is the button caption, "PE100"; it also starts the download name, e.g.
    ''' "PE100" plus the extension chosen in the dialog.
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
        ' Printing through the interface goes through the click handler, so it opens the same date
        ' dialog a user click does.
        cmdReport.PerformClick()
    End Sub

#Region "Mapas Facturação"

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim FormEscolherDatas As New EscolherDadosP100
        ' The handler must be attached before ShowDialog; it then receives the chosen end date,
        ' output format and file extension.
        AddHandler FormEscolherDatas.PodeImprimir, AddressOf ImprimirMapa
        FormEscolherDatas.PopulateForm()
        FormEscolherDatas.ShowDialog()
    End Sub

    Private Sub ImprimirMapa(ByVal DataTermo As Date, ByVal formato As DownloadContentType, ByVal ExtensaoFicheiro As String)

        'Código para fazer o PDF
        Dim Serv As New InovarServices.Pessoal.ImpressoesService


        Me.Cursor = Cursors.WaitCursor
        Dim DT As DataTable = Serv.PrintMapa100(DataTermo)

        ' With no rows nothing is built or sent, only the message is shown.
        If DT.Rows.Count = 0 Then  'se não existirem registos
            Utils.MostraMessageBox("Impressões", "Não existem registos para Imprimir")
            Me.Cursor = Cursors.Default
            Exit Sub

        Else  'se existir informação então quando existirem dados gera o Report (PDF) e Relatório no Formato A4 
            GeraRelatorio(DT, formato, ExtensaoFicheiro)
            Me.Cursor = Cursors.Default
        End If

    End Sub

    'Gera o Relatório A4 no formato PDF
    Private Sub GeraRelatorio(ByVal DT As DataTable, ByVal formato As DownloadContentType, ByVal ExtensaoFicheiro As String)

        Using Rel As New PE100_DocentesSubstituicao

            'Associação dos dados ao Report
            'dados do cabeçalho
            Rel.Subreports(0).Database.Tables.Item(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            ' Formula fields hold Crystal formula text, so values are wrapped in single quotes to
            ' be read as string literals.
            Rel.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            'dados (muitos)
            Rel.Database.Tables(0).SetDataSource(DT)

            'dados do Rodapé
            Rel.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'" & "PE100" & "'"
            Rel.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaMoradaEscola) & " - " & Utils.FazTexto(UserHelper.EscolaCodigoPostalEscola) & "'"
            Rel.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            Rel.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaFaxEscola) & "'"
            Rel.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(UserHelper.EscolaEmailEscola) & "'"
            ' Excel and Word use explicit Crystal export types; every other format is converted by
            ' ToCrystalFormat.
            Select Case formato
                Case DownloadContentType.Excel
                    SendFile(Rel.ExportToStream(CrystalDecisions.Shared.ExportFormatType.Excel), NomeReduzidoRelatorio & ExtensaoFicheiro, formato)
                Case DownloadContentType.Word
                    SendFile(Rel.ExportToStream(CrystalDecisions.Shared.ExportFormatType.WordForWindows), NomeReduzidoRelatorio & ExtensaoFicheiro, formato)
                Case Else
                    SendFile(Rel.ExportToStream(formato.ToCrystalFormat), NomeReduzidoRelatorio & ExtensaoFicheiro, formato)
            End Select
        End Using

    End Sub

#End Region

End Class
