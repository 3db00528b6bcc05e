' Shows, in a grid, a per-employee list of reduction-rate differences and exports the same rows to
' an Excel file. PopulateForm stores the period, school and user context with the supplied list,
' then fills the grid. The export then reads each row's attached record rather than the grid
' cells.
Imports InovarServices.Pessoal
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL
Imports i9.Library.Legacy
Public Class JTaxaReducaoJan2015

    Dim sAux As New AuxiliosService

    Dim _AnoV As Integer
    Dim _MesV As Integer
    Dim _IDEscola As Integer
    Dim _LdtoVencimentos As New List(Of DTOValidadorDadosFunc)
    Dim _LPKVencimentos As New List(Of Integer)
    Dim _UtilizadorLOG As String = ""


    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer, ByVal LdtoVencimentos As List(Of DTOValidadorDadosFunc))

        _AnoV = Ano
        _MesV = Mes
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP

        _LdtoVencimentos = LdtoVencimentos
        'preenche
        PreencheGrid()
    End Sub

    ''' <summary>
    ''' Stays True while the grid is being refilled and is reset to False once every row has been
    ''' added.
    ''' </summary>
    Dim Inicio As Boolean = True
    Private Sub PreencheGrid()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        DGVencimentos.Clear()
        ' Rows are sorted by the combined name field, which is split on "##", so "Ana##3" gives
        ' name "Ana" and category "3". Each value needs that separator, or index 1 does not exist.
        For Each TR As DTOValidadorDadosFunc In _LdtoVencimentos.OrderBy(Function(x) x.Nome_Funcionario)
            Dim NomeCategoria() As String = Split(TR.Nome_Funcionario, "##")
            DGVencimentos.Rows.Add(TR.Numero_Processo, NomeCategoria(0), NomeCategoria(1), TR.Outras_Observacoes, TR.Valor_Receber)
            ' Keeps the source record on the row so the export can rebuild its columns from it.
            DGVencimentos.LastRow.Tag = TR
        Next
        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

    Dim _ErroBarraProgresso As String = ""


    Private Sub CmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExcel.Click
        ' Nothing compares as 0 for an Integer, so an empty grid exports nothing.
        If DGVencimentos.Rows.Count = Nothing Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        Dim dt As New DataTable

        dt.Columns.Add("Processo", GetType([Int32]))
        dt.Columns.Add("Nome", GetType(String))
        dt.Columns.Add("FF", GetType([Int32]))
        dt.Columns.Add("Rubrica", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.Columns.Add("Diferenca", GetType([Double]))
        dt.AcceptChanges()

        For Each sLinha As DataGridViewRow In DGVencimentos.Rows

            Dim pMod As DTOValidadorDadosFunc = sLinha.Tag
            Dim arr() As String = Split(pMod.Nome_Funcionario, "##")
            ' Observations are split on " » " into rubric and description, so both parts must be
            ' present.
            Dim arr2() As String = Split(pMod.Outras_Observacoes, " » ")

            ' The category text goes through CInt into the integer FF column, so it must be
            ' numeric.
            dt.Rows.Add(pMod.Numero_Processo, arr(0), CInt(arr(1)), arr2(0), arr2(1), pMod.Valor_Receber)

        Next

        SendFile(UiExtensions.ExportToNewByteArrayExcel(dt), "DiferencaTaxasReducao.xls", InovarMais.Core.Shared.DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub

End Class
