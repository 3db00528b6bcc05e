' Shows one IGEFE export log entry. PopulateForm fills a read-only summary, decides which buttons
' appear, and stores the log, the ZIP bytes and the ZIP name in fields. The click handlers read
' those fields, so PopulateForm must run before any button is used. The buttons open the
' send-error report, download the stored ZIP, or open a dialog with the staff sent.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms

Public Class MenuIGEFELog
    Inherits InovarMais.Core.Web.UserControlBase


    Private IDExportacaoLOG As Integer = 0
    Private PDFErros As Byte() = Nothing
    Private FicheiroZip As Byte() = Nothing
    Private NomeFicheiroZIP As String = ""
    Private _ExpLog As InovarServices.DALDTOsPESSOAL.DTOExpPessoalIGEFELOG
    Private _AnoMes As String = ""

    ''' <summary>
    ''' The summary starts with the send date, plus a returned-errors note when the send did not
    ''' succeed. An unsent file shows the save date instead. Version, user and IP lines are then
    ''' appended.
    ''' </summary>
    Public Sub PopulateForm(ByVal ExportacaoLog As InovarServices.DALDTOsPESSOAL.DTOExpPessoalIGEFELOG, ByVal AnoMes As String)

        Me.Cursor = Cursors.WaitCursor

        _ExpLog = ExportacaoLog
        _AnoMes = AnoMes

        Dim Ficheiro As String = ""

        If ExportacaoLog._EnviouFicheiro = True Then
            Ficheiro = " » Ficheiro Enviado em " & ExportacaoLog.Data

            If ExportacaoLog._FicheiroEnviadoComSucesso = False Then
                Ficheiro = Ficheiro & " (com erros retornados)"
            End If

        Else
            Ficheiro = " » Ficheiro gravado com sucesso em " & ExportacaoLog.Data

        End If

        Ficheiro = Ficheiro & vbNewLine & "    Versão Programa : " & ExportacaoLog.Versao_Software
        Ficheiro = Ficheiro & vbNewLine & "    Utilizador : " & ExportacaoLog.Utilizador_Programa
        Ficheiro = Ficheiro & vbNewLine & "    Endereço IP : " & ExportacaoLog.Endereco_IP

        txtRelatorioExportacao.Enabled = False
        Me.txtRelatorioExportacao.Text = Ficheiro

        ' VB's Trim returns "" for Nothing, so a missing or blank error report hides the button.
        btErros.Visible = Trim(ExportacaoLog._RelatorioErrosEnvio) <> ""

        btFicheiro.Visible = ExportacaoLog.Tem_FicheiroZIP

        PDFErros = ExportacaoLog.Erros_PDF

        FicheiroZip = ExportacaoLog.Ficheiro_ZIP

        NomeFicheiroZIP = ExportacaoLog.Nome_FicheiroZIP

        IDExportacaoLOG = ExportacaoLog.PK_ExpPessoalIGEFELOG

        btPessoalEnviado.Visible = False

        ' A Nothing or empty staff list leaves the button hidden.
        If Not ExportacaoLog._PessoalEnviado Is Nothing AndAlso ExportacaoLog._PessoalEnviado.Count > 0 Then

            btPessoalEnviado.Visible = True

            ' Verificação se existe algum não docente/docente no ficheiro afeto a uma UO diferente da escola
            If ExportacaoLog._PessoalEnviado.Exists(Function(x) x._CodUOResponsavel <> "" AndAlso x._CodUOResponsavel <> UserHelper.EscolaCodigoEscolaMISI) Then
                btPessoalEnviado.BackColor = Color.Red
                btPessoalEnviado.ForeColor = Color.White
            End If

        End If

        Me.Cursor = Cursors.Default

    End Sub


    Private Sub btErros_Click(sender As Object, e As EventArgs) Handles btErros.Click

        Me.Cursor = Cursors.WaitCursor

        Utils.OpenPopupErrosProgressBar(_ExpLog._RelatorioErrosEnvio, "RELATÓRIO IGEFE - " & _AnoMes)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btFicheiro_Click(sender As Object, e As EventArgs) Handles btFicheiro.Click

        ' Visibility comes from Tem_FicheiroZIP, but the bytes are checked separately, so a
        ' Nothing ZIP makes the click do nothing.
        If Not FicheiroZip Is Nothing Then

            Me.Cursor = Cursors.WaitCursor

            Me.SendFile(FicheiroZip, NomeFicheiroZIP, InovarMais.Core.Shared.DownloadContentType.Zip)

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub btPessoalEnviado_Click(sender As Object, e As EventArgs) Handles btPessoalEnviado.Click

        Dim Frm As New JIGEFEPessoalEnviado

        Frm.PopulateForm(_ExpLog._PessoalEnviado)

        Frm.ShowDialog()

    End Sub
End Class
