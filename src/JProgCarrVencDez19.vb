Imports System.Data.SqlClient
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.Pessoal
Imports TaskBarEx

''' <summary>
''' Popup listing December 2019 salaries. Rows are selected here and then deleted or corrected, each
''' under a progress window.
''' </summary>
Public Class JProgCarrVencDez19
    Inherits FormBase

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Source of the grid. Rows sent for deletion or correction are removed from it, so the refill
    ''' after the operation no longer lists them.
    ''' </summary>
    Private _LdtoVencimentos As List(Of ProgressaoCarreiraService.DTOProgCarrVencDez) = New List(Of ProgressaoCarreiraService.DTOProgCarrVencDez)
    ''' <summary>
    ''' Item1 is the salary key sent to the service. Item2 and Item3 are only used in the progress
    ''' text.
    ''' </summary>
    Private _LPKVencimentosApagar As List(Of Tuple(Of Integer, Integer, String)) = New List(Of Tuple(Of Integer, Integer, String))
    Private _LPKVencimentosCorrigir As List(Of ProgressaoCarreiraService.DTOProgCarrVencDez) = New List(Of ProgressaoCarreiraService.DTOProgCarrVencDez)
    Private _LPKPessoal As List(Of Integer) = New List(Of Integer)

    Private _UtilizadorLOG As String = ""
    Private _UtilizadorLogVenc As String = ""
    ''' <summary>
    ''' While True, the "select all" checkboxes do nothing. It starts True, so they have no effect
    ''' until the first PreencheGrid finishes.
    ''' </summary>
    Private Inicio As Boolean = True

    Private _ErroBarraProgresso As String = ""

    Public Sub PopulateForm(LdtoVencimentos As List(Of ProgressaoCarreiraService.DTOProgCarrVencDez))
        _LdtoVencimentos = LdtoVencimentos

        ' Only these three user types see the delete button. Correcting is open to everyone.
        btnApagar.Visible = UserHelper.TipoUtilizadorProgramaInovar OrElse UserHelper.TipoUtilizadorProgramaAdministrador OrElse UserHelper.TipoUtilizadorProgramaServicos

        ' Capped at 50 characters. It is used both in the progress window key and as the log user
        ' for the service calls.
        _UtilizadorLOG = Strings.Left("Aux. Venc. Dez.-" + UserHelper.LogUtilizadorIP, 50)
        _UtilizadorLogVenc = ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context))
        PreencheGrid()
    End Sub

    ''' <summary>
    ''' Rebuilds every row from _LdtoVencimentos, sorted by _Nome. It runs on open and after each
    ''' operation.
    ''' </summary>
    Private Sub PreencheGrid()
        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Inicio = True

        DGAbonos.Clear()

        For Each DTO In _LdtoVencimentos.OrderBy(Function(x) x._Nome)
            ' The values follow the column order: six text columns, then the two checkboxes, which
            ' start unchecked.
            DGAbonos.Rows.Add(DTO._Processo,
                              DTO._Nome,
                              DTO._FF,
                              FormatarTexto2CasaDecimais(DTO._ValorGravado),
                              FormatarTexto2CasaDecimais(DTO._ValorRecalculado),
                              FormatarTexto2CasaDecimais(DTO._Valoralteracao),
                              False, False)

            With DGAbonos.LastRow
                ' The DTO in Tag is what delete, correct and Excel read back, not the displayed
                ' cell text.
                .Tag = DTO
                .Cells(dgtApagarVencimento.Name).ToolTipText = "Apagar vencimento"
                .Cells(dgtchkCorrigir.Name).ToolTipText = "Corrigir valores da rubrica de alteração de posicionamento remuneratório"
            End With
        Next

        Inicio = False
        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub
    Private Sub chkTodosApagar_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodosApagar.CheckedChanged
        If Inicio = True Then Exit Sub

        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGAbonos.Rows
            row.Cells(dgtApagarVencimento.Name).Value = chkTodosApagar.Checked
        Next
    End Sub
    Private Sub chktodosCorrigir_CheckedChanged(sender As Object, e As EventArgs) Handles chktodosCorrigir.CheckedChanged
        If Inicio = True Then Exit Sub

        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGAbonos.Rows
            row.Cells(dgtchkCorrigir.Name).Value = chktodosCorrigir.Checked
        Next
    End Sub

    '===============================================================================================
    '  APAGAR
    '===============================================================================================
    Private Sub btnApagar_Click(sender As Object, e As EventArgs) Handles btnApagar.Click
        If DGAbonos.Rows.Count = 0 Then Exit Sub

        _LPKVencimentosApagar.Clear()
        Dim DTOVenc As ProgressaoCarreiraService.DTOProgCarrVencDez

        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGAbonos.Rows
            ' Only rows ticked in the Apagar column are collected. Ticks in the Corrigir column
            ' are ignored here.
            If CBool(row.Cells(dgtApagarVencimento.Name).Value) Then
                DTOVenc = CType(row.Tag, ProgressaoCarreiraService.DTOProgCarrVencDez)
                _LPKVencimentosApagar.Add(Tuple.Create(DTOVenc._FKVencimento, DTOVenc._Processo, DTOVenc._Nome))
            End If
        Next

        If _LPKVencimentosApagar.Count = 0 Then
            MostraMessageBox("Validação", "Não indicou nenhum vencimento para apagar")
            Exit Sub
        End If

        Dim Recon As New MyYesOrNoMessageBox With {.TituloMensagem = "Vencimentos Dezembro",
                                                    .ConteudoMensagem = "Apagar vencimentos assinalados ?"}

        ' The deletion starts only when the user answers yes.
        AddHandler Recon.BotaoSimClicked, AddressOf AbreProgApagaVencimentos

        Recon.ShowDialog()
    End Sub

    Private PBar As FrmProgressBar
    Private Sub AbreProgApagaVencimentos()
        _ErroBarraProgresso = ""
        _LdtoVencimentos.RemoveAll(Function(d) _LPKVencimentosApagar.Any(Function(t) t.Item1 = d._FKVencimento))

        PBar = New FrmProgressBar("Apaga_Venc_" + _UtilizadorLOG, True) 'true = mostrar details button
        PBar.SetTitle("Apagar Vencimentos")
        PBar.Terminou(AddressOf TerminouOperacao)

        ' An exception from RunTask is stored as text so TerminouOperacao can show it.
        Try
            PBar.RunTask(AddressOf ApagaVencimentos)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    Private Sub ApagaVencimentos()
        Dim ServWSActualizaBD As New VencimentosService()

        Dim NumAbonos As Integer = _LPKVencimentosApagar.Count

        ' The range is 1 to count+1, and progress is reported from 1 to count. For example, 3
        ' salaries give a range of 1–4 and reports 1, 2 and 3.
        If PBar IsNot Nothing Then PBar.SetMinMaxProgressBar(1, NumAbonos + 1)

        Dim NumAbonosProc As Integer = 1

        For Each Vencimento As Tuple(Of Integer, Integer, String) In _LPKVencimentosApagar
            ' Progress text reads like "1234 - Name (2 de 3)".
            If PBar IsNot Nothing Then PBar.ReportProgress(NumAbonosProc, "", Vencimento.Item2 & " - " & Vencimento.Item3 & " (" & NumAbonosProc & " de " & NumAbonos & ")")
            NumAbonosProc += 1

            ServWSActualizaBD.ApagaVencimento(Vencimento.Item1, _UtilizadorLogVenc, _UtilizadorLOG)
        Next
    End Sub
    ''' <summary>
    ''' Shared by delete and correct. It shows any stored error, then refills the grid from the
    ''' reduced list.
    ''' </summary>
    Private Sub TerminouOperacao()
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        End If

        PreencheGrid()
    End Sub
    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click
        If DGAbonos.Rows.Count = 0 Then Exit Sub

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim dt As DataTable = New DataTable()
        dt.Columns.Add("Processo", GetType(Integer))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("FF", GetType(Integer))
        dt.Columns.Add("Abono Atual", GetType(Double))
        dt.Columns.Add("Abono Recalculado", GetType(Double))
        dt.Columns.Add("Alteracao Pos Remun", GetType(Double))
        dt.AcceptChanges()

        ' Values come from the DTO, so the sheet gets numbers typed to match the columns, not the
        ' "N2"-formatted grid text.
        For Each row As DataGridViewRow In DGAbonos.Rows
            With CType(row.Tag, ProgressaoCarreiraService.DTOProgCarrVencDez)
                dt.Rows.Add(._Processo, ._Nome, ._FF, ._ValorGravado, ._ValorRecalculado, ._Valoralteracao)
            End With
        Next

        SendFile(dt.ExportToNewByteArrayExcel(), "VencimentoDezembro.xls", DownloadContentType.Excel)

        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub
    '===============================================================================================
    '  CORRIGIR
    '===============================================================================================
    Private Sub btCorrigir_Click(sender As Object, e As EventArgs) Handles btCorrigir.Click
        If DGAbonos.Rows.Count = 0 Then Exit Sub

        _LPKVencimentosCorrigir.Clear()
        Dim DTOVenc As ProgressaoCarreiraService.DTOProgCarrVencDez

        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGAbonos.Rows
            If CBool(row.Cells(dgtchkCorrigir.Name).Value) Then
                DTOVenc = CType(row.Tag, ProgressaoCarreiraService.DTOProgCarrVencDez)
                _LPKVencimentosCorrigir.Add(DTOVenc)
            End If
        Next

        If _LPKVencimentosCorrigir.Count = 0 Then
            MostraMessageBox("Validação", "Não indicou nenhum vencimento para corrigir")
            Exit Sub
        End If

        Dim Recon As New MyYesOrNoMessageBox With {.TituloMensagem = "Vencimentos Dezembro",
                                                    .ConteudoMensagem = "Corrigir vencimentos assinalados ?"}

        AddHandler Recon.BotaoSimClicked, AddressOf AbreProgCorrigeVencimentos

        Recon.ShowDialog()
    End Sub

    Private Sub AbreProgCorrigeVencimentos()
        _ErroBarraProgresso = ""
        _LdtoVencimentos.RemoveAll(Function(d) _LPKVencimentosCorrigir.Contains(d))

        PBar = New FrmProgressBar("Corrige_Venc_" + _UtilizadorLOG, True) 'true = mostrar details button
        PBar.SetTitle("Corrigir Vencimentos")
        PBar.Terminou(AddressOf TerminouOperacao)

        Try
            PBar.RunTask(AddressOf CorrigeVencimentos)

        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Sends each selected DTO in full to the service, one call per row, in the order the rows
    ''' appear in the grid.
    ''' </summary>
    Private Sub CorrigeVencimentos()
        Dim ServWSActualizaBD As New ProgressaoCarreiraService()

        Dim NumAbonos As Integer = _LPKVencimentosCorrigir.Count

        If PBar IsNot Nothing Then PBar.SetMinMaxProgressBar(1, NumAbonos + 1)

        Dim NumAbonosProc As Integer = 1

        For Each Acerto As ProgressaoCarreiraService.DTOProgCarrVencDez In _LPKVencimentosCorrigir
            If PBar IsNot Nothing Then PBar.ReportProgress(NumAbonosProc, "", Acerto._Processo & " - " & Acerto._Nome & " (" & NumAbonosProc & " de " & NumAbonos & ")")
            NumAbonosProc += 1

            ServWSActualizaBD.UpdateVencimentoDezembro2019(Acerto, _UtilizadorLogVenc, _UtilizadorLOG)
        Next
    End Sub
End Class
