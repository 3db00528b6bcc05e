' Lets the user export the monthly Caixa Geral de Aposentações file for a salary month and
' download it. The caller sets the year, month and month name and the FicheiroCGA values, then
' calls PopulateForm, which fills the fields from the school's stored data. On save,
' BtGravar_Click checks the fields and stores them back on the school record. It then picks a
' financing source and hands off to CriaFicheiroCGA. That method builds the folder, writes CQF200,
' records that the file was generated and sends it to the browser.
Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs

Public Class JFicheiroCGA
    Inherits InovarMais.Core.Web.FormBase
    Implements IConfigureAccess

    ''' <summary>
    ''' Grupo and NomeDescritivo are the menu parent and submenu names that DefineAcesso matches
    ''' against the user's access profiles.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Vencimentos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Caixa Geral de Aposentações"
        End Get
    End Property

    Dim ServicoEscola As New InovarServices.Pessoal.DadosEscolaService
    Dim ServicoCGA As New InovarServices.Pessoal.UtilVencimentosCGAService
    Dim ServicoExp As New InovarServices.Pessoal.ExportacoesService

    ''' <summary>
    ''' These must be set before PopulateForm runs, because the title, the financing-source labels,
    ''' the folder name and the export all read them.
    ''' </summary>
    Public AnoVencimento As Integer
    Public MesVencimento As Integer
    Public NomeMesVencimento As String

    'Variaveis para o Form
    Dim DEscola As DTODadosEscolaInovarPessoal = Nothing
    ''' <summary>
    ''' Switched off while PopulateForm loads values, so those loads are not treated as user edits,
    ''' and switched on again at the end.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Must be assigned before saving, since its FicheiroCGA_Valores feed the export and the whole
    ''' object is recorded as having generated the file.
    ''' </summary>
    Private _FicheiroCGA As DTOFicheiroCGA
    <ComponentModel.Browsable(False)>
    Property FicheiroCGA As DTOFicheiroCGA
        Get
            Return Me._FicheiroCGA
        End Get
        Set(ByVal value As DTOFicheiroCGA)
            Me._FicheiroCGA = value
        End Set
    End Property

    Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Me.Text = "FICHEIRO CGA " & NomeMesVencimento & " - " & AnoVencimento

        Me.txtNCGA.Validator = Utils.PositiveInteger
        Me.txtNIF.Validator = Utils.PositiveInteger


        'Busca os dados da Escola
        DEscola = ServicoEscola.DaDadosEscola(UserHelper.IDDaEscola)
        txtNCGA.Text = DEscola.Referencia_CGA
        txtNomeCGA.Text = DEscola.Descricao_CGA
        txtNumGuia.Text = DEscola.NumGuia_CGA
        txtRefTransf.Text = DEscola.Referencia_TransfCGA
        txtNIF.Text = DEscola.NIF_Escola

        ' Each label shows the source number from the same service calls that BtGravar_Click uses
        ' later, so the label matches the source that gets exported.
        rbtFF111.Text = "Só Fonte Financiamento " & GLOBAL_.FFService.GetFF_111(Me.AnoVencimento, "")
        rbtFF123.Text = "Só Fonte Financiamento " & GLOBAL_.FFService.GetFF_123(Me.AnoVencimento, Me.MesVencimento, "")
        rbtFF242.Text = "Só Fonte Financiamento " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(Me.AnoVencimento)
        rbtFFTodas.Text = "Fonte Financiamento " & GLOBAL_.FFService.GetFF_111(Me.AnoVencimento, "") & ", " & GLOBAL_.FFService.GetFF_123(Me.AnoVencimento, Me.MesVencimento, "") & " e " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(Me.AnoVencimento)

        DefineAcesso()
        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        Dim CodigoCGA As String
        Dim DescricaoCGA As String
        Dim FonteFinanc As Integer

        ' Checks run in order, and the first failure shows a message and stops before anything is
        ' saved or written.
        If Trim(txtNCGA.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o Código para a CGA")
            Exit Sub
        End If
        If Not IsNumeric(txtNCGA.Text) Then
            Utils.MostraMessageBox("Validação de Campos", "Código para a CGA inválido")
            Exit Sub
        End If

        If Trim(txtNomeCGA.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Descrição para a CGA")
            Exit Sub
        End If
        If Trim(txtNIF.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o NIF da Escola")
            Exit Sub
        End If
        If Not IsNumeric(txtNIF.Text) Then
            Utils.MostraMessageBox("Validação de Campos", "NIF da Escola inválido")
            Exit Sub
        End If
        ' CInt runs only after the IsNumeric check has passed.
        If Not GLOBAL_.UtilService.ValidaNIF(CInt(txtNIF.Text)) Then
            Utils.MostraMessageBox("Validação de Campos", "NIF da Escola inválido")
            Exit Sub
        End If

        If rbtFF111.Checked = False And rbtFF123.Checked = False And rbtFF242.Checked = False And rbtFFTodas.Checked = False Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a Fonte de Financiamento a Exportar")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        'Gravar dados da Escola
        DEscola.Referencia_CGA = CInt(txtNCGA.Text)
        DEscola.Descricao_CGA = txtNomeCGA.Text
        DEscola.NIF_Escola = txtNIF.Text
        DEscola.NumGuia_CGA = txtNumGuia.Text
        DEscola.Referencia_TransfCGA = txtRefTransf.Text
        ' The school data is saved before the file is built, so these edits are kept even if the
        ' export step fails.
        ServicoEscola.GravaDadosEscola(DEscola, UserHelper.LogUtilizadorIP)

        'Buscar Fonte de Financ
        FonteFinanc = 0
        ' Select Case True takes the first checked button. When rbtFFTodas is checked, no case
        ' matches and FonteFinanc stays 0, which goes to the export service as is.
        Select Case True
            Case rbtFF111.Checked
                FonteFinanc = GLOBAL_.FFService.GetFF_111(Me.AnoVencimento, "")
            Case rbtFF123.Checked
                FonteFinanc = GLOBAL_.FFService.GetFF_123(Me.AnoVencimento, Me.MesVencimento, "")
            Case rbtFF242.Checked
                FonteFinanc = InovarServices.Pessoal.UtilVencimentosService.GetFF242(Me.AnoVencimento)
        End Select

        DescricaoCGA = GLOBAL_.UtilService.TiraAcentos(txtNomeCGA.Text)
        ' The code text, the width 6 and the fill character "0" go to the helper that builds the
        ' code field for the file.
        CodigoCGA = GLOBAL_.UtilService.ColocaValoresParaPreencheString_Esquerda(txtNCGA.Text, 6, "0")

        Call CriaFicheiroCGA(CodigoCGA, DescricaoCGA, txtNIF.Text, FonteFinanc)

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub CriaFicheiroCGA(ByVal CodigoCGA As String, ByVal DescricaoCGA As String, ByVal NIFEscola As String, ByVal FonteFinanc As Integer)
        Dim NomeFicheiro As String = "CQF200"
        Dim Path As String = ""

        GLOBAL_.UtilService.ColocaValoresParaPreencheString_Direita("", 66, " ")

        Dim texto2 As System.Text.StringBuilder

        'Verifica se Existe Directoria para o Programa
        'Cria Caminho da directoria
        Path = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS"
        Call Utils.VerificaExisteDirectoriaECria(Path)

        Path = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\CGA"
        Call Utils.VerificaExisteDirectoriaECria(Path)

        ' The folders are created one level at a time, giving for example ...\FICHEIROS
        ' VENCIMENTOS\CGA\<month name>-<year>\<source>\CQF200, with no source folder when
        ' FonteFinanc is 0.
        Path = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\CGA\" & Me.NomeMesVencimento & "-" & Me.AnoVencimento & ""
        Call Utils.VerificaExisteDirectoriaECria(Path)

        If FonteFinanc <> 0 Then
            Path = Path & "\" & FonteFinanc
            Call Utils.VerificaExisteDirectoriaECria(Path)
        End If

        'Verifica se já existe o ficheiro ao qual vai ser acrescentado linhas
        If Dir(Path & "\" & NomeFicheiro) <> "" Then
            Kill(Path & "\" & NomeFicheiro)
        End If

        texto2 = ServicoExp.CriaFicheiroExportacaoCGA(Me.AnoVencimento, Me.MesVencimento, CodigoCGA, DescricaoCGA, NIFEscola, FonteFinanc,
                                                      FicheiroCGA.FicheiroCGA_Valores)
        ' Windows-1252, the server's ANSI code page on .NET Framework (no byte order mark).
        File.WriteAllText(Path & "\" & NomeFicheiro, texto2.ToString, System.Text.Encoding.GetEncoding(1252))

        ' The generation is recorded only after the file has been written, together with a user
        ' name built from the caller's IP.
        Call ServicoCGA.GravaRegistoGerouFicheiroCGA(FicheiroCGA, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

        ' The file is sent to the browser as a forced download under its fixed name CQF200.
        Call SendFile(Path & "\" & NomeFicheiro, NomeFicheiro,
                      InovarMais.Core.Shared.DownloadContentType.ForceDownload)

    End Sub

    ''' <summary>
    ''' Users of the program type keep the save button as it is. For other users it shows only if
    ''' the matching profile allows create or edit.
    ''' </summary>
    Private Sub DefineAcesso()
        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            Dim OConfig As InovarServices.DALDTOs.configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Me.Grupo And x.DescSubMenu = Me.NomeDescritivo)
            BtGravar.Visible = OConfig.PCriar Or OConfig.PEditar
        End If
    End Sub

    Private Sub JFicheiroCGA_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' BtGravar is the control the dirty warning works with, and the whole form is watched for
        ' changes.
        dirtyWarning.SetWarningControl(BtGravar)

        dirtyWarning.SetControlsToHandlerWhenDirty({Me})
    End Sub
End Class
