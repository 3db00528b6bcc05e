' Report button that builds a control map of allowances for the pay sheets held in
' ReportingHelper.Reporting_Folha_Vencimentos and downloads it as one PDF. A click first refuses
' sheets that are not yet saved, then opens EscolherDadosP089, whose PodeImprimir event calls back
' into ConfiguraImpressao with the two chosen options. ImprimirMapa splits the sheet numbers into
' batches of seven and asks ImpressoesService.PrintMapa089 for each batch's data. GeraRelatorio
' renders each non-empty result with Crystal Reports, and the PDF streams are merged by
' Utils.JuntarVariosPDFsNumSo and sent as MapaControlo_Abonos.pdf.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports InovarMais.Core.Web
Imports CrystalDecisions.CrystalReports.Engine
Imports InovarServices
Imports System.IO
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Ext

Public Class PE89
    Inherits UserControlBase
    Implements IAmReportButton

#Region "Properties"

#Region "IAmReportButton (for the Control Generic Report that opens the Report Selection Form)"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long name comes from the button's tooltip and the short name from its caption,
            ' so both are edited on the button itself.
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
            Return False 'Mapa_Controlo_Abonos_e_Vencimentos
        End Get
    End Property
    Public Sub Print() Implements IAmReportButton.Print
        ' Print simulates a click, so a print started from the generic selector goes through the
        ' same saved-sheet check and options dialog as a direct click.
        cmdReport.PerformClick()
    End Sub
#End Region

#End Region

#Region "BotoesPrintUnicos"
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        'VERIFICAR SE AS FOLHAS JA FORAM  GRAVADAS
        If ReportingHelper.Reporting_Folha_Vencimentos.PK_FolhaVencimentos = 0 Then
            Call Utils.MostraMessageBox("Impressões", "As Folhas ainda não foram gravadas.")
            Exit Sub
        End If

        Dim Frm As New EscolherDadosP089
        Frm.PopulateForm()
        ' The handler is attached before ShowDialog so the dialog can raise PodeImprimir while
        ' open; printing happens only when it does.
        AddHandler Frm.PodeImprimir, AddressOf ConfiguraImpressao

        Frm.ShowDialog()
    End Sub

    Private Sub ConfiguraImpressao(ComNomeRubrica As Boolean, ImpFolhaEntidade As Boolean)
        ' The sheet always comes from the shared ReportingHelper; the dialog supplies only the two
        ' flags.
        Call ImprimirMapa(ReportingHelper.Reporting_Folha_Vencimentos, ComNomeRubrica, ImpFolhaEntidade)
    End Sub
#End Region

#Region "GerarRelatórios"

    Private Sub ImprimirMapa(Folha As DALDTOs.DTOFolhaVencimentos, ComNomeRubrica As Boolean, ImpFolhaEntidade As Boolean)
        Cursor = Cursors.WaitCursor
        Dim SRelatorios As New InovarServices.Pessoal.ImpressoesService
        Cursor = Cursors.WaitCursor
        Dim DT As DataTable

        'LISTA DE STREAMS
        Dim Lista As New List(Of Stream)

        'Dicionário das folhas de Vencimentos (PK - Lista de 7 posições)
        Dim Dic As New Dictionary(Of Integer, List(Of String))
        Dim ListaVenc As New List(Of String)
        Dim PosicaoFolha As Integer = 1

        Dim AnoMes As String
        ' Period label for the report heading: the month name from Utils.DaNomeMes, a hyphen and
        ' the year, so a 2010 sheet gives a label ending in "-2010".
        AnoMes = Utils.DaNomeMes((Folha.Mes_Folha), False) & "-" & Folha.Ano_Folha

        '-------------------------------------------------------------------------------------------
        For Each F In Folha.FolhaVenc_Descricao
            '-------------------------------------------------------------------------------------------
            'O.C. 2611 - 16/04/2010
            '-------------------------------------------------------------------------------------------
            If ImpFolhaEntidade = True Then

                ' A batch that already holds seven numbers is stored under PosicaoFolha, and a new
                ' batch starts with the current number, so no batch exceeds seven. ListaAux ends
                ' up referring to ListaVenc itself, so the stored batch is that very list.
                If ListaVenc.Count = 7 Then
                    Dim ListaAux As New List(Of String)
                    ListaAux = ListaVenc
                    Dic.Add(PosicaoFolha, ListaAux)
                    PosicaoFolha = PosicaoFolha + 1
                    ListaVenc = New List(Of String)
                    ' Duplicates are dropped only within the current batch; a number stored in an
                    ' earlier batch can appear again in a later one.
                    If ListaVenc.Contains(F.Numero_Folha) = False Then
                        ListaVenc.Add(F.Numero_Folha)
                    End If
                Else
                    If ListaVenc.Contains(F.Numero_Folha) = False Then
                        ListaVenc.Add(F.Numero_Folha)
                    End If
                End If
            Else
                '-------------------------------------------------------------------------------------------
                'não imprime as Folhas da entidade Patronal
                With F
                    ' When ImpFolhaEntidade is off, entries with EntidadePatronal_ADSE, _CGA or
                    ' _SS set are skipped and take no slot in any batch.
                    Select Case True
                        Case .EntidadePatronal_ADSE, .EntidadePatronal_CGA, .EntidadePatronal_SS
                            '-------------------------------------------------------------------------------------------
                        Case Else

                            If ListaVenc.Count = 7 Then
                                Dim ListaAux As New List(Of String)
                                ListaAux = ListaVenc
                                Dic.Add(PosicaoFolha, ListaAux)
                                PosicaoFolha = PosicaoFolha + 1
                                ListaVenc = New List(Of String)
                                If ListaVenc.Contains(F.Numero_Folha) = False Then
                                    ListaVenc.Add(F.Numero_Folha)
                                End If
                            Else
                                If ListaVenc.Contains(F.Numero_Folha) = False Then
                                    ListaVenc.Add(F.Numero_Folha)
                                End If
                            End If
                    End Select
                End With
            End If
        Next


        '-------------------------------------------------------------------------------------------
        Dim EntraNoentidade As Boolean = False
        'PREENCHER COM VAZIOS, AS FOLHAS FALTANTES
        For C = ListaVenc.Count To 6
            EntraNoentidade = True
            ListaVenc.Add("")
        Next

        If EntraNoentidade = True OrElse ListaVenc.Count = 7 Then
            Dic.Add(PosicaoFolha, ListaVenc)
        End If

        If Dic.Count = 0 Then
            If PosicaoFolha = 1 Then
                Dic.Add(PosicaoFolha, ListaVenc)
            End If
        End If
        '-----------------------------------------------------------------------------------------------------

        'CHAMAR ESTE CODIGO, AS VEZES QUE FOR NECESSARIO
        For Each PK In Dic.Keys
            ' Each batch is queried separately; a batch whose table comes back empty yields no
            ' stream and is left out of the merged PDF.
            DT = SRelatorios.PrintMapa089(Dic(PK), Folha, ComNomeRubrica)
            Dim Fluxo As Stream = GeraRelatorio(DT, Dic(PK), AnoMes, Folha.Fonte_Financiamento, ComNomeRubrica)
            If Fluxo IsNot Nothing Then Lista.Add(Fluxo)
        Next

        '-----------------------------------------------------------------------------------------------------

        If Lista.Count > 0 Then
            ' All batch PDFs are merged into a single download; if every batch was empty the user
            ' gets a message instead.
            SendFile(Utils.JuntarVariosPDFsNumSo(Me, Lista), "MapaControlo_Abonos.pdf", DownloadContentType.Pdf)
        Else
            Cursor = Cursors.Default
            Call Utils.MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If
        Cursor = Cursors.Default
    End Sub


#End Region

    ''' <summary>
    ''' Renders one batch to a PDF stream, or returns Nothing for an empty table so the caller skips
    ''' it. The batch list is padded in place to nine entries. This also changes the list held in
    ''' the caller's dictionary, after the service has already read it.
    ''' </summary>
    Private Function GeraRelatorio(DT As DataTable, LF As List(Of String), AnoMes As String, FonteFinac As Integer, ComNomeRubrica As Boolean) As Stream
        Dim FluxoTemporario As System.IO.Stream = Nothing

        If DT.Rows.Count = 0 Then
            Return Nothing
        End If

        Dim doc As ReportDocument
        If ComNomeRubrica = True Then
            ' With ComNomeRubrica the horizontal PE096 layout is used; otherwise the PE089 layout
            ' is used.
            doc = New PE096_MapaControloVencimentos_Abonos_horizontal
        Else
            doc = New PE089_MapaControloVencimentos_Abonos
        End If

        For A As Integer = LF.Count To 8
            LF.Add("")
        Next

        Using doc
            '------------------------------------------------------------

            'SUPORTE AOS LOGOTIPOS NOS CABEÇALHOS DOS RELATÓRIOS
            doc.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)

            ' Formula texts are wrapped in single quotes so Crystal reads them as string literals.
            doc.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"
            '------------------------------------------------------------

            doc.Database.Tables(0).SetDataSource(DT)


            For A As Integer = 0 To LF.Count - 1
                Dim NAux = ""
                If LF(A) <> "" Then
                    ' Each slot fills formula field FV1, FV2 and so on with "FV" plus the sheet
                    ' number, or with an empty string for padding. For example, LF(0) = "12" sets
                    ' FV1 to 'FV12'.
                    NAux = "FV" & LF(A)
                End If
                ' For the PE089 layout the loop stops after FV7; with ComNomeRubrica it fills FV1
                ' to FV9, using the padding added above.
                If ComNomeRubrica = False And A = 7 Then Exit For

                doc.DataDefinition.FormulaFields("FV" & A + 1).Text = "'" & NAux & "'"


            Next

            doc.DataDefinition.FormulaFields("MesAno").Text = "'" & AnoMes & "'"
            ' A FonteFinac of 3, for example, gives the text '- FF 3'.
            doc.DataDefinition.FormulaFields("FF").Text = "'- FF " & FonteFinac & "'"


            'CRACHÁ NA PENÚLTIMA LINHA
            doc.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE089'"
            ' The footer subreport carries the module code and the school's address, postal code,
            ' phone, fax and email.
            doc.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            doc.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            doc.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            doc.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' The export runs inside the Using block, so the document is disposed only after the
            ' stream has been produced.
            FluxoTemporario = doc.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)

        End Using

        Return FluxoTemporario
    End Function

End Class
