' Shows the bank payment lines of an IGEFE-SEPA file for one month and totals them. PopulateForm
' must be called first, because it stores the lines, log record and mode flag that FillVencimentos
' reads. In read mode the rows come from the stored exported file and the log fills the transfer
' details. Otherwise the caller's lines are listed and the details panel and file buttons are
' hidden. Saving closes the form and raises GravouDados, and the file button downloads the stored
' export as a zip.
Imports System.IO
Imports InovarMais.Core.Shared
Imports InovarServices

Public Class JIGEFESepaDetails
    Inherits InovarMais.Core.Web.FormBase
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Raised by BtGravar_Click only after the form has been closed and disposed.
    ''' </summary>
    Public Event GravouDados()

    Private _linhasFicheiroBanco As New List(Of DALDTOs.DTOLinhaFicheiroBanco)
    Private _FicheiroIGEFESepaLog As InovarServices.DALDTOsPESSOAL.DTOExpIGEFESepaLOG = Nothing
    ''' <summary>
    ''' Picks the row source in FillVencimentos: the exported file when True, _linhasFicheiroBanco
    ''' when False.
    ''' </summary>
    Private _LerFicheiro As Boolean = False

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "IGEFE"
        End Get
    End Property

    ''' <summary>
    ''' AnoMes only goes into the title. When LerFicheiro is True the log's fields are read at once,
    ''' and the save button is hidden, so saving is offered only for lines that are not yet
    ''' exported.
    ''' </summary>
    Public Sub PopulateForm(ByVal linhasFicheiroBanco As List(Of DALDTOs.DTOLinhaFicheiroBanco),
                            ByVal LerFicheiro As Boolean,
                            ByVal FicheiroIGEFESepaLog As DALDTOsPESSOAL.DTOExpIGEFESepaLOG,
                            ByVal AnoMes As String)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        _linhasFicheiroBanco = linhasFicheiroBanco
        _FicheiroIGEFESepaLog = FicheiroIGEFESepaLog
        _LerFicheiro = LerFicheiro
        Me.Text = "FICHEIRO IGEFE-SEPA (" & AnoMes & ")"

        If LerFicheiro Then
            ' Trim keeps a blank or whitespace-only FFEnviada from adding an empty "(FF)" suffix.
            If Not Trim(FicheiroIGEFESepaLog._FFEnviada) = "" Then
                Me.Text += " (FF" & FicheiroIGEFESepaLog._FFEnviada & ")"
            End If
            dtpDiaTransferencia.Value = _FicheiroIGEFESepaLog._DataRD.Date
            txtReferenciaEscola.Text = _FicheiroIGEFESepaLog._DescricaoBancoEscola
            txtIban.Text = _FicheiroIGEFESepaLog._IBANEscola
            txtSwift.Text = _FicheiroIGEFESepaLog._SWIFTEscola
            BtGravar.Visible = False
        Else
            pnlDetails.Visible = False
            btFicheiro.Visible = False
            btValidarEstadoFicheiro.Visible = False
        End If

        FillVencimentos()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    Private Sub FillVencimentos()
        ' Amounts are summed unrounded and rounded to two decimals once, after the loops.
        Dim TotalReceber As Double = 0
        Dim i As Integer = 0

        If _LerFicheiro Then

            Dim PathFicheiroXmL As String = System.IO.Path.Combine(Pessoal.Utils.GetPhysicalWebPath(Me), "FICHEIROS_IGEFE\SEPA")
            Dim oService = New InovarServices.Pessoal.FicheiroSepaIGEFEService()
            ' In read mode the grid is rebuilt from the exported file's content, and the lines
            ' passed to PopulateForm are ignored.
            Dim FicheirosDesserializados As List(Of DALDTOs.DTOLinhaFicheiroBanco) = oService.GetFicheiroXMLEnviado(PathFicheiroXmL,
                                                                                            _FicheiroIGEFESepaLog._FicheiroExportado,
                                                                                            _FicheiroIGEFESepaLog._NomeFicheiro)

            For Each linha In FicheirosDesserializados
                DGBancos.Rows.Add(linha.Nome_Funcionario, _
                                  linha._IBANFuncionario, _
                                  linha._BICSWIFTFuncionario, _
                                  linha.Valor_Receber)
                TotalReceber += linha.Valor_Receber
                i += 1
            Next

        Else

            For Each linha In _linhasFicheiroBanco
                DGBancos.Rows.Add(linha.Nome_Funcionario, _
                                  linha._IBANFuncionario, _
                                  linha._BICSWIFTFuncionario, _
                                  linha.Valor_Receber)
                TotalReceber += linha.Valor_Receber
                i += 1
            Next

        End If

        ' Totais
        txtReceber.Text = Pessoal.Utils.FormatarTexto2CasaDecimais(InovarServices.GLOBAL_.UtilService.Arredonda(TotalReceber, 2))
        ' i counts grid rows, so three lines of 10.005, 20 and 5 show "Total de Registos: 3" with
        ' the total rounded from 35.005.
        lblTotalfuncionarios.Text = "Total de Registos: " & i
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDados()
    End Sub

    Private Sub btFicheiro_Click(sender As Object, e As EventArgs) Handles btFicheiro.Click
        ' Does nothing when the log holds no exported content.
        If _FicheiroIGEFESepaLog._FicheiroExportado IsNot Nothing Then
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
            Me.SendFile(_FicheiroIGEFESepaLog._FicheiroExportado, _FicheiroIGEFESepaLog._NomeFicheiro, DownloadContentType.Zip)
            Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
        End If
    End Sub

End Class
