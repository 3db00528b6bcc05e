' Builds a salary statement PDF for one selected staff member and sends it to the user as a
' download. The click handler copies the school details, the civil year and the staff key from the
' session into fields, then hands GeraMapa to a background task and MostraResultados to run
' afterwards. GeraMapa asks the print service for the statement tables and renders each one
' through GearMapa into a PDF stream. MostraResultados then shows any captured error, or sends a
' single file or all of them merged into one.
Imports System.IO

Imports PessoalDashboard.Vencimentos
Imports PE_101
Imports InovarServices.Pessoal

Public Class PE32f
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton



    Private ServicoImp As New InovarServices.Pessoal.ImpressoesServiceNew2

    ''' <summary>
    ''' These fields carry state from the click handler to the background work and then to the
    ''' result step, so they are refilled on every click before the task starts.
    ''' </summary>
    Dim _Ano As Integer = 0
    Dim _ListaPKsPessoal As New List(Of Integer)
    Dim _ListaPDF As New List(Of Stream)

    Dim _IDDaEscola As Integer = 0
    Dim _NomeImpressaoEscola As String = ""
    Dim _MoradaEscola As String = ""
    Dim _CodPostalEscola As String = ""
    Dim _TelefoneEscola As String = ""
    Dim _FaxEscola As String = ""
    Dim _EmailEscola As String = ""
    Dim _Logotipos As New DataTable
    ''' <summary>
    ''' Holds the exception text from GeraMapa; a non-blank value makes MostraResultados show the
    ''' error popup instead of sending any file.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""

#Region "Botão CFA"

    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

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

    Public Sub Print() Implements IAmReportButton.Print
        ' Callers of the report-button interface go through the same path as a user click.
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(sender As Object, e As System.EventArgs) Handles cmdReport.Click
        _IDDaEscola = UserHelper.IDDaEscola
        _Ano = UserHelper.AnoCivilAtivoNaSessao

        ' When a staff member is selected, the key is wrapped in a one-item list because
        ' ImprimirMapa032 takes a list of keys.
        Dim PKPessoal As Integer = ReportingHelper.Reporting_PK_Pessoal_ListaPessoal
        ' A fresh list on each click keeps a key from an earlier run out of this one.
        _ListaPKsPessoal = New List(Of Integer)
        If PKPessoal <> 0 Then _ListaPKsPessoal.Add(PKPessoal)

        _NomeImpressaoEscola = FazTexto(UserHelper.EscolaNomeEscolaImpressao)
        _MoradaEscola = FazTexto(UserHelper.EscolaMoradaEscola)
        _CodPostalEscola = FazTexto(UserHelper.EscolaCodigoPostalEscola)
        _TelefoneEscola = UserHelper.EscolaTelefoneEscola
        _FaxEscola = UserHelper.EscolaFaxEscola
        _EmailEscola = UserHelper.EscolaEmailEscola
        _Logotipos = UserHelper.LogotiposRelatoriosDataTable
        ' Cleared here so PDFs from a previous run are not sent again.
        _ListaPDF = New List(Of Stream)

        ' A zero key leaves the list empty, so the user is asked to choose someone and no task
        ' starts.
        If _ListaPKsPessoal.Count = 0 Then
            MostraMessageBox("Impressões", "Não indicou o Funcionário/Docente")
            Exit Sub
        End If

        AbreProgressBar()
    End Sub
    Private Sub AbreProgressBar()
        ' Reset before each run so an old error does not hide a new result.
        _ErroBarraProgresso = ""
        StartAsyncTask(AddressOf GeraMapa, AddressOf MostraResultados, 300, "", Nothing)
    End Sub
    Private Sub GeraMapa()
        Try
            Dim ListaDTs = ServicoImp.ImprimirMapa032(_IDDaEscola,
                                                _Ano,
                                                _ListaPKsPessoal,
                                                False,
                                                False,
                                                0)

            For Each DT In ListaDTs
                Dim Ficheiro = GearMapa(_Ano, DT, _NomeImpressaoEscola, _MoradaEscola, _CodPostalEscola, _TelefoneEscola, _FaxEscola, _EmailEscola, _Logotipos)
                If Not Ficheiro Is Nothing Then
                    _ListaPDF.Add(Ficheiro)
                End If
            Next
        Catch ex As Exception
            ' The exception is stored rather than rethrown because MostraResultados reports it
            ' after the task ends.
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Runs on success and failure alike, so the task is marked finished in both cases.
            SetAsyncTaskAsFinished()
        End Try
    End Sub
    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            ' One stream is sent as it is; two or more are merged into a single PDF first, and
            ' both cases use the same download name.
            Select Case _ListaPDF.Count
                Case 0
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                    MostraMessageBox("Impressões", "Não existem dados para Imprimir")
                Case 1
                    SendFile(_ListaPDF(0), "FichaVencimentos.pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
                Case Else
                    SendFile(JuntarVariosPDFsNumSo(Me, _ListaPDF), "FichaVencimentos.pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Fills the salary statement report from DT, the logos and the school details, then returns it
    ''' exported as a PDF stream; the report object is disposed when the Using block ends.
    ''' </summary>
    Public Function GearMapa(Ano As Integer,
                   DT As DataTable,
                   NomeImpressaoEscola As String,
                   MoradaEscola As String,
                   CodPostalEscola As String,
                   TelefoneEscola As String,
                   FaxEscola As String,
                   EmailEscola As String,
                   Logotipos As DataTable) As Stream

        Dim RetornoStream As Stream = Nothing

        Using _Report = New PE032_Ficha_Vencimentos

            'Foco nos logotipos das Escolas
            _Report.Subreports(0).Database.Tables(0).SetDataSource(Logotipos)
            ' Values are wrapped in single quotes so the report reads each formula as a string
            ' literal.
            _Report.Subreports(0).DataDefinition().FormulaFields("NomeEscola").Text = "'" & NomeImpressaoEscola & "'"

            _Report.Database.Tables(0).SetDataSource(DT)


            Dim Processo As Integer = 0
            Dim Nome As String = ""
            Dim Categoria As String = ""

            ' Only the first row with a non-zero Processo supplies the header; if there is no such
            ' row, the header shows 0 and an empty name and category.
            For Each dr As DataRow In DT.Select("Processo <> 0")
                Processo = dr("Processo")
                Nome = dr("Nome")
                Categoria = dr("Categoria")
                Exit For
            Next


            _Report.DataDefinition().FormulaFields("AnoCivil").Text = "'" & Ano & "'"
            _Report.DataDefinition().FormulaFields("Processo").Text = "'" & Processo & "'"
            _Report.DataDefinition().FormulaFields("Nome").Text = "'" & FazTexto(Nome) & "'"
            _Report.DataDefinition().FormulaFields("Categoria").Text = "'" & FazTexto(Categoria) & "'"

            ' The captions for the eight allowances and four deductions come from the first row,
            ' so formula Abono3 gets column Abono3Texto. DT must have at least one row or this
            ' throws, and inside GeraMapa that exception ends up in _ErroBarraProgresso.
            For i = 1 To 8
                _Report.DataDefinition().FormulaFields("Abono" & i & "").Text = "'" & DT.Rows(0)("Abono" & i & "Texto") & "'"
            Next

            For i = 1 To 4
                _Report.DataDefinition().FormulaFields("Desconto" & i & "").Text = "'" & DT.Rows(0)("Desconto" & i & "Texto") & "'"
            Next

            ' The second subreport gets the model code and the school's contact details; the
            ' address and the postal code are joined with " - ".
            _Report.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE032'"
            _Report.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & MoradaEscola & " - " & CodPostalEscola & "'"
            _Report.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(TelefoneEscola) & "'"
            _Report.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(FaxEscola) & "'"
            _Report.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(EmailEscola) & "'"

            RetornoStream = _Report.ExportToStream(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat)

        End Using
        Return RetornoStream

    End Function

#End Region
End Class
