' Builds a holiday map for a chosen school and group, either as a Crystal report (PDF or Word) or
' as an Excel spreadsheet. A click copies school and session data from UserHelper into fields,
' then opens a selection dialog whose PodeImprimir event calls GeraMapa with the user's choices.
' GeraMapa stores those choices and either starts the Excel task at once, or first fills _LDias
' with working days of July, August and September and then starts the report task. Each background
' method leaves its output or error in fields, which the matching completion method reads to show
' an error or a no-data message, or to send the file.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports InovarMais.Core.Web
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared

Public Class PE088
    Inherits UserControlBase
    Implements IAmReportButton

    Private _anoCivil As Integer = 0
    Private _anoLetivoTexto As String = ""
    Private _LogotiposRelatoriosDataTable As New DataTable
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""
    ''' <summary>
    ''' Set by GeraImpressao on the background task, then read and disposed by MostraResultados
    ''' after the file is sent.
    ''' </summary>
    Private _Result As IO.Stream = Nothing
    Private _ResultExcel As Byte() = Nothing
    ''' <summary>
    ''' When the report path runs it holds 52 entries: 23 for July, 23 for August and 6 for
    ''' September. Each month's block is padded with empty strings, so the same index always maps to
    ''' the same month.
    ''' </summary>
    Private _LDias As New List(Of String)
    Private _FKGrupoEscolhido As Integer = 0
    Private _PKEscolaEscolhida As Integer = 0
    ''' <summary>
    ''' Empty means the last task succeeded. GeraMapa resets it before starting either task, and
    ''' both completion methods check it first.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    Private _ImpWord As Boolean = False
    Private _NomeEscola As String = ""
    Private _MostraAssinatura As Boolean = False
    Private _Cargo As String = ""
    Private _NomeDetentorCargo As String = ""
    Private _SoDocentesComFaltas As Boolean = False
    Private _EscolaMocambique As Boolean = False
    Private _IncluirPedidosFerias As Boolean = False

    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD() As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    Public Sub Print() Implements IAmReportButton.Print
        ' Goes through the same click handler, so printing still asks for school and group through
        ' the dialog.
        cmdReport.PerformClick()
    End Sub

#Region "Constantes"
    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        Dim Rep_PK As Integer = ReportingHelper.Reporting_PK_Pessoal_ListaPessoal
        _anoCivil = UserHelper.AnoCivilAtivoNaSessao
        _anoLetivoTexto = UserHelper.AnoLectivoTexto
        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        ' The article is "A " when the executive body's sex type is "F" and "O " otherwise,
        ' followed by the name GetNomeOrgaoGestaoMas_Fem picks for that gender.
        _Cargo = If(UserHelper.EscolaSexoTipoOrgaoExecutivo = "F", "A ", "O ") & Utils.GetNomeOrgaoGestaoMas_Fem(UserHelper.EscolaSexoTipoOrgaoExecutivo = "F", UserHelper.EscolaNomeTipoOrgaoExecutivo)
        _NomeDetentorCargo = UserHelper.EscolaNomePresidente
        _EscolaMocambique = UserHelper.EscolaMultiMoeda

        Dim Form As New EscolherEscolaGrupo
        ' GeraMapa runs only if the dialog raises PodeImprimir. Closing the dialog without it
        ' produces nothing.
        AddHandler Form.PodeImprimir, AddressOf GeraMapa
        Form.PopulateForm()
        Form.ShowDialog()
    End Sub

    Private Sub GeraMapa(PKEscola As Integer, NomeEscola As String, IDGrupo As Integer, NomeGrupo As String, ImpWord As Boolean, ImpExcel As Boolean, MostraAssinatura As Boolean, SoDocentesComFaltas As Boolean, IncluirPedidoFerias As Boolean)
        Me.Cursor = Cursors.WaitCursor

        Dim S As New InovarServices.GLOBAL_.UtilService
        _LDias.Clear()
        _FKGrupoEscolhido = IDGrupo
        _PKEscolaEscolhida = PKEscola
        _NomeEscola = NomeEscola
        _ImpWord = ImpWord
        _MostraAssinatura = MostraAssinatura
        _SoDocentesComFaltas = SoDocentesComFaltas
        _IncluirPedidosFerias = IncluirPedidoFerias
        ' The Excel query takes no day list, so this path skips building _LDias.
        If ImpExcel Then
            Me.Cursor = Cursors.Default
            _ErroBarraProgresso = ""
            StartAsyncTask(AddressOf ConstroiMapaExcel, AddressOf MostraResultadosExcel, 300, "", Nothing)
            Exit Sub
        End If

        Dim j As Integer = 1
        Dim i As Integer = 1
        Dim k As Integer = 1

        ' j is one more than the number of days taken, and k is the day of the month. If July
        ' yields 21 working days, j ends at 22 and the padding loop below adds 2 blanks (22 to
        ' 23).
        Do While j <= 23 AndAlso k <= 31
            ' Builds a dd-07-yyyy string with a zero-padded day for CDateMinha. Since July and
            ' August both have 31 days, k never forms an invalid date here.
            Dim d As Date = Utils.CDateMinha(If(k < 10, "0", "") & k & "-07-" & _anoCivil)
            If d.DayOfWeek <> DayOfWeek.Sunday And d.DayOfWeek <> DayOfWeek.Saturday Then
                ' Weekdays that CheckFeriado reports as holidays are skipped. A new service
                ' instance is created for each day checked.
                If Not (New InovarServices.Pessoal.TabelasGeraisService).CheckFeriado(d, _anoCivil) Then
                    _LDias.Add(d.To_ddmmyyyy_ZeroPadded)
                    j = j + 1
                End If
            End If
            k = k + 1
        Loop
        For i = j To 23
            _LDias.Add("")
        Next

        j = 1
        k = 1
        Do While j <= 23 AndAlso k <= 31
            Dim d As Date = Utils.CDateMinha(If(k < 10, "0", "") & k & "-08-" & _anoCivil)
            If d.DayOfWeek <> DayOfWeek.Sunday And d.DayOfWeek <> DayOfWeek.Saturday Then
                If Not (New InovarServices.Pessoal.TabelasGeraisService).CheckFeriado(d, _anoCivil) Then
                    _LDias.Add(d.To_ddmmyyyy_ZeroPadded)
                    j = j + 1
                End If
            End If
            k = k + 1
        Loop
        For i = j To 23
            _LDias.Add("")
        Next

        j = 1
        k = 1
        ' For September only the first 15 days are scanned, and at most 6 working days are kept.
        Do While j <= 6 AndAlso k <= 15
            Dim d As Date = Utils.CDateMinha(If(k < 10, "0", "") & k & "-09-" & _anoCivil)
            If d.DayOfWeek <> DayOfWeek.Sunday And d.DayOfWeek <> DayOfWeek.Saturday Then
                If Not (New InovarServices.Pessoal.TabelasGeraisService).CheckFeriado(d, _anoCivil) Then
                    _LDias.Add(d.To_ddmmyyyy_ZeroPadded)
                    j = j + 1
                End If
            End If
            k = k + 1
        Loop
        For i = j To 6
            _LDias.Add("")
        Next


        Me.Cursor = Cursors.Default
        _ErroBarraProgresso = ""
        StartAsyncTask(AddressOf ConstroiMapa, AddressOf MostraResultados, 300, "", Nothing)
    End Sub

    Private Sub ConstroiMapa()
        Try
            ' Runs as the async task. Any exception becomes the error text, and Finally always
            ' marks the task finished so MostraResultados still runs on failure.
            Dim DT As DataTable = (New InovarServices.Pessoal.ImpressoesService).PrintMapa088(_anoCivil, _anoLetivoTexto, _LDias, _FKGrupoEscolhido, _PKEscolaEscolhida, _SoDocentesComFaltas, _EscolaMocambique, _IncluirPedidosFerias)
            GeraImpressao(DT)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub ConstroiMapaExcel()
        Try
            ' Cleared first, so a failed query leaves Nothing rather than bytes from an earlier
            ' run.
            _ResultExcel = Nothing
            Dim DT As DataTable = (New InovarServices.Pessoal.FaltasServiceNew).MapaFeriasExcel_Docente(_anoCivil, _anoLetivoTexto, _FKGrupoEscolhido, _PKEscolaEscolhida, _SoDocentesComFaltas, _EscolaMocambique, _IncluirPedidosFerias)
            _ResultExcel = DT.ExportToNewByteArrayExcel()
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub GeraImpressao(ByVal DT As DataTable)
        Using Report As New PE088_MapaFerias
            ' Subreport 0 takes the logo table and the print name of the school. Subreport 1 takes
            ' the PE088 module code and the contact footer. String formulas are wrapped in single
            ' quotes after passing through FazTexto.
            Report.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
            Report.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"
            Report.Database.Tables(0).SetDataSource(DT)
            Report.DataDefinition.FormulaFields("AnoLista").Text = "'" & _anoCivil & "'"
            Report.DataDefinition.FormulaFields("Escola").Text = "'" & Utils.FazTexto(_NomeEscola) & "'"
            ' Concatenating the Boolean with an empty string passes the text True or False as the
            ' formula.
            Report.DataDefinition.FormulaFields("MostraAssinatura").Text = _MostraAssinatura & ""
            Report.DataDefinition.FormulaFields("Cargo").Text = "'" & Utils.FazTexto(_Cargo) & "'"
            Report.DataDefinition.FormulaFields("NomeDetentorCargo").Text = "'" & Utils.FazTexto(_NomeDetentorCargo) & "'"

            Report.DataDefinition.FormulaFields("IncluiPedidoFerias").Text = _IncluirPedidosFerias & ""

            ' Formula fields C1 to C52 each receive the first two characters of the matching
            ' _LDias entry. Padding entries give an empty literal, so unused columns show nothing.
            For i = 0 To _LDias.Count - 1
                Report.DataDefinition.FormulaFields("C" & i + 1).Text = "'" & Mid(_LDias(i), 1, 2) & "'"
            Next

            Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE088'"
            Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
            Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"

            ' _ImpWord picks the Word export, otherwise PDF. MostraResultados uses the same flag
            ' to choose the file extension and content type.
            If _ImpWord Then
                _Result = Report.ExportToStream(ExportFormatType.WordForWindows)
            Else
                _Result = Report.ExportToStream(ExportFormatType.PortableDocFormat)
            End If
        End Using
    End Sub

    Private Sub MostraResultados()
        ' An error takes precedence over a missing result. The stream is sent only when neither
        ' applies, and it is disposed once it has been sent.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        ElseIf _Result Is Nothing Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não existem dados para imprimir")
        Else
            Me.Cursor = Cursors.WaitCursor

            If _ImpWord Then
                SendFile(_Result, NomeReduzidoRelatorio & ".doc", DownloadContentType.Word)
            Else
                SendFile(_Result, NomeReduzidoRelatorio & ".pdf", DownloadContentType.Pdf)
            End If

            _Result.Dispose()

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub MostraResultadosExcel()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        ElseIf _ResultExcel Is Nothing OrElse _ResultExcel.Count = 0 Then
            Me.Cursor = Cursors.Default
            Utils.MostraMessageBox("Impressões", "Não existem dados para gerar")
        Else
            Me.Cursor = Cursors.WaitCursor
            SendFile(_ResultExcel, "MapaFeriasDocentes.xls", DownloadContentType.Excel)
            Me.Cursor = Cursors.Default
        End If
    End Sub
#End Region

End Class
