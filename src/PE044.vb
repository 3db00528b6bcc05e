' Asks the user for a year and month through a dialog, then builds one Crystal Reports export per
' group of up to sixteen ordinary absence types, with the vacation-type absences shown in every
' export. Finally it sends the result as a single download. The dialog's PodeImprimir event runs
' GeraMapa, which stores the choices in fields and fills the absence lists. StartAsyncTask then
' runs ConstroiMapa, which calls GeraImpressao once per group, followed by MostraResultados. The
' fields are the only channel between these steps: ConstroiMapa stores results in _ListaPDFs and
' errors in _ErroBarraProgresso, and MostraResultados reads both.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Services
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Interface
Imports InovarServices.Pessoal
Imports System.IO
Imports System.Web

Imports InovarMais.Utilizadores
Imports Pessoal.Extensions.Utils


Public Class PE044

    Inherits UserControlBase
    Implements IAmReportButton


    Private _anoCivil As Integer = 0
    Private _Mes As Integer = 0
    Private _MesTexto As String = ""

    Private _LogotiposRelatoriosDataTable As New DataTable

    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""

    ''' <summary>
    ''' Holds one exported stream per non-empty group, in group order; the streams are Excel instead
    ''' of PDF when _ImpExcel is set.
    ''' </summary>
    Private _ListaPDFs As New List(Of IO.Stream)

    ''' <summary>
    ''' Absence types found in the service's vacation list. After GeraMapa these are padded with
    ''' blank entries to at least five, so the report's Ferias formula fields always get a value.
    ''' </summary>
    Private _LFaltasFerias As New List(Of DTOFaltas)

    ''' <summary>
    ''' Each inner list becomes one report; GeraMapa caps each at sixteen entries and ConstroiMapa
    ''' pads each to exactly sixteen.
    ''' </summary>
    Private _LFaltasNormais As New List(Of List(Of DTOFaltas))

    Private _MostrasubReport As Boolean = False

    ''' <summary>
    ''' Empty means success; any other text makes MostraResultados open the error popup and send
    ''' nothing.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""

    Private _FKEscolaExerce As Integer = 0
    Private _NomeEscolaExerce As String = ""
    Private _ImpExcel As Boolean = False
    Private _IncluirNumeroProcesso As Boolean = False

#Region "IAmReportButton"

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

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Runs the same dialog-driven flow as a user click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

#End Region

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        Dim RepPedido = ReportingHelper.Reporting_PK_Pessoal_ListaPessoal

        ' This value is overwritten in GeraMapa by the year the dialog returns.
        _anoCivil = UserHelper.AnoCivilAtivoNaSessao

        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable

        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola

        ' The lists are fields that outlive a run, so without clearing, a second run would re-add
        ' the previous month's groups and streams.
        _LFaltasFerias.Clear()
        _LFaltasNormais.Clear()
        _ListaPDFs.Clear()

        Dim fScolherAnoMes As New EscolherAnoMes()
        fScolherAnoMes.PopulateForm(True, True, True, False)
        ' GeraMapa runs only if the dialog raises PodeImprimir; closing it otherwise produces
        ' nothing.
        AddHandler fScolherAnoMes.PodeImprimir, AddressOf GeraMapa
        fScolherAnoMes.ShowDialog()

    End Sub

    Private Sub GeraMapa(Ano As Integer, Mes As Integer, MesTexto As String, ImpSubReport As Boolean, FKEscolaExerce As Integer, NomeEscolaExerce As String, ImpExcel As Boolean, IncluirNumeroProcesso As Boolean)

        Me.Cursor = Cursors.WaitCursor

        _anoCivil = Ano
        _Mes = Mes
        _MesTexto = MesTexto

        _MostrasubReport = ImpSubReport

        _FKEscolaExerce = FKEscolaExerce
        _NomeEscolaExerce = NomeEscolaExerce

        _ImpExcel = ImpExcel
        _IncluirNumeroProcesso = IncluirNumeroProcesso

        Dim pService As New FaltasService
        Dim lFaltasFerias As List(Of Integer) = pService.GetListaFaltasFerias()

        ' i is the 1-based position of the next item in the current group. With 16 ordinary types,
        ' the 16th arrives at i = 16 and closes the group; with 17, the 17th starts a new group
        ' that is added after the loop.
        Dim i As Integer = 1
        Dim blImprimeTudo As Boolean = False
        Dim lFaltas As New List(Of DTOFaltas)

        For Each falta As DTOFaltas In pService.GetListaFaltasDoMes(_anoCivil, _Mes, True, _FKEscolaExerce)
            ' Absences with code 73 are dropped from both lists.
            If falta.Cod_ME = 73 Then
            Else
                If lFaltasFerias.Contains(falta.Cod_ME) Then
                    _LFaltasFerias.Add(falta)
                Else
                    If i = 16 Then
                        blImprimeTudo = True
                        i = 1
                        lFaltas.Add(falta)
                        ' A copy is stored because lFaltas is cleared and reused for the next
                        ' group.
                        Dim l As New List(Of DTOFaltas)
                        l.AddRange(lFaltas)
                        _LFaltasNormais.Add(l)
                        lFaltas.Clear()
                    Else
                        blImprimeTudo = False
                        lFaltas.Add(falta)
                        i += 1
                    End If
                End If
            End If
        Next

        ' blImprimeTudo is True only when the last item closed a full group. Otherwise the partial
        ' group is added, and that group is empty when there are no ordinary types at all, which
        ' yields one report with blank columns.
        If Not blImprimeTudo Then
            _LFaltasNormais.Add(lFaltas)
        End If

        ' Runs from the current count up to 4, so two vacation types get three blanks (total
        ' five), and five or more get none.
        For ii As Integer = _LFaltasFerias.Count To 4
            _LFaltasFerias.Add(New DTOFaltas(0, "", "", 0, Nothing))
        Next

        Me.Cursor = Cursors.Default
        _ErroBarraProgresso = ""

        ' ConstroiMapa runs as the background task and MostraResultados runs after it.
        StartAsyncTask(AddressOf ConstroiMapa, AddressOf MostraResultados, 300, "", Nothing)

    End Sub
    Private Sub ConstroiMapa()

        Try

            Dim impService As New ImpressoesService()

            For i As Integer = 0 To _LFaltasNormais.Count - 1

                Dim LFaltas As List(Of DTOFaltas) = _LFaltasNormais(i)

                ' Pads the stored group in place to sixteen entries, so the Faltas1 to Faltas16
                ' fields are all assigned below.
                For iii As Integer = LFaltas.Count To 15
                    LFaltas.Add(New DTOFaltas(0, "", "", 0, Nothing))
                Next


                Dim dtMapa044 As DataTable = impService.PrintMapa044(_anoCivil, _Mes, _LFaltasFerias, LFaltas, _FKEscolaExerce, _IncluirNumeroProcesso)

                ' A group whose table has no rows produces no stream. If every group is empty,
                ' MostraResultados shows the no-data message.
                If dtMapa044.Rows.Count <> 0 Then GeraImpressao(dtMapa044, LFaltas)


            Next


        Catch ex As Exception
            ' An exception stops the remaining groups; streams already added are not sent because
            ' the error path is taken.
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Runs on both success and failure, so the task is always marked finished.
            SetAsyncTaskAsFinished()
        End Try

    End Sub
    Private Sub GeraImpressao(DT As DataTable, LFaltas As List(Of DTOFaltas))

        ' The legend lists the vacation types first, then the current group; blank padding entries
        ' (empty Letra) are skipped. Letra "A" with Descricao "Atestado" gives "A » Atestado", and
        ' entries are joined with " ; ".
        Dim TabelaLegenda As New DataTable
        Dim textoLegenda As String = ""

        TabelaLegenda.Columns.Add("Legenda", GetType(String))
        TabelaLegenda.AcceptChanges()

        For Each Falta As DTOFaltas In _LFaltasFerias
            If Falta.Letra <> "" Then
                Dim txtLegenda As String = Falta.Letra & " » " & Falta.Descricao
                TabelaLegenda.Rows.Add(txtLegenda)
                If Trim(textoLegenda) = "" Then
                    textoLegenda = txtLegenda
                Else
                    textoLegenda = textoLegenda & " ; " & txtLegenda
                End If
            End If
        Next

        TabelaLegenda.AcceptChanges()

        For Each Falta As DTOFaltas In LFaltas
            If Falta.Letra <> "" Then
                Dim txtLegenda As String = Falta.Letra & " » " & Falta.Descricao
                TabelaLegenda.Rows.Add(txtLegenda)
                If Trim(textoLegenda) = "" Then
                    textoLegenda = txtLegenda
                Else
                    textoLegenda = textoLegenda & " ; " & txtLegenda
                End If
            End If
        Next

        TabelaLegenda.AcceptChanges()

        Using rep As New PE044_RelacaoFaltas_PessoalDocente()

            rep.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
            ' The text is wrapped in single quotes as a formula string literal, so embedded quotes
            ' are doubled to keep the literal intact.
            rep.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & _EscolaNomeEscolaImpressao.Replace("'", "''") & "'"

            rep.Database.Tables(0).SetDataSource(DT)



            rep.Subreports(2).Database.Tables(0).SetDataSource(TabelaLegenda)
            Dim strAnoCivel As String = CStr(_anoCivil)
            If _NomeEscolaExerce <> "" Then strAnoCivel &= " - " & _NomeEscolaExerce

            rep.DataDefinition.FormulaFields("Ano").Text = "'" & strAnoCivel.Replace("'", "''") & "'"
            rep.DataDefinition.FormulaFields("Mes").Text = "'" & _MesTexto & "'"

            rep.DataDefinition.FormulaFields("Legenda").Text = "'" & textoLegenda.Replace("'", "''") & "'"


            ' CStr turns the Boolean into "True" or "False" for the formula.
            rep.DataDefinition.FormulaFields("MostraSubReportLegenda").Text = CStr(_MostrasubReport)


            ' Fields are numbered from 1 in list order: Ferias1 is the first vacation type.
            Dim Count As Integer
            Count = 0
            For Each Falta As DTOFaltas In _LFaltasFerias
                Count = Count + 1
                rep.DataDefinition.FormulaFields("Ferias" & Count).Text = "'" & Falta.Letra & "'"
            Next


            Dim Count1 As Integer
            Count1 = 0
            ' The same numbering matches each group column to its letter, Faltas1 to Faltas16.
            For Each Falta As DTOFaltas In LFaltas
                Count1 = Count1 + 1
                rep.DataDefinition.FormulaFields("Faltas" & Count1).Text = "'" & Falta.Letra & "'"
            Next


            rep.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE044'"

            rep.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & (_EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola).Replace("'", "''") & "'"
            rep.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & _EscolaTelefoneEscola.Replace("'", "''") & "'"
            rep.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & _EscolaFaxEscola.Replace("'", "''") & "'"
            rep.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & _EscolaEmailEscola.Replace("'", "''") & "'"


            ' A Nothing stream is skipped, so _ListaPDFs.Count counts only real exports.
            Dim Stream As IO.Stream = rep.ExportToStream(If(_ImpExcel, ExportFormatType.Excel, ExportFormatType.PortableDocFormat))
            If Stream IsNot Nothing Then _ListaPDFs.Add(Stream)

        End Using


    End Sub
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) = "" Then
            If _ListaPDFs.Count = 0 Then
                Me.Cursor = Cursors.Default
                MostraMessageBox("Impressões", "Não existem dados para imprimir")
            Else
                Me.Cursor = Cursors.WaitCursor

                If _ImpExcel Then
                    ' A single Excel export is sent as is; several are zipped together. PDFs are
                    ' always merged into one file.
                    If _ListaPDFs.Count = 1 Then
                        SendFile(_ListaPDFs(0), NomeReduzidoRelatorio & ".xls", DownloadContentType.excel)
                    Else
                        SendFile(Zip.CompressStreamsToByteArray(_ListaPDFs, ".xls"), NomeReduzidoRelatorio & ".zip", DownloadContentType.excel)
                    End If
                Else
                    SendFile(JuntarVariosPDFsNumSo(Me, _ListaPDFs), NomeReduzidoRelatorio & ".pdf", DownloadContentType.pdf)
                End If
                Me.Cursor = Cursors.Default
            End If

        Else
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        End If
    End Sub

End Class
