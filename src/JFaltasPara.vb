' Lists absence communications awaiting either dispatch or analysis for a date range, and opens
' the matching dialog for a chosen row. PopulateForm must be called first: it fixes the mode, sets
' both dates to today and fills the grid. FillDGListaFaltas queries FaltasServiceNew with the
' dates, the mode and the current user, then stores each result tuple in its row's Tag. Clicking
' the info column reads that tuple back and opens the dispatch or analysis dialog. When the dialog
' saves, the grid is refilled.
Imports Gizmox
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core

Imports InovarServices

Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Imports InovarDal.DatabaseBase
Imports InovarDal.Pesoal

Imports InovarDTOs
Imports InovarDTOs.Pessoal
Imports InovarDTOs.Assiduidade
Imports InovarDTOs.Assiduidade.Pessoal

Public Class JFaltasPara
  Inherits FormBase

  Private sFaltas As New FaltasServiceNew
  ''' <summary>
  ''' Mode flag set only by PopulateForm; it picks the title, the service filter, which dialog opens
  ''' and the empty-list message.
  ''' </summary>
  Private _ParaDespacho As Boolean = False

#Region "Populate Form"

  Public Overloads Sub PopulateForm(ByVal ParaDespacho As Boolean)
    Me.Cursor = Cursors.WaitCursor

    _ParaDespacho = ParaDespacho

    If _ParaDespacho Then
      Me.Text = "COMUNICAÇÃO DE FALTAS POR DESPACHAR"
    Else
      Me.Text = "COMUNICAÇÃO DE FALTAS POR ANALISAR"
    End If
    ' Start and end both default to today, so the first load covers a single day.
    dtpDataInicioFalta.Value = Date.Now.Date
    dtpDataFimFalta.Value = Date.Now.Date

    FillDGListaFaltas()
    Me.Cursor = Cursors.Default
  End Sub

  Private Sub FillDGListaFaltas()

    Me.Cursor = Cursors.WaitCursor

    DGListaFaltas.Clear

    dgtInfo.Image = MyResources.GetIcon(MyResourcesIcons.infoIcon)

    ' Taking .Date drops the time part, so the query bounds are whole days.
    Dim DataDe As Date = dtpDataInicioFalta.Value.Date
    Dim DataAte As Date = dtpDataFimFalta.Value.Date
    Dim ListaFaltas = sFaltas.GetComunicacoesFaltasPara_(DataDe, DataAte, _ParaDespacho, UserHelper.TipoIDUtilizadorProgramaPKPessoal)
    For Each dto In ListaFaltas
      DGListaFaltas.Rows.Add( _
        dto.Item1, dto.Item2, dto.Item3, _
        DaDiaSemana(CDateMinha(dto.Item4.Dia_Falta), True), _
        dto.Item4.Dia_Falta, _
        dto.Item4.Tipo_Falta _
      )
      ' The whole tuple is kept on the row; the click handler casts it back to this exact tuple
      ' type.
      DGListaFaltas.LastRow.Tag = dto
    Next
    DGListaFaltas.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
    DGListaFaltas.AutoResizeRows()

    DGListaFaltas.Visible = True

    Me.Cursor = Cursors.Default

  End Sub

#End Region

#Region "Processed Callbacks"

  Private Sub DGListaFaltas_CellContentClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaFaltas.CellContentClick
    ' RowIndex is negative for header clicks, which are ignored.
    If DGListaFaltas.CurrentRow IsNot Nothing AndAlso e.RowIndex >= 0 Then
      If (e.ColumnIndex = dgtInfo.Index) Then
        Dim CurrentRow = DirectCast(DGListaFaltas.CurrentRow.Tag, Tuple(Of Integer, String, String, DTOComunicacaoFaltas))
        ' A trimmed "S" in the third tuple item takes the lectivo year, parsed from the first four
        ' characters of AnoLectivoTexto; otherwise the civil program year is used.
        Dim bFaltasResponsavel = (Trim(CurrentRow.Item3) = "S")
        Dim _AnoLectivoDesp = 0
        If bFaltasResponsavel Then
          _AnoLectivoDesp = CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4))
        Else
          _AnoLectivoDesp = UserHelper.AnoCivilPrograma
        End If
        If _ParaDespacho Then
          Dim fDespachoFalta As New JDespachoFalta_V2
          ' Subscribing before ShowDialog lets a save inside the dialog refresh this list.
          AddHandler fDespachoFalta.GravouDados, AddressOf FillDGListaFaltas
          fDespachoFalta.PopulateForm(bFaltasResponsavel, _
                                CurrentRow.Item4.PK_ComunicacaoFalta, _
                                CurrentRow.Item4, CurrentRow.Item4.FK_Funcionario, _
                                UserHelper.TipoIDUtilizadorProgramaPKPessoal, _
                                _AnoLectivoDesp, False, 0)
          fDespachoFalta.ShowDialog()
        Else
          Dim fAnaliseFalta As New JAnaliseFaltaGestor
          AddHandler fAnaliseFalta.GravouDados, AddressOf FillDGListaFaltas
          fAnaliseFalta.PopulateForm(bFaltasResponsavel, _
                                     CurrentRow.Item4.PK_ComunicacaoFalta, _
                                     CurrentRow.Item4, CurrentRow.Item4.FK_Funcionario, _
                                     UserHelper.TipoIDUtilizadorProgramaPKPessoal, _
                                     _AnoLectivoDesp, False)
          fAnaliseFalta.ShowDialog()
        End If
      End If
    End If
  End Sub

  Private Sub btProcurar_Click(sender As Object, e As EventArgs) Handles btProcurar.Click
    ' Only an end before the start is rejected; equal dates are a valid one-day search.
    If dtpDataFimFalta.Value.Date < dtpDataInicioFalta.Value.Date Then
      MostraMessageBox("Validação", "Datas inválidas")
    Else

      ' Hidden during the reload; FillDGListaFaltas shows the grid again.
      DGListaFaltas.Visible = False

      FillDGListaFaltas()

      If DGListaFaltas.Rows.Count = 0 Then
        Me.Cursor = Cursors.Default
        If _ParaDespacho Then
          MyMsg.W("Não existem pedidos para despachar.")
        Else
          MyMsg.W("Não existem pedidos para analisar.")
        End If
      End If

    End If
  End Sub

#End Region

End Class
