' Produces declaration PDFs for selected staff and sends them to the user as one merged file.
' Clicking the button opens a selection dialog; its PodeImprimir event calls AbreBarra, which
' copies the school details and options into fields, then runs ImprimirMapa as a progress-bar
' task. When the task ends, MostraResultados reads what ImprimirMapa left behind: the error text
' if there was one, otherwise the list of PDF streams. ImprimeMapa_PorEmails builds one person's
' declaration from its arguments alone and uses none of this state.
Imports System.Drawing
Imports System.IO
Imports InovarMais.Core
Imports InovarMais.Core.Download
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Web
Imports InovarMais.Reporting
Imports InovarMais.Utilizadores
Imports Gizmox.WebGUI.Forms
Partial Public Class PE011
    Inherits UserControlBase
    Implements IAmReportButton

#Region " Vars "
    Private sPessoal As New InovarServices.Pessoal.PessoalService
    Private sPessoalN As New InovarServices.Pessoal.PessoalServiceNew
    ''' <summary>
    ''' The school fields below are filled from UserHelper by AbreBarra before the task starts, and
    ''' ImprimirMapa reads only these copies.
    ''' </summary>
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _LogotipoEscola As Image = Nothing
    Private _EscolaEmailEscola As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaNIFEscola As String = ""
    Private _EscolaLocalidadeImpressaoEscola As String = ""
    Private _FaxEscola As String = ""
    Private _LogUtilizadorIP As String = ""
    ''' <summary>
    ''' Holds the distinct staff keys for the current run and is replaced on each AbreBarra call.
    ''' </summary>
    Private _ListaFKPessoal As New List(Of Integer)
    ''' <summary>
    ''' Holds one PDF stream per generated declaration, in row order, and MostraResultados merges
    ''' them into a single file.
    ''' </summary>
    Private _ListaPDF As New List(Of Stream)
    Private _TipoResponsavel As String = ""
    Private _NomeResponsavel As String = ""
    Private _TextoDeclaracao As String = ""
    ''' <summary>
    ''' When True, a teacher's category gets a "(Grupo ...)" suffix; this applies only to rows whose
    ''' Docente column trims to "S".
    ''' </summary>
    Private _IncluirGrupoDocencia As Boolean = false

    ''' <summary>
    ''' A new progress bar is created per run, and ImprimirMapa checks it for Nothing before
    ''' reporting progress.
    ''' </summary>
    Private PBar As TaskBarEx.FrmProgressBar
    ''' <summary>
    ''' An empty or whitespace-only value means success; it is reset in AbreBarra and set from a
    ''' caught exception's full text.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
#End Region

#Region "Propriedades"
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' The long report name is the tooltip text attached to cmdReport.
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
    ''' Printing simulates a click, so it goes through the same selection dialog and progress flow
    ''' as a manual click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub
#End Region

#Region "Subs e Functions"
    Private Sub cmdReport_Click(sender As Object, e As EventArgs) Handles cmdReport.Click
        Dim ImpressaoForm = New JEscolherFuncionariosPE011()
        ' The handler is attached before ShowDialog so that a PodeImprimir raised while the dialog
        ' is open reaches AbreBarra.
        AddHandler ImpressaoForm.PodeImprimir, AddressOf AbreBarra

        ImpressaoForm.PopulateForm(ReportingHelper.Reporting_PK_Pessoal_ListaPessoal)
        ImpressaoForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only the dictionary's keys are used; its string values are ignored.
    ''' </summary>
    Private Sub AbreBarra(ListaFKPessoal As Dictionary(Of Int32, String), TipoResponsavel As String, NomeResponsavel As String, TextoDeclaracao As String, IncluirGrupoDocencia As Boolean)
        _ErroBarraProgresso = ""
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _LogotipoEscola = UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage()
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _EscolaNIFEscola = UserHelper.EscolaNIFEscola
        _FaxEscola = UserHelper.EscolaFaxEscola
        _EscolaLocalidadeImpressaoEscola = UserHelper.EscolaLocalidadeImpressaoEscola
        _TipoResponsavel = TipoResponsavel
        _NomeResponsavel = NomeResponsavel
        _TextoDeclaracao = TextoDeclaracao
        _IncluirGrupoDocencia = IncluirGrupoDocencia

        'Para resolver o problema de aparecerem duas vezes as mesmas fichas.
        _ListaFKPessoal = ListaFKPessoal.Keys.Distinct().ToList()
        ' Clearing stops streams from a previous run from being merged into this run's file.
        _ListaPDF.Clear()

        PBar = New TaskBarEx.FrmProgressBar("PE011_" & _LogUtilizadorIP, True)
        PBar.SetTitle("PE011")
        ' The completion callback is registered before RunTask so MostraResultados runs once the
        ' task ends.
        PBar.Terminou(AddressOf MostraResultados)

        ' This catch sees only exceptions thrown by RunTask itself; ImprimirMapa catches its own
        ' errors into the same field.
        Try
            PBar.RunTask(AddressOf ImprimirMapa)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try
    End Sub

    Private Sub MostraResultados()
        ' An error takes priority: no file is sent, even if some PDFs were already generated.
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _ListaPDF.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor
                ' All streams are merged in list order and sent under cmdReport's text plus
                ' ".pdf".
                SendFile(Utils.JuntarVariosPDFsNumSo(Me, _ListaPDF), NomeReduzidoRelatorio & ".pdf", InovarMais.Core.Shared.DownloadContentType.Pdf)
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                Utils.MostraMessageBox("Impressões", "Não há dados para imprimir")
            End If
        End If
    End Sub

    Private Sub ImprimirMapa()
        Try
            Dim NumTotalRegistos As Integer = _ListaFKPessoal.Count
            ' The range runs from 1 to count+1, so with 3 keys it is 1..4 while progress is
            ' reported at 1, 2 and 3.
            If PBar IsNot Nothing Then PBar.SetMinMaxProgressBar(1, NumTotalRegistos + 1)

            Dim reg = 1

            ' The long-form date is built once, so every declaration shares it, while DataImpresso
            ' below reads the clock again for each row.
            Dim DataAtual As Date = Date.Now
            Dim DataAtualExtenso = Utils.ConstroiDataExtenso(DataAtual.Date, False)

            ' One service call returns rows for the whole key list; the loop follows those rows,
            ' so the "de N" total is the key count, not the row count.
            Dim dtVPE011 = New InovarServices.Pessoal.ImpressoesServiceNew() _
                        .ImprimeMapaPE011(_ListaFKPessoal)

            ' An exception in any row stops the loop; streams already added stay in _ListaPDF, but
            ' MostraResultados then shows only the error.
            For Each drVPE011 As DataRow In dtVPE011.Rows

                Dim Processo As String = drVPE011.Item("Processo")
                Dim NomePessoa As String = drVPE011.Item("Nome")

                ' The status text reads like "P1 - Nome (2 de 5)", using the counter before it is
                ' incremented.
                If PBar IsNot Nothing Then PBar.ReportProgress(reg, "", Processo & " - " & NomePessoa & " (" & reg & " de " & NumTotalRegistos & ")")

                reg += 1

                ' The suffix on CategoriaProfissionalFuncionario depends on both the option and
                ' the row, for example a category of "Docente" with Grupo 300 becomes "Docente
                ' (Grupo 300)".
                Dim RTDados = New Relatorios.Pessoal.DeclaracaoGenerica.Dados() _
                            With {.NomeEscola = _EscolaNomeEscolaImpressao,
                                  .DataImpresso = Date.Now.ToShortDateString(),
                                  .ImgCabecalho = _LogotipoEscola,
                                  .IDRelatorio = "PE011",
                                  .EmailEscola = _EscolaEmailEscola,
                                  .MoradaEscola = _EscolaMoradaEscola & " - " & _EscolaCodigoPostalEscola,
                                  .TelefoneEscola = _EscolaTelefoneEscola,
                                  .NifEscola = _EscolaNIFEscola,
                                  .FaxEscola = _FaxEscola,
                                  .Titulo = "Declaração",
                                  .NomeResponsavel = _NomeResponsavel,
                                  .TipoResponsavel = _TipoResponsavel,
                                  .NomeFuncionario = NomePessoa,
                                  .TipoIdentificacaoFuncionario = drVPE011.Item("TipoIdentificacao"),
                                  .NumeroIdentificacaoFuncionario = drVPE011.Item("NumeroIdentificacao"),
                                  .NifFuncionario = drVPE011.Item("NIF"),
                                  .MoradaFuncionario = drVPE011.Item("Morada"),
                                  .CategoriaProfissionalFuncionario = drVPE011.Item("CategoriaProfissional") & If(_IncluirGrupoDocencia = True AndAlso Trim(drVPE011.Item("Docente")) = "S", " (Grupo " & drVPE011.Item("Grupo") & ")", ""),
                                  .TextoEscola = _TextoDeclaracao,
                                  .LocalidadeEscola = _EscolaLocalidadeImpressaoEscola,
                                  .DataExtenso = DataAtualExtenso,
                                  .SuprimeRodape = True
                                  }

                Dim RT = New Relatorios.Pessoal.DeclaracaoGenerica(RTDados)

                ' The PDF bytes are wrapped in a MemoryStream so the merge step receives a list of
                ' streams.
                Dim _AddPDf = New MemoryStream(RT.ToPDF())
                If _AddPDf IsNot Nothing Then _ListaPDF.Add(_AddPDf)
            Next
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the declaration for a single key without the progress bar or fields, and never adds
    ''' the group suffix, because there is no IncluirGrupoDocencia argument.
    ''' </summary>
    Public Function ImprimeMapa_PorEmails(FKPessoal As Integer, EscolaNomeEscolaImpressao As String, LogotipoEscola As Image, EscolaEmailEscola As String,
                            EscolaMoradaEscola As String, EscolaCodigoPostalEscola As String, EscolaTelefoneEscola As String,
                            EscolaNIFEscola As String, FaxEscola As String, NomeResponsavel As String, TipoResponsavel As String, TextoDeclaracao As String, EscolaLocalidadeImpressaoEscola As String) As Byte()
        Dim DataAtual As Date = Date.Now
        Dim DataAtualExtenso = Utils.ConstroiDataExtenso(DataAtual.Date, False)

        Dim dtVPE011 = New InovarServices.Pessoal.ImpressoesServiceNew() _
                        .ImprimeMapaPE011(New List(Of Integer) From {FKPessoal})

        ' This stays Nothing if the service returns no rows for the key.
        Dim NewPDF As Byte() = Nothing

        ' Each row overwrites NewPDF, so if several rows come back only the last row's PDF is
        ' returned.
        For Each drVPE011 As DataRow In dtVPE011.Rows
            Dim Processo As String = drVPE011.Item("Processo")
            Dim NomePessoa As String = drVPE011.Item("Nome")

            Dim RTDados = New Relatorios.Pessoal.DeclaracaoGenerica.Dados() _
                            With {.NomeEscola = EscolaNomeEscolaImpressao,
                                  .DataImpresso = Date.Now.ToShortDateString(),
                                  .ImgCabecalho = LogotipoEscola,
                                  .IDRelatorio = "PE011",
                                  .EmailEscola = EscolaEmailEscola,
                                  .MoradaEscola = EscolaMoradaEscola & " - " & EscolaCodigoPostalEscola,
                                  .TelefoneEscola = EscolaTelefoneEscola,
                                  .NifEscola = EscolaNIFEscola,
                                  .FaxEscola = FaxEscola,
                                  .Titulo = "Declaração",
                                  .NomeResponsavel = NomeResponsavel,
                                  .TipoResponsavel = TipoResponsavel,
                                  .NomeFuncionario = NomePessoa,
                                  .TipoIdentificacaoFuncionario = drVPE011.Item("TipoIdentificacao"),
                                  .NumeroIdentificacaoFuncionario = drVPE011.Item("NumeroIdentificacao"),
                                  .NifFuncionario = drVPE011.Item("NIF"),
                                  .MoradaFuncionario = drVPE011.Item("Morada"),
                                  .CategoriaProfissionalFuncionario = drVPE011.Item("CategoriaProfissional"),
                                  .TextoEscola = TextoDeclaracao,
                                  .LocalidadeEscola = EscolaLocalidadeImpressaoEscola,
                                  .DataExtenso = DataAtualExtenso,
                                  .SuprimeRodape = True
                                  }

            Dim RT = New Relatorios.Pessoal.DeclaracaoGenerica(RTDados)

            If RT IsNot Nothing Then NewPDF = RT.ToPDF()
        Next

        Return NewPDF
    End Function
#End Region
End Class
