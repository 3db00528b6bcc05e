' Shows the details of one export log entry. PopulateForm fills a caption, a read-only summary
' (send status and date, software version, user and IP address) and the visibility of two buttons
' from the log object. It also keeps that object and the period, and both button handlers read
' them later. PopulateForm must therefore run before either button is clicked.
Imports InovarServices.DALDTOsPESSOAL
Imports InovarDal.DALDTOsPESSOAL
Imports Gizmox.WebGUI.Forms
Imports i9.Services
Public Class MenuIGEFESEPALog

    Dim IDExportacaoLOG As Integer = 0
    Dim PDFErros() As Byte = Nothing
    Dim FicheiroZip() As Byte = Nothing
    Dim NomeFicheiroZIP As String = ""
    ''' <summary>
    ''' Set only by PopulateForm and read by both click handlers, so until then they hold Nothing
    ''' and an empty string.
    ''' </summary>
    Private _ExpLog As DTOExpIGEFESepaLOG
    Private _AnoMes As String = ""

    Public Sub PopulateForm(ExportacaoLog As DTOExpIGEFESepaLOG, AnoMes As String)
        Me.Cursor = Cursors.WaitCursor
        _ExpLog = ExportacaoLog
        _AnoMes = AnoMes
        Dim strLogInfoEnvio As String = ""

        If Trim(ExportacaoLog._FFEnviada) <> "" Then
            GBFF.Text = " FF » " + ExportacaoLog._FFEnviada
        Else
            GBFF.Text = ""
        End If

        ' Three outcomes share one date field: sent, sent but with errors returned, or not sent at
        ' all, in which case _DataEnvio is reported as the save date.
        If ExportacaoLog._EnviouFicheiro = True Then
            strLogInfoEnvio = " » Ficheiro Enviado em " + ExportacaoLog._DataEnvio

            If ExportacaoLog._EnviouFicheiroComSucesso = False Then
                strLogInfoEnvio += " (com erros retornados)"
            End If
        Else
            strLogInfoEnvio = " » Ficheiro gravado com sucesso em " + ExportacaoLog._DataEnvio
        End If

        strLogInfoEnvio += vbNewLine + _
                           "    Versão Programa : " + ExportacaoLog._VersaoSoftware + vbNewLine + _
                           "    Utilizador : " + ExportacaoLog._Utilizador + vbNewLine + _
                           "    Endereço IP : " + ExportacaoLog._EnderecoIP

        ' Disabled so the summary can be read but not edited.
        txtRelatorioExportacao.Enabled = False
        txtRelatorioExportacao.Text = strLogInfoEnvio

        ' The errors button appears only when the report text holds more than whitespace, and the
        ' file button follows the log's own flag.
        btErros.Visible = Trim(ExportacaoLog._RelatorioEnvioFicheiro) <> ""
        btFicheiro.Visible = ExportacaoLog._TemFicheiroExportado

        PDFErros = ExportacaoLog._RelatorioErros
        FicheiroZip = ExportacaoLog._FicheiroExportado
        NomeFicheiroZIP = ExportacaoLog._NomeFicheiro
        IDExportacaoLOG = ExportacaoLog._PKExpIGEFELog

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btErros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btErros.Click
        Me.Cursor = Cursors.WaitCursor

        ' Shows the stored report text, titled with the period passed to PopulateForm.
        Utils.OpenPopupErrosProgressBar(_ExpLog._RelatorioEnvioFicheiro, "RELATÓRIO IGEFE - " + _AnoMes)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btFicheiro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFicheiro.Click
        Dim frm As New JIGEFESepaDetails
        ' Hands the same log and period to the details form, and ShowDialog waits until it closes.
        frm.PopulateForm(Nothing, True, _ExpLog, _AnoMes)
        frm.ShowDialog()
    End Sub

End Class
