' Lets the user edit the value lines of one rubrica for a given year, month, FF and activity, then
' saves them. PopulateForm stores that context, loads each existing line from AuxiliosService into
' the grid and keeps its DTO in the row's Tag. Gravar sends every grid row to the service, closes
' the form and raises GravouDados. Lines can also be added in the grid or deleted once the user
' confirms.
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices
Imports InovarServices.DALDTOs
Public Class JAuxilioFolhasQUALATIARubrica
  Inherits FormBase

  Private sAuxilios As New AuxiliosService

  Public Event GravouDados(Ano As Integer, Mes As Integer, FF As Integer)

  ''' <summary>
  ''' Context set by PopulateForm and passed unchanged to every save; these stay 0 or empty if
  ''' PopulateForm is not called first.
  ''' </summary>
  Private _Ano As Integer = 0
  Private _Mes As Integer = 0
  Private _FF As Integer = 0
  Private _Ativ As Integer = 0
  Private _FKRubrica As Integer = 0
  Private _Rubrica As String = ""
  Private dirtyWarning As New WarningOnDirty

  Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click

    Cursor = Cursors.WaitCursor
    dirtyWarning.SetWarningsToEnableTo(False)
    dirtyWarning.SetOriginalWarningControlTemplate()

    DGRubricasPorFolha.Update()

    Dim ListaVenciomentos As New List(Of DTOFolhaVencDescrRubricas)

    For Each DGRow As DataGridViewRow In DGRubricasPorFolha.Rows
      ' The Tag is set by PopulateForm or btNovaRubrica, so rows added by the button carry a
      ' primary key of 0.
      Dim DGVenciomento As DTOFolhaVencDescrRubricas = CType(DGRow.Tag, DTOFolhaVencDescrRubricas)
      Dim ValorCelula As Object = DGRow.Cells(dgtValor.Name).Value
      ' A blank or whitespace cell is saved as 0.0; any other text goes through CDbl, which throws
      ' if it is not numeric.
      sAuxilios.SaveFolhaQUALATIAValores(DGVenciomento.PK_FolhaVencDescrRubricas, _Ano, _Mes, _FF, _Ativ, _FKRubrica, _Rubrica, If(String.IsNullOrWhiteSpace(Convert.ToString(ValorCelula)), 0.0, CDbl(ValorCelula)))
    Next

    dirtyWarning.SetWarningsToEnableTo(True)
    Cursor = Cursors.Default

    Me.Close()
    Me.Dispose()

    ' Raised after Close and Dispose, so handlers receive only the year, month and FF.
    RaiseEvent GravouDados(_Ano, _Mes, _FF)

  End Sub

  Public Sub PopulateForm(FKRubrica As Integer, Rubrica As String, Ano As Integer, Mes As Integer, FF As Integer, Atividade As Integer)

    _Ano = Ano
    _Mes = Mes
    _FF = FF
    _Ativ = Atividade
    _FKRubrica = FKRubrica
    _Rubrica = Rubrica

    lblNomeFolha.Text = Rubrica & " - " & Atividade
    For Each descricao As DTOFolhaVencDescrRubricas In sAuxilios.GetValoresVencQUALATIA(Ano, Mes, FF, FKRubrica, Atividade)
      DGRubricasPorFolha.Rows.Add(New Object() {descricao.Valor_Total, " "})
      DGRubricasPorFolha.LastRow.Tag = descricao
    Next

  End Sub

  Private Sub btNovaRubrica_Click(sender As Object, e As EventArgs) Handles btNovaRubrica.Click

    Dim DTONova As New DTOFolhaVencDescrRubricas(0, 0, "", "", "", False, False, 0, 0, 0, 0, 0, 0, 0, 0, 0)

    DGRubricasPorFolha.Rows.Add(New Object() {0, " "})
    DGRubricasPorFolha.LastRow.Tag = DTONova

  End Sub

  Private Sub btApagarRubrica_Click(sender As Object, e As EventArgs) Handles btApagarRubrica.Click

    Dim oFrameMessage As New MyYesOrNoMessageBox
    With oFrameMessage
      .TituloMensagem = "Apagar"
      .ConteudoMensagem = "Apagar Movimento?"
      ' ApagaRegisto runs only when the user clicks Yes.
      AddHandler oFrameMessage.BotaoSimClicked, AddressOf ApagaRegisto
      .ShowDialog()
    End With

  End Sub

  Private Sub ApagaRegisto()
    If DGRubricasPorFolha.CurrentRow Is Nothing Then Exit Sub
    Cursor = Cursors.WaitCursor

    Dim DTORubri As DTOFolhaVencDescrRubricas = CType(DGRubricasPorFolha.CurrentRow.Tag, DTOFolhaVencDescrRubricas)

    ' The service delete uses the row's key before the row leaves the grid; a row added by the
    ' button has key 0.
    sAuxilios.DeleteFolhaQUALATIAValor(DTORubri.PK_FolhaVencDescrRubricas)

    DGRubricasPorFolha.Rows.Remove(DGRubricasPorFolha.CurrentRow)

    Cursor = Cursors.Default
  End Sub

  Private Sub JAuxilioFolhasQUALATIARubrica_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    ' Changes anywhere on the form mark it dirty, and BtGravar is the control tied to the warning.
    dirtyWarning.SetWarningControl(BtGravar)
    dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})

  End Sub

End Class
