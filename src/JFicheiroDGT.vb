' Builds the DGT bank file for one payroll year and month, or hands the same settings off to a
' SEPA send. The caller sets Ficheiro, DataBanco and listaFF, then calls PopulateForm, which fills
' the code, branch and issuing account from the school's saved data and the file number stored for
' that year and month. Saving validates the fields and stores the settings. It then writes the
' text file under the web root, records the number and a history entry, and sends the file for
' download. The SEPA path stores the settings, closes the form and raises EnvioSEPA.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports System.ComponentModel
Imports System.Drawing
Imports System.Text
Imports System.IO
Imports InovarDal
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Public Class JFicheiroDGT
  Inherits FormBase
  Implements InovarServices.IConfigureAccess

#Region "Variaveis"
  ''' <summary>
  ''' Reads and stores the DGT file number per school, year and month, and records who generated a
  ''' bank file.
  ''' </summary>
  Private sBanco As New BancosService
  Private sEscola As New DadosEscolaService
  Private sExportacao As New ExportacoesService
  Private dirtyWarning As New WarningOnDirty
#End Region

#Region "Propriedades Componente"

  ''' <summary>
  ''' Grupo and NomeDescritivo are also the menu and submenu keys that DefineAcesso matches in the
  ''' user's access profiles.
  ''' </summary>
  Public ReadOnly Property Grupo() As String Implements InovarServices.IConfigureAccess.Grupo
    Get
      Return "Vencimentos"
    End Get
  End Property

  Public ReadOnly Property NomeDescritivo() As String Implements InovarServices.IConfigureAccess.NomeDescritivo
    Get
      Return "Banco"
    End Get
  End Property

#End Region

#Region "Events"
  ''' <summary>
  ''' Carries the code and number typed on the form; whoever handles this event does the SEPA work.
  ''' </summary>
  Public Event EnvioSEPA(ByVal CodigoDGT As String, ByVal NumeroFicheiro As String)
#End Region

#Region "Propriedades"
  ''' <summary>
  ''' Supplies the year, month and salary list used for the stored number, the folder and file
  ''' names, and the file content.
  ''' </summary>
  Private _Ficheiro As DTOFicheiroBanco
  <Browsable(False)>
  Public Property Ficheiro As DTOFicheiroBanco
    Get
      Return _Ficheiro
    End Get
    Set(ByVal value As DTOFicheiroBanco)
      _Ficheiro = value
    End Set
  End Property
  ''' <summary>
  ''' Passed unchanged to the exporter as the bank date; this form never reads or checks it.
  ''' </summary>
  Private _DataBanco As String
  <Browsable(False)>
  Public Property DataBanco As String
    Get
      Return _DataBanco
    End Get
    Set(ByVal value As String)
      _DataBanco = value
    End Set
  End Property
  ''' <summary>
  ''' Passed unchanged to the exporter together with the selected salaries.
  ''' </summary>
  Private _listaFF As List(Of Integer)
  <Browsable(False)>
  Public Property listaFF As List(Of Integer)
    Get
      Return _listaFF
    End Get
    Set(ByVal value As List(Of Integer))
      _listaFF = value
    End Set
  End Property
#End Region

#Region "Methods"
  ''' <summary>
  ''' Preenche a forma
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub PopulateForm()
    Me.Cursor = Cursors.WaitCursor
    ' Warnings stay off while the boxes are filled from stored data, so those assignments do not
    ' mark the form as changed; they are turned back on once filling ends.
    dirtyWarning.SetWarningsToEnableTo(False)
    dirtyWarning.SetOriginalWarningControlTemplate()

    With sEscola.DaDadosEscola(UserHelper.IDDaEscola)
      txtCodigoDGT.Text = .FicheiroDGT_Codigo
      txtBalcao.Text = .FicheiroDGT_Balcao
      txtContaEmissora.Text = .FicheiroDGT_ContaEmissora
    End With

    ' Ficheiro must be set before this call, or reading its year and month fails.
    txtNumero.Text = sBanco.GetNumeroFicheiroDGT(UserHelper.IDDaEscola, Ficheiro.Ano_Ficheiro, Ficheiro.Mes_Ficheiro)

    If UserHelper.EscolaPortuguesaAngola Then
      btSepa.Visible = False
    End If

    DefineAcesso()

    dirtyWarning.SetWarningsToEnableTo(True)
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtGravar.Click

    ' Angola schools hide btSepa, so this button takes them down the SEPA path, which checks only
    ' the code and the number.
    If UserHelper.EscolaPortuguesaAngola Then
      btSepa_Click(btSepa, System.EventArgs.Empty)

    Else

      ' Fields are checked in this order; the first blank one (after trimming) gets a message and
      ' the focus, and nothing is saved.
      If Trim(txtCodigoDGT.Text) = "" Then
        Utils.MostraMessageBox("Validação de Campos", "Código inválido")
        txtCodigoDGT.Focus()
        Exit Sub
      End If

      If Trim(txtNumero.Text) = "" Then
        Utils.MostraMessageBox("Validação de Campos", "Número inválido")
        txtNumero.Focus()
        Exit Sub
      End If

      If Trim(txtBalcao.Text) = "" Then
        Utils.MostraMessageBox("Validação de Campos", "Balcão inválido")
        txtBalcao.Focus()
        Exit Sub
      End If

      If Trim(txtContaEmissora.Text) = "" Then
        Utils.MostraMessageBox("Validação de Campos", "Conta Emissora inválida")
        txtContaEmissora.Focus()
        Exit Sub
      End If

      Me.Cursor = Cursors.WaitCursor

      'grava dados para ter disponivel nas configurações da escola..
      sEscola.SaveDadosEscolaFicheiroDGT(UserHelper.IDDaEscola, txtCodigoDGT.Text, txtBalcao.Text, txtContaEmissora.Text, UserHelper.LogUtilizadorIP)

      ' Each folder level is passed to VerificaExisteDirectoriaECria in turn, parent before child,
      ' giving BANCO\<month name>-<year>.
      Dim FullFolderName As String = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS"
      Utils.VerificaExisteDirectoriaECria(FullFolderName)
      FullFolderName = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\BANCO"
      Utils.VerificaExisteDirectoriaECria(FullFolderName)
      FullFolderName = Utils.GetPhysicalWebPath(Me) & "\FICHEIROS VENCIMENTOS\BANCO\" & Utils.DaNomeMes(Ficheiro.Mes_Ficheiro, False) & "-" & Ficheiro.Ano_Ficheiro & ""
      Utils.VerificaExisteDirectoriaECria(FullFolderName)

      ' The month is padded to two digits: month 3 gives DGT_0103 followed by the year, and month
      ' 11 gives DGT_0111 followed by the year.
      Dim NomeFicheiro As String = "DGT_01" & If(Ficheiro.Mes_Ficheiro < 10, "0", "") & Ficheiro.Mes_Ficheiro & Ficheiro.Ano_Ficheiro & ".txt"

      'Gera lista de Vencimentos selecionados
      Dim tmp_fic_DGT As StringBuilder = sExportacao.CriaFicheiroBanco_FicheiroDGT(Ficheiro.Ano_Ficheiro, Ficheiro.Mes_Ficheiro, listaFF, txtCodigoDGT.Text, txtNumero.Text, DataBanco, txtBalcao.Text, txtContaEmissora.Text, Ficheiro.Lista_Vencimentos)
      ' Windows-1252, the ANSI code page of the server the code ran on: no byte order mark, and accented
      ' characters in one byte each.
      File.WriteAllText(FullFolderName & "\" & NomeFicheiro, tmp_fic_DGT.ToString, System.Text.Encoding.GetEncoding(1252))

      'GUARDO O NUMERO DO FICHEIRO NOS DADOS DO ANO_MES que se está a trabalhar
      sBanco.SaveNumeroFicheiroDGT(UserHelper.IDDaEscola, Ficheiro.Ano_Ficheiro, Ficheiro.Mes_Ficheiro, {txtNumero.Text}.ToList, UserHelper.LogUtilizadorIP)

      'Regista Historico de quem gerou o ficheiro banco e se foi manual ou automatico
      sBanco.GravaRegistoGerouFicheiroBanco("Ficheiro DGT", Ficheiro, Nothing, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)))

      ' The file is written to disk before it is sent, so a copy also stays in the month folder on
      ' the server.
      Me.SendFile(FullFolderName & "\" & NomeFicheiro, NomeFicheiro, DownloadContentType.Binary)

      Me.Cursor = Cursors.Default

    End If

  End Sub

  ''' <summary>
  ''' Applies only to users who are not TipoUtilizadorProgramaInovar. BtGravar shows only when a
  ''' profile entry for this group and submenu exists and has PCriar. With no matching entry, Find
  ''' returns Nothing and the button is hidden.
  ''' </summary>
  Private Sub DefineAcesso()

    Dim LPerfis_Krg As List(Of InovarServices.DALDTOs.configuracaodeAcesso)
    Dim lAcesso As InovarServices.DALDTOs.configuracaodeAcesso

    If Not UserHelper.TipoUtilizadorProgramaInovar Then
      LPerfis_Krg = UserHelper.LPerfis_Acesso_

      'Permissão REGISTOS 
      lAcesso = LPerfis_Krg.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
      BtGravar.Visible = lAcesso IsNot Nothing AndAlso lAcesso.PCriar
    End If

  End Sub

  Private Sub JFicheiroDGT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    dirtyWarning.SetWarningControl(BtGravar)
    ' Watches the whole form, so any edit marks it as changed against BtGravar.
    dirtyWarning.SetControlsToHandlerWhenDirty(New Gizmox.WebGUI.Forms.Control() {Me})
  End Sub

  ''' <summary>
  ''' Branch and issuing account are stored as typed, even when blank, because only the code and the
  ''' number are required here.
  ''' </summary>
  Private Sub btSepa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSepa.Click
    If Trim(txtCodigoDGT.Text) = "" Then
      Utils.MostraMessageBox("Validação de Campos", "Código inválido")
      txtCodigoDGT.Focus()
      Exit Sub
    End If

    If Trim(txtNumero.Text) = "" Then
      Utils.MostraMessageBox("Validação de Campos", "Número inválido")
      txtNumero.Focus()
      Exit Sub
    End If

    'grava dados para ter disponivel nas configurações da escola..
    sEscola.SaveDadosEscolaFicheiroDGT(UserHelper.IDDaEscola, txtCodigoDGT.Text, txtBalcao.Text, txtContaEmissora.Text, UserHelper.LogUtilizadorIP)


    Me.Close()
    Me.Dispose()

    ' The event fires after Close and Dispose and passes the values still held by the text boxes.
    RaiseEvent EnvioSEPA(txtCodigoDGT.Text, txtNumero.Text)

  End Sub
#End Region

End Class
