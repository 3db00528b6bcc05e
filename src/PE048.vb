' Produces a PDF map from the rows that ImpressoesService.ImprimirMapa048 returns for a date
' range. Print and the button click open a date-range dialog whose PodeImprimir event calls
' ImprimirMapa. ImprimirMapa takes the school header values from UserHelper and sends the PDF to
' the user as a download. ConstroiMapa receives a year, month, person key and the header values as
' arguments, and returns the PDF as bytes. Both paths fill the private header fields before
' calling GeraImpressao, which reads those fields, so that order must be kept.
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices.Pessoal
Imports InovarServices.CrystalReportsExtensions
Imports CrystalDecisions.Shared

Partial Public Class PE048
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton


    ''' <summary>
    ''' Logo table and school header text used by GeraImpressao, overwritten by whichever path runs
    ''' before each build.
    ''' </summary>
    Private _LogotiposRelatoriosDataTable As New DataTable
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""


#Region "IAmReportButton"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is whatever tooltip text is set on cmdReport.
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
    ''' É chamado a partir do Menu dos Relatórios Pessoal
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Print() Implements IAmReportButton.Print
        ' Going through PerformClick makes the menu share the button's date-dialog path.
        Me.cmdReport.PerformClick()
    End Sub
#End Region

    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click

        Dim MyFrm As New EscolherEntreDatas()
        MyFrm.PopulateForm()

        ' The handler is attached to a fresh dialog on each click, so ImprimirMapa runs only when
        ' that dialog raises PodeImprimir.
        AddHandler MyFrm.PodeImprimir, AddressOf ImprimirMapa

        MyFrm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Se o utilizador escolher um intervalo de Datas procede à impressão dos mapas devidamente filtrados
    ''' </summary>
    ''' <param name="DataInicio"></param>
    ''' <param name="DataFim"></param>
    ''' <remarks></remarks>
    Private Sub ImprimirMapa(DataInicio As Date, DataFim As Date)

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim Helper As New ImpressoesService
        ' Passes 0 as the third argument, where ConstroiMapa passes its FKPessoal.
        Dim MyDataTable As DataTable = Helper.ImprimirMapa048(DataInicio, DataFim, 0)

        If MyDataTable.Rows.Count = 0 Then
            ' The cursor is reset before leaving, or the wait cursor would remain after the
            ' message.
            Cursor = Gizmox.WebGUI.Forms.Cursors.Default

            Utils.MostraMessageBox("Impressões", "Não há dados para imprimir")

            Exit Sub
        End If

        ' Header values are read from UserHelper only once there are rows to print.
        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola

        ' True makes GeraImpressao send the file itself and return Nothing, so the result is
        ' ignored.
        GeraImpressao(MyDataTable, DataInicio, DataFim, True)

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default

    End Sub

    Public Function ConstroiMapa(anoCivil As Integer, Mes As Integer, _
                                 FKPessoal As Integer, _
                                 LogotiposRelatoriosDataTable As DataTable, _
                                 EscolaNomeEscolaImpressao As String, _
                                 EscolaMoradaEscola As String, _
                                 EscolaCodigoPostalEscola As String, _
                                 EscolaTelefoneEscola As String, _
                                 EscolaFaxEscola As String, _
                                 EscolaEmailEscola As String) As Byte()

        Dim Helper As New ImpressoesService

        Dim DataInicio As Date = New Date(anoCivil, Mes, 1).Date
        ' One month later, minus one day, gives the month's last day: for Mes = 4, DataInicio is 1
        ' April and DataFim is 30 April. An out-of-range Mes or year makes the Date constructor
        ' throw.
        Dim DataFim As Date = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, DataInicio)).Date

        Dim MyDataTable As DataTable = Helper.ImprimirMapa048(DataInicio, DataFim, FKPessoal)

        _LogotiposRelatoriosDataTable = LogotiposRelatoriosDataTable
        _EscolaNomeEscolaImpressao = EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = EscolaMoradaEscola
        _EscolaCodigoPostalEscola = EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = EscolaTelefoneEscola
        _EscolaFaxEscola = EscolaFaxEscola
        _EscolaEmailEscola = EscolaEmailEscola

        ' Returns Nothing on an empty result, but the header fields have already been replaced.
        If MyDataTable.Rows.Count = 0 Then
            Return Nothing
        End If

        ' A one-element list, because JuntarVariosPDFsNumSo takes a list of streams and returns
        ' the merged bytes.
        Dim MyStreams = {GeraImpressao(MyDataTable, DataInicio, DataFim, False)}.ToList

        Return Utils.JuntarVariosPDFsNumSo(Me, MyStreams)

    End Function


    Private Function GeraImpressao(DT As DataTable, DataInicio As Date, DataFim As Date, MostraRelatorio As Boolean) As IO.Stream
        '  Tem é de ser GeraImpressao e não Relatorio porque a funções de "IAmReportButtons" já existe
        '  e tem que obedecer ao seu contrato

        Using objReport As New PE048_Mapa_Faltas_Nao_Justificadas

            ' Subreport 0 takes the logos and school name, and subreport 1 takes the module code
            ' and contact lines.
            objReport.Subreports(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
            ' Each value passes through FazTexto and is wrapped in single quotes so Crystal reads
            ' the formula as a string literal.
            objReport.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

            objReport.Database.Tables(0).SetDataSource(DT)
            ' The period label uses the current culture's short date format.
            objReport.DataDefinition.FormulaFields("DataDeXaY").Text = "'De " & DataInicio.ToShortDateString & " até " & DataFim.ToShortDateString & "'"

            objReport.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE048'"
            objReport.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & Utils.FazTexto(_EscolaMoradaEscola) & " - " & Utils.FazTexto(_EscolaCodigoPostalEscola) & "'"
            objReport.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
            objReport.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
            objReport.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"

            If MostraRelatorio Then
                ' The PDF is downloaded under the button's text plus ".pdf", so no stream is
                ' returned.
                SendFile(objReport.ExportToStream(DownloadContentType.Pdf.ToCrystalFormat), NomeReduzidoRelatorio & ".pdf", DownloadContentType.Pdf)
                Return Nothing
            Else
                ' The stream is exported before the Using block disposes the report.
                Return objReport.ExportToStream(ExportFormatType.PortableDocFormat)
            End If

        End Using


    End Function

End Class
