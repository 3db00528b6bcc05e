' Builds leave forms for staff members with Crystal Reports and delivers them as one download,
' either from a button in the UI or through a synchronous public call for a single staff key. On a
' click, school and session values are copied into fields and a staff picker opens. Its
' PodeImprimir event calls GeraMapa, which stores the chosen keys and options and starts an
' asynchronous task. That task runs the parameterless ConstroiMapa, which turns each DataTable
' returned by PrintMapa085 into a document stream with GeraImpressao, and MostraResultados then
' sends a .doc, a .zip or a merged PDF. The fields are shared by both paths, so they must be
' filled before GeraImpressao runs.
Imports InovarServices
Imports InovarMais.Core.Web
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarMais.Core.Shared

Public Class PE085
    Inherits UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' The long report name is read from the tooltip on cmdReport, so editing that tooltip changes
    ''' the value this property returns.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    ''' <summary>
    ''' The button caption also becomes the base name of the downloaded file in MostraResultados.
    ''' </summary>
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Clicking the button from code sends this path through the same picker dialog and
    ''' asynchronous flow that a user click starts.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    ''' <summary>
    ''' GeraImpressao reads these fields rather than UserHelper. Both the click handler and the
    ''' public ConstroiMapa overload must assign them before any report is rendered.
    ''' </summary>
    Dim _anoCivil As Integer = 0
    Dim _anoLetivoTexto As String = ""
    Dim _LogotiposRelatoriosDataTable As New DataTable
    Dim _EscolaNomeEscolaImpressao As String = ""
    Dim _EscolaMoradaEscola As String = ""
    Dim _EscolaCodigoPostalEscola As String = ""
    Dim _EscolaTelefoneEscola As String = ""
    Dim _EscolaFaxEscola As String = ""
    Dim _EscolaEmailEscola As String = ""

    Dim _ListaFKsPessoal As New List(Of Integer)
    ''' <summary>
    ''' Holds the exported streams, which are Word or PDF depending on _ImpWord. ConstroiMapa fills
    ''' it, and MostraResultados or the public overload empties it and disposes each stream.
    ''' </summary>
    Dim _LPDF As New List(Of Stream)
    Dim _ImpWord As Boolean = False
    ''' <summary>
    ''' A non-empty value means the background work failed. MostraResultados checks it first and
    ''' shows it instead of a download.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""
    Dim _MostraTemposFeriasDocentes As Boolean = False
    Dim _UsaGestaoProcessos As Boolean = False
    Dim _PreencheFeriasPedidas As Boolean = False
    Dim _EscolaMultimoedas As Boolean = False
    Dim _Cargo As String = ""

    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim objListagens As Integer = ReportingHelper.Reporting_PK_Pessoal_ListaPessoal
        _anoCivil = UserHelper.AnoCivilAtivoNaSessao
        _anoLetivoTexto = UserHelper.AnoLectivoTexto
        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _UsaGestaoProcessos = UserHelper.EscolaUsaGestaoProcessos
        _EscolaMultimoedas = UserHelper.EscolaMultiMoeda
        ' The article is "A " when EscolaSexoTipoOrgaoExecutivo is "F" and "O " otherwise. The
        ' same comparison is passed to GetNomeOrgaoGestaoMas_Fem to choose the name that follows
        ' it.
        _Cargo = If(UserHelper.EscolaSexoTipoOrgaoExecutivo = "F", "A ", "O ") + Utils.GetNomeOrgaoGestaoMas_Fem(UserHelper.EscolaSexoTipoOrgaoExecutivo = "F", UserHelper.EscolaNomeTipoOrgaoExecutivo)

        ' Clearing here keeps streams and keys from an earlier run out of this run's download.
        _ListaFKsPessoal.Clear()
        _LPDF.Clear()
        Dim frmListaFuncionarios As New EscolherFuncionariosAtivos
        frmListaFuncionarios.listaPKsPessoal = Nothing
        frmListaFuncionarios.idFuncionario = objListagens

        ' Each click creates a new picker form, so the handler is attached once per dialog.
        ' GeraMapa runs only when the picker raises PodeImprimir with the selected keys and
        ' options.
        AddHandler frmListaFuncionarios.PodeImprimir, AddressOf GeraMapa

        frmListaFuncionarios.PopulateForm(True)
        frmListaFuncionarios.ShowDialog()

    End Sub

    Private Sub GeraMapa(ByVal L As List(Of Integer), ByVal ImpWord As Boolean, ByVal MostraTemposFeriasDocentes As Boolean, ByVal PreencheFeriasPedidas As Boolean)
        _ImpWord = ImpWord
        _ListaFKsPessoal = L
        _MostraTemposFeriasDocentes = MostraTemposFeriasDocentes
        _PreencheFeriasPedidas = PreencheFeriasPedidas

        ' Resetting the error keeps an earlier failure from being reported again by this run's
        ' MostraResultados.
        _ErroBarraProgresso = ""

        ' ConstroiMapa is the background work and MostraResultados the completion step. The
        ' snapshot fields must already be set, because the worker reads nothing from UserHelper.
        Me.StartAsyncTask(AddressOf ConstroiMapa, AddressOf MostraResultados, 600, "", Nothing)

    End Sub

    ''' <summary>
    ''' Exceptions are caught into _ErroBarraProgresso rather than thrown. Finally calls
    ''' SetAsyncTaskAsFinished on both the success and the failure path.
    ''' </summary>
    Private Sub ConstroiMapa()
        Try
            Dim L As List(Of DataTable) = (New ImpressoesService).PrintMapa085(_anoCivil, _anoLetivoTexto, _ListaFKsPessoal, _MostraTemposFeriasDocentes, _PreencheFeriasPedidas, _EscolaMultimoedas)

            ' If rendering fails partway, the streams added so far stay in _LPDF, and the error
            ' path in MostraResultados disposes them.
            For i As Integer = 0 To L.Count - 1
                Dim LStreamPDF = GeraImpressao(L.Item(i))
                If LStreamPDF IsNot Nothing Then
                    _LPDF.Add(LStreamPDF)
                End If
            Next

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            SetAsyncTaskAsFinished()
        End Try
    End Sub


    ''' <summary>
    ''' Synchronous variant for a single staff key that returns merged PDF bytes, or Nothing when no
    ''' document is produced. _ImpWord, _PreencheFeriasPedidas and _Cargo are not assigned here, so
    ''' GeraImpressao uses whatever values the instance already holds. On a new instance that means
    ''' PDF output and an empty Cargo.
    ''' </summary>
    Public Function ConstroiMapa(ByVal anoCivil As Integer,
                             ByVal anoLetivoTexto As String,
                              ByVal FKPessoal As Integer,
                             ByVal MostraTemposFeriasDocentes As Boolean,
                             ByVal LogotiposRelatoriosDataTable As DataTable,
                             ByVal EscolaNomeEscolaImpressao As String,
                             ByVal EscolaMoradaEscola As String,
                             ByVal EscolaCodigoPostalEscola As String,
                             ByVal EscolaTelefoneEscola As String,
                             ByVal EscolaFaxEscola As String,
                             ByVal EscolaEmailEscola As String,
                             ByVal UsaGestaoProcessos As Boolean,
            ByVal EscolaMultimoeda As Boolean) As Byte()

        Dim P As New InovarServices.Pessoal.ImpressoesService
        _LPDF.Clear()

        _LogotiposRelatoriosDataTable = LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = EscolaNomeEscolaImpressao
        _anoCivil = anoCivil
        _EscolaMoradaEscola = EscolaMoradaEscola
        _EscolaCodigoPostalEscola = EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = EscolaTelefoneEscola
        _EscolaFaxEscola = EscolaFaxEscola
        _EscolaEmailEscola = EscolaEmailEscola
        _MostraTemposFeriasDocentes = MostraTemposFeriasDocentes
        _UsaGestaoProcessos = UsaGestaoProcessos
        _EscolaMultimoedas = EscolaMultimoeda
        ' The single key is wrapped in a one-element list, and False is passed for requested
        ' leave, so the Dias_Ferias_A_Gozar field depends only on the existing
        ' _PreencheFeriasPedidas.
        Dim L As List(Of DataTable) = P.PrintMapa085(anoCivil, anoLetivoTexto, (New List(Of Integer) From {FKPessoal}), _MostraTemposFeriasDocentes, False, _EscolaMultimoedas)
        For i As Integer = 0 To L.Count - 1
            Dim LStreamPDF = GeraImpressao(L.Item(i))
            If LStreamPDF IsNot Nothing Then
                _LPDF.Add(LStreamPDF)
            End If
        Next

        ' Streams are disposed only after they have been merged into the byte array. An empty
        ' result returns Nothing rather than an empty array.
        If _LPDF.Count > 0 Then
            Dim Resultado As Byte() = Utils.JuntarVariosPDFsNumSo(Me, _LPDF)
            For Each Item As Stream In _LPDF
                Item.Dispose()
            Next
            Return Resultado
        Else
            Return Nothing
        End If

    End Function


    ''' <summary>
    ''' Every value comes from row 0, so DT must contain at least one row or Rows.Item(0) throws.
    ''' The Docente column selects the teacher or the non-teacher template branch.
    ''' </summary>
    Private Function GeraImpressao(ByVal DT As DataTable) As Stream

        If DT.Rows.Item(0).Item("Docente") Then
            Dim Report As ReportDocument = Nothing

            ' For teachers, PE085c is used only when tempos are shown and the civil year is before
            ' 2025. For example, 2024 with the flag picks PE085c, while 2025 with the flag picks
            ' PE085_LicencaFerias.
            If _MostraTemposFeriasDocentes AndAlso _anoCivil < 2025 Then
                Report = New PE085c_LicencaFerias
            Else
                Report = New PE085_LicencaFerias
            End If

            ' Returning from inside Using still disposes the report after ExportToStream.
            Using Report

                ' Subreport 0 receives the logo table and school name, and subreport 1 receives
                ' the contact fields. These positional indices must match the subreport order in
                ' each template.
                Report.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
                ' Text formulas are wrapped in single quotes to form string literals. Numeric ones
                ' such as Ferias are written without quotes, so a FeriasGozar of 22 becomes the
                ' formula text 22.
                Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

                Report.Database.Tables(0).SetDataSource(DT)
                Report.DataDefinition.FormulaFields("Nome").Text = "'" & Utils.FazTexto(DT.Rows.Item(0).Item("Nome")) & "'"
                Report.DataDefinition.FormulaFields("Categoria").Text = "'" & Utils.FazTexto(DT.Rows.Item(0).Item("Categoria")) & "'"
                Report.DataDefinition.FormulaFields("NumProc").Text = "'" & Utils.FazTexto(DT.Rows.Item(0).Item("Processo")) & "'"
                Report.DataDefinition.FormulaFields("AnoLista").Text = "'" & _anoCivil & "'"
                Report.DataDefinition.FormulaFields("Ferias").Text = CInt(DT.Rows.Item(0).Item("FeriasGozar")) & ""
                ' Teacher forms label deductions as Dias/Tempos and refer to the previous school
                ' year. The non-teacher branch refers to the previous civil year instead.
                Report.DataDefinition.FormulaFields("FaltasDescontar1").Text = "'Dias/Tempos'"
                Report.DataDefinition.FormulaFields("FaltasDescontar2").Text = "'Dias/Tempos'"
                Report.DataDefinition.FormulaFields("TextoFaltasDescontar3").Text = "'Faltas Injustificadas no ano letivo anterior'"
                Report.DataDefinition.FormulaFields("FaltasDescontar3").Text = "'Dias/Tempos'"
                Report.DataDefinition.FormulaFields("FeriasJaGozadas").Text = CInt(DT.Rows.Item(0).Item("FeriasJaGozadas")) & ""
                ' In this branch FeriasTempos is always set as a number. The non-teacher branch
                ' sets it as quoted text, and only when tempos are shown.
                Report.DataDefinition.FormulaFields("FeriasTempos").Text = CInt(DT.Rows.Item(0).Item("FeriasGozarTempos")) & ""

                If _UsaGestaoProcessos Then
                    Report.DataDefinition.FormulaFields("AssinaturaFuncionario").Text = "'O(A) GESTOR(A) DE PROCESSOS : '"
                Else
                    Report.DataDefinition.FormulaFields("AssinaturaFuncionario").Text = "'O(A) FUNCIONÁRIO(A) : '"
                End If

                ' When the flag is off, Dias_Ferias_A_Gozar is not assigned and keeps the
                ' template's own formula. ListaFeriasPedidas is converted with CStr and not passed
                ' through FazTexto.
                If _PreencheFeriasPedidas Then
                    Report.DataDefinition.FormulaFields("Dias_Ferias_A_Gozar").Text = "'" & CStr(DT.Rows.Item(0).Item("ListaFeriasPedidas")) & "'"
                End If

                Report.DataDefinition.FormulaFields("Cargo").Text = "'" & Utils.FazTexto(_Cargo) & "'"

                Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE085'"
                Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_EscolaMoradaEscola) & " - " & Utils.FazTexto(_EscolaCodigoPostalEscola) & "'"
                Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
                Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
                Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"

                ' _ImpWord selects the export format for every document in a run, so _LPDF never
                ' mixes Word and PDF streams.
                If _ImpWord Then
                    Return Report.ExportToStream(ExportFormatType.WordForWindows)
                End If
                Return Report.ExportToStream(ExportFormatType.PortableDocFormat)

            End Using
        Else
            Dim Report As ReportDocument = Nothing

            ' The non-teacher template depends only on the tempos flag, with no year check: PE085d
            ' when it is set, PE085b otherwise.
            If _MostraTemposFeriasDocentes Then
                Report = New PE085d_LicencaFerias
            Else
                Report = New PE085b_LicencaFerias
            End If

            Using Report

                Report.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
                Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

                Report.Database.Tables(0).SetDataSource(DT)
                Report.DataDefinition.FormulaFields("Nome").Text = "'" & Utils.FazTexto(DT.Rows.Item(0).Item("Nome")) & "'"
                Report.DataDefinition.FormulaFields("Categoria").Text = "'" & Utils.FazTexto(DT.Rows.Item(0).Item("Categoria")) & "'"
                Report.DataDefinition.FormulaFields("NumProc").Text = "'" & Utils.FazTexto(DT.Rows.Item(0).Item("Processo")) & "'"
                Report.DataDefinition.FormulaFields("AnoLista").Text = "'" & _anoCivil & "'"
                Report.DataDefinition.FormulaFields("Ferias").Text = CInt(DT.Rows.Item(0).Item("FeriasGozar")) & ""

                ' The unit label follows the same flag that chose the template, giving Dias/Horas
                ' with tempos and Dias without.
                If _MostraTemposFeriasDocentes Then
                    Report.DataDefinition.FormulaFields("FaltasDescontar1").Text = "'Dias/Horas'"
                    Report.DataDefinition.FormulaFields("FaltasDescontar2").Text = "'Dias/Horas'"
                    Report.DataDefinition.FormulaFields("FaltasDescontar3").Text = "'Dias/Horas'"
                Else
                    Report.DataDefinition.FormulaFields("FaltasDescontar1").Text = "'Dias'"
                    Report.DataDefinition.FormulaFields("FaltasDescontar2").Text = "'Dias'"
                    Report.DataDefinition.FormulaFields("FaltasDescontar3").Text = "'Dias'"
                End If

                Report.DataDefinition.FormulaFields("TextoFaltasDescontar3").Text = "'Faltas Injustificadas no ano civil anterior'"
                Report.DataDefinition.FormulaFields("FeriasJaGozadas").Text = CInt(DT.Rows.Item(0).Item("FeriasJaGozadas")) & ""

                If _MostraTemposFeriasDocentes Then
                    Report.DataDefinition.FormulaFields("FeriasTempos").Text = "'" & CStr(DT.Rows.Item(0).Item("FeriasGozarTempos")) & "'"
                End If

                If _UsaGestaoProcessos Then
                    Report.DataDefinition.FormulaFields("AssinaturaFuncionario").Text = "'O(A) GESTOR(A) DE PROCESSOS : '"
                Else
                    Report.DataDefinition.FormulaFields("AssinaturaFuncionario").Text = "'O(A) FUNCIONÁRIO(A) : '"
                End If

                If _PreencheFeriasPedidas Then
                    Report.DataDefinition.FormulaFields("Dias_Ferias_A_Gozar").Text = "'" & CStr(DT.Rows.Item(0).Item("ListaFeriasPedidas")) & "'"
                End If

                Report.DataDefinition.FormulaFields("Cargo").Text = "'" & Utils.FazTexto(_Cargo) & "'"

                Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE085'"
                Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_EscolaMoradaEscola) & " - " & Utils.FazTexto(_EscolaCodigoPostalEscola) & "'"
                Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
                Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
                Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"

                If _ImpWord Then
                    Return Report.ExportToStream(ExportFormatType.WordForWindows)
                End If
                Return Report.ExportToStream(ExportFormatType.PortableDocFormat)
            End Using
        End If

    End Function

    ''' <summary>
    ''' Runs after the background task and checks three cases in order: the error text, then an
    ''' empty result, then Word versus PDF delivery. Each path ends with the streams disposed, and
    ''' the early exits reset the cursor or show a popup instead.
    ''' </summary>
    Private Sub MostraResultados()

        If Trim(_ErroBarraProgresso) <> "" Then
            ' On failure, any partial streams are discarded rather than sent.
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            For Each Item As Stream In _LPDF
                Item.Dispose()
            Next
            Exit Sub
        End If

        ' An empty list means PrintMapa085 returned no tables, or every call to GeraImpressao
        ' returned Nothing.
        If _LPDF.Count = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não existem dados para imprimir")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        If _ImpWord Then
            ' A single Word document is sent as a .doc file. Several Word documents are zipped,
            ' each entry getting a .doc extension. In PDF mode the streams are always merged into
            ' one file, even when there is only one.
            If _LPDF.Count = 1 Then
                SendFile(_LPDF.Item(0), Me.NomeReduzidoRelatorio & ".doc", DownloadContentType.Word)
            Else
                SendFile(Zip.CompressStreamsToByteArray(_LPDF, ".doc"), Me.NomeReduzidoRelatorio & ".zip", DownloadContentType.Word)
            End If
        Else
            SendFile(Utils.JuntarVariosPDFsNumSo(Me, _LPDF), Me.NomeReduzidoRelatorio & ".pdf", DownloadContentType.Pdf)
        End If

        ' The streams are disposed only after every SendFile call has returned.
        For Each Item As Stream In _LPDF
            Item.Dispose()
        Next

        Me.Cursor = Cursors.Default

    End Sub

End Class
