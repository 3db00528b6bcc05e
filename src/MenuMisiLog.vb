' Shows the stored outcome of one export log record inside a user control. PopulateForm and
' PopulateForm_SoIGEFE turn a DTOExpPessoalMISILOG into a multi-line text report and decide which
' download buttons are visible. They also copy the record's PDF and ZIP byte arrays into fields.
' The button click handlers later read those fields and send them with SendFile, so a populate
' method must run before any click does something. Grupo and NomeDescritivo supply the keys used
' for the access-profile lookup.
Imports Gizmox.WebGUI.Forms
Imports Pessoal.UserHelper
Imports InovarServices.Utilities
Imports InovarServices.Converters
Imports InovarServices.DAL
Imports InovarServices.DALDTOs
Imports InovarServices
Imports Pessoal.ReportsDataset

Public Class MenuMisiLog
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IConfigureAccess
    ''' <summary>
    ''' Primary key of the log record most recently passed to either populate method.
    ''' </summary>
    Private IDExportacaoLOG As Integer = 0
    ''' <summary>
    ''' Byte fields stay Nothing until a populate method fills them; each click handler checks for
    ''' Nothing and then does nothing.
    ''' </summary>
    Private PDFErros() As Byte = Nothing
    Private FicheiroZip() As Byte = Nothing
    Private NomeFicheiroZIP As String = ""

    Private FicheiroIGEFEZip() As Byte = Nothing
    Private NomeFicheiroIGEFEZIP As String = ""

    ''' <summary>
    ''' Builds the combined report, with the MISI file result first and the IGEFE result inserted
    ''' after the heading line when present. It also exposes the MISI error PDF, the MISI ZIP and
    ''' the IGEFE ZIP for download.
    ''' </summary>
    Public Sub PopulateForm(ExportacaoLog As DTOExpPessoalMISILOG)
        Cursor = Cursors.WaitCursor

        Dim Relatorio As String = ""
        Dim _msg_IGEFE As String = ""

        ' The IGEFE line is only built when the result text is non-blank after trimming, so later
        ' steps can test _msg_IGEFE instead of the DTO.
        If Trim(ExportacaoLog._ResultadoExportacaoIGEFE) <> "" Then
            _msg_IGEFE = "    IGEFE : " & ExportacaoLog._ResultadoExportacaoIGEFE
        End If

        If ExportacaoLog.Enviou_Ficheiro Then

            If ExportacaoLog.Envio_Sucesso Then
                Relatorio = " » Ficheiro enviado com sucesso em " & ExportacaoLog.Data_Envio
                If Trim(_msg_IGEFE) <> "" Then
                    Relatorio = Relatorio & vbNewLine & _msg_IGEFE
                End If
                Relatorio = Relatorio & vbNewLine & "    Versão Programa : " & ExportacaoLog.Versao_Software
                Relatorio = Relatorio & vbNewLine & "    Utilizador : " & ExportacaoLog.Utilizador_Programa
                Relatorio = Relatorio & vbNewLine & "    Endereço IP : " & ExportacaoLog.Endereco_IP
            Else
                Relatorio = " » Ficheiro gravado com sucesso em " & ExportacaoLog.Data_Envio
                If Trim(_msg_IGEFE) <> "" Then
                    Relatorio = Relatorio & vbNewLine & _msg_IGEFE
                End If
                Relatorio = Relatorio & vbNewLine & "    Versão Programa : " & ExportacaoLog.Versao_Software
                Relatorio = Relatorio & vbNewLine & "    Utilizador : " & ExportacaoLog.Utilizador_Programa
                Relatorio = Relatorio & vbNewLine & "    Endereço IP : " & ExportacaoLog.Endereco_IP
            End If

            ' The sent and saved branches differ only in the heading wording. In both, the text
            ' box is disabled, and nothing in this class sets Enabled back to True.
            txtRelatorioExportacao.Enabled = False

        Else
            Relatorio = " » Falhou o envio do ficheiro em " & ExportacaoLog.Data_Envio
            If Trim(_msg_IGEFE) <> "" Then
                ' The check runs on the whole prefixed message and is case-sensitive. For example,
                ' a result of "OK" gives "    IGEFE : OK", which contains "OK", so the failure
                ' heading becomes the MISI-errors heading while the IGEFE line is still appended.
                If _msg_IGEFE.Contains("OK") Then
                    Relatorio = " » Erros no envio do ficheiro (MISI) em " & ExportacaoLog.Data_Envio
                End If
                Relatorio = Relatorio & vbNewLine & _msg_IGEFE
            End If
            Relatorio = Relatorio & vbNewLine & "    Versão Programa : " & ExportacaoLog.Versao_Software
            Relatorio = Relatorio & vbNewLine & "    Utilizador : " & ExportacaoLog.Utilizador_Programa
            Relatorio = Relatorio & vbNewLine & "    Endereço IP : " & ExportacaoLog.Endereco_IP

            Relatorio = Relatorio & vbNewLine & " » Erro : " & ExportacaoLog.Relatorio_Envio

            ' The failure branch appends the error report text, which can be long, so vertical
            ' scrolling is turned on here instead of disabling the box.
            txtRelatorioExportacao.ScrollBars = ScrollBars.Vertical

        End If

        txtRelatorioExportacao.Text = Relatorio

        btErros.Visible = ExportacaoLog.Tem_ErrosPDF
        btFicheiro.Visible = ExportacaoLog.Tem_FicheiroZIP

        PDFErros = ExportacaoLog.Erros_PDF
        FicheiroZip = ExportacaoLog.Ficheiro_ZIP
        NomeFicheiroZIP = ExportacaoLog.Nome_FicheiroZIP

        ' Visibility depends on the IGEFE file name, not on the byte array. The click handler
        ' checks the bytes separately.
        btFicheiroIGEFE.Visible = If(Trim(ExportacaoLog._NomeFicheiroIGEFE) <> "", True, False)
        FicheiroIGEFEZip = ExportacaoLog._FicheiroIGEFE
        NomeFicheiroIGEFEZIP = ExportacaoLog._NomeFicheiroIGEFE


        IDExportacaoLOG = ExportacaoLog.PK_ExpPessoalMISILOG

        DefineAcesso()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' IGEFE-only variant of PopulateForm. In the sent and saved branches the report starts with a
    ''' newline, because each line is prefixed with vbNewLine onto an empty string. The IGEFE result
    ''' is appended without a blank check, so an empty result still adds a trailing newline.
    ''' </summary>
    Public Sub PopulateForm_SoIGEFE(ExportacaoLog As DTOExpPessoalMISILOG)
        Cursor = Cursors.WaitCursor

        Dim Relatorio As String = ""

        If ExportacaoLog.Enviou_Ficheiro Then
            If ExportacaoLog.Envio_Sucesso Then
                Relatorio = Relatorio & vbNewLine & " » Ficheiro enviado em " & ExportacaoLog.Data_Envio
                Relatorio = Relatorio & vbNewLine & "    Versão Programa : " & ExportacaoLog.Versao_Software
                Relatorio = Relatorio & vbNewLine & "    Utilizador : " & ExportacaoLog.Utilizador_Programa
                Relatorio = Relatorio & vbNewLine & "    Endereço IP : " & ExportacaoLog.Endereco_IP
            Else
                Relatorio = Relatorio & vbNewLine & " » Ficheiro gravado em " & ExportacaoLog.Data_Envio
                Relatorio = Relatorio & vbNewLine & "    Versão Programa : " & ExportacaoLog.Versao_Software
                Relatorio = Relatorio & vbNewLine & "    Utilizador : " & ExportacaoLog.Utilizador_Programa
                Relatorio = Relatorio & vbNewLine & "    Endereço IP : " & ExportacaoLog.Endereco_IP
            End If

            txtRelatorioExportacao.Enabled = False

        Else
            Relatorio = " » Falhou o envio do ficheiro em " & ExportacaoLog.Data_Envio
            Relatorio = Relatorio & vbNewLine & "    Versão Programa : " & ExportacaoLog.Versao_Software
            Relatorio = Relatorio & vbNewLine & "    Utilizador : " & ExportacaoLog.Utilizador_Programa
            Relatorio = Relatorio & vbNewLine & "    Endereço IP : " & ExportacaoLog.Endereco_IP
            Relatorio = Relatorio & vbNewLine & " » Erro : " & ExportacaoLog.Relatorio_Envio

            txtRelatorioExportacao.ScrollBars = ScrollBars.Vertical
        End If

        Relatorio = Relatorio & vbNewLine & ExportacaoLog._ResultadoExportacaoIGEFE

        txtRelatorioExportacao.Text = Relatorio

        btErros.Visible = ExportacaoLog.Tem_ErrosPDF
        PDFErros = ExportacaoLog.Erros_PDF

        btFicheiroIGEFE.Visible = If(Trim(ExportacaoLog._NomeFicheiroIGEFE) <> "", True, False)
        ' The MISI ZIP button is hidden, but FicheiroZip and NomeFicheiroZIP are not reset. They
        ' keep whatever an earlier PopulateForm call stored.
        btFicheiro.Visible = False

        FicheiroIGEFEZip = ExportacaoLog._FicheiroIGEFE
        NomeFicheiroIGEFEZIP = ExportacaoLog._NomeFicheiroIGEFE

        IDExportacaoLOG = ExportacaoLog.PK_ExpPessoalMISILOG

        DefineAcesso()

        Cursor = Cursors.Default
    End Sub

    Private Sub btErros_Click(sender As Object, e As EventArgs) Handles btErros.Click
        If PDFErros IsNot Nothing Then
            Cursor = Cursors.WaitCursor
            ' The PDF is always sent under the fixed name "ErrosXML.pdf", whatever record it came
            ' from.
            Me.SendFile(PDFErros, "ErrosXML.pdf", 4)
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btFicheiro_Click(sender As Object, e As EventArgs) Handles btFicheiro.Click
        If FicheiroZip IsNot Nothing Then
            Cursor = Cursors.WaitCursor
            Me.SendFile(FicheiroZip, NomeFicheiroZIP, 0)
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Lookup is skipped for users whose TipoUtilizadorProgramaInovar is true. For everyone else it
    ''' finds the first profile whose parent menu equals Grupo and whose submenu equals
    ''' NomeDescritivo.
    ''' </summary>
    Private Sub DefineAcesso()
        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            Dim _Acesso As InovarServices.DALDTOs.configuracaodeAcesso
            _Acesso = UserHelper.LPerfis_Acesso_.Find(Function(x) (x.DescMenuPai = Grupo And x.DescSubMenu = NomeDescritivo))
        End If
    End Sub

    Private Sub btFicheiroIGEFE_Click(sender As Object, e As EventArgs) Handles btFicheiroIGEFE.Click
        If FicheiroIGEFEZip IsNot Nothing Then
            Cursor = Cursors.WaitCursor
            Me.SendFile(FicheiroIGEFEZip, NomeFicheiroIGEFEZIP, 0)
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Parent-menu key matched against DescMenuPai in the access-profile lookup.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    ''' <summary>
    ''' Submenu key matched against DescSubMenu in the same lookup.
    ''' </summary>
    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "MISI"
        End Get
    End Property
End Class
