Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports System.Reflection
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports System.Linq
Imports System.Drawing
Imports Gizmox.WebGUI.Common.Interfaces
Imports InovarMais.Core.Web.Style
Imports InovarMais.Core.Web
Imports System
Imports System.Runtime.InteropServices

Public Module UiExtensions
    ''' <summary>
    ''' Children are applied before their container, deepest first. With ApplyToChildControls False,
    ''' only the direct children and control itself are applied.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Sub ForceApplyCustomTemplate(control As Control, Optional ApplyToChildControls As Boolean = True)

        For Each c As Control In control.Controls
            If c.HasChildren AndAlso ApplyToChildControls Then
                c.ForceApplyCustomTemplate(ApplyToChildControls)
            End If
            ' Only controls whose CustomTemplate is not blank get ForceApply.
            If (c.CustomTemplate.Trim <> "") Then c.ForceApply
        Next
        If control.CustomTemplate <> "" Then
            control.ForceApply
        End If

    End Sub


    ''' <summary>
    ''' Limpa o Grid
    ''' </summary>
    ''' <param name="grid"></param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub Clear(grid As DataGridView)
        grid.Rows.Clear()
        grid.Update()
    End Sub
    <System.Runtime.CompilerServices.Extension>
    Public Sub SetStructure(dt As DataTable)
        ' Key and Value are the default member names that SetDataSource uses, so a table set up
        ' here binds without naming members.
        dt.SetStructure(Of Integer, String)
    End Sub
    <System.Runtime.CompilerServices.Extension> Public Sub SetStructure(Of TKey, TValue)(dt As DataTable)
        ' Columns.Add throws on a name already present, so call this only once per table.
        dt.Columns.Add("Key", GetType(TKey))
        dt.Columns.Add("Value", GetType(TValue))
        ' AcceptChanges leaves the new structure with no pending changes.
        dt.AcceptChanges()
    End Sub
    ''' <summary>
    '''Ultimo
    ''' </summary>
    ''' <param name="grid"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()>
    Public Function LastRow(grid As DataGridView) As DataGridViewRow
        ' The grid must have at least one row. With none, the index is -1 and the indexer throws.
        Return grid.Rows(grid.Rows.Count - 1)
    End Function
    ''' <summary>
    ''' Move linhas de um grid para um sitio da escolha.    
    ''' </summary>
    ''' <param name="DGV">Datagridview</param>
    ''' <param name="Origem">LineIndex to move</param>
    ''' <param name="Destino">LineIndex destiny</param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub MoveRow(DGV As DataGridView, Origem As Integer, Destino As Integer)

        ' CurrentCell is cleared first so that the row being removed does not hold the current
        ' cell.
        DGV.CurrentCell = Nothing
        Dim Row As DataGridViewRow = DGV.Rows(Origem)
        DGV.Rows.RemoveAt(Origem)
        ' Destino counts positions after the removal. For example, moving row 2 to 5 in a 6-row
        ' grid puts it last.
        DGV.Rows.Insert(Destino, Row)

    End Sub


    ''' <summary>
    ''' Define a fonte de dados de uma ComboBox.
    ''' </summary>
    ''' <param name="cmb">ComboBox</param>
    ''' <param name="source">Fonte de dados</param>
    ''' <param name="value">Membro de valor</param>
    ''' <param name="display">Membro de apresentação</param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub SetDataSource(cmb As ComboBox, source As Object, Optional ByVal value As String = "Key", Optional ByVal display As String = "Value")
        ' Clearing the source first lets the members change without being checked against the old
        ' source. The new source is bound last so it uses the new members.
        cmb.DataSource = Nothing
        cmb.DisplayMember = display ' "Value"
        cmb.ValueMember = value ' "Key"
        cmb.DataSource = source
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Sub SetDataSource(cmb As DataGridViewComboBoxCell, source As Object, Optional ByVal value As String = "Key", Optional ByVal display As String = "Value")
        cmb.DisplayMember = display ' "Value"
        cmb.ValueMember = value ' "Key"
        cmb.DataSource = source
    End Sub

    ''' <summary>
    ''' Ordena um datatable e retorna um dataView
    ''' </summary>
    ''' <param name="dt">DataTable a ordear</param>
    ''' <param name="column">Nome da coluna a ordenar</param>
    ''' <param name="orderByAsc">Asce ou desc</param>
    ''' <returns>Dataview ordenado</returns>
    <System.Runtime.CompilerServices.Extension()>
    Public Function [Sort](dt As DataTable, column As String, Optional ByVal orderByAsc As Boolean = True) As DataView
        ' The view reads dt live rather than copying it. The direction is appended to the end of
        ' column, so "Nome" becomes "Nome DESC".
        Return New DataView(dt) With {.Sort = column & If(orderByAsc, " ASC", " DESC")}
    End Function

    ''' <summary>
    ''' Move linhas de um grupo para um sitio da escolha, selecionando-a
    ''' </summary>
    ''' <param name="DGV">Datagridview</param>
    ''' <param name="Origem">LineIndex to move</param>
    ''' <param name="Destino">LineIndex destiny</param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()>
    Public Sub MoveRowAndSelect(DGV As DataGridView, Origem As Integer, Destino As Integer)

        DGV.MoveRow(Origem, Destino)
        ' Selects the second cell of the moved row, so the grid needs at least two columns.
        DGV.CurrentCell = DGV.Rows(Destino).Cells(1)
        DGV.CurrentRow.Selected = True

    End Sub

    ''' <summary>
    ''' Get Selected Item
    ''' </summary>
    ''' <param name="cmb"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension>
    Public Function GetSelectedItem(ByVal cmb As ComboBox) As Integer
        ' Reads the "Key" column and returns 0 when nothing usable is selected.
        Return cmb.GetSelectedItem(Of Integer)("Key", 0)
    End Function

    ''' <summary>
    ''' Get Selected Item Generil
    ''' </summary>
    ''' <param name="cmb"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
#Disable Warning BC42105 ' As funções não retornam todos os caminhos do código
    <System.Runtime.CompilerServices.Extension>
    Public Function GetSelectedItem(Of T)(cmb As ComboBox, column As String, ifnot As T) As T
        ' Handles items that are a DataRow or a DataRowView. Any other item, a missing column or a
        ' failed conversion returns ifnot, because errors are swallowed.
        Try
            Dim SelectedItemAsDataRow As DataRow = TryCast(cmb.SelectedItem, DataRow)
            If SelectedItemAsDataRow IsNot Nothing AndAlso SelectedItemAsDataRow IsNot DBNull.Value Then
                Return CType(SelectedItemAsDataRow(column), T)
            End If

            Dim SelectedItemAsDataRowView As DataRowView = TryCast(cmb.SelectedItem, DataRowView)
            If SelectedItemAsDataRowView IsNot Nothing AndAlso SelectedItemAsDataRowView IsNot DBNull.Value Then
                Return CType(SelectedItemAsDataRowView(column), T)
            End If
        Catch
        End Try
        Return ifnot
    End Function
#Enable Warning BC42105 ' As funções não retornam todos os caminhos do código

    <System.Runtime.CompilerServices.Extension()>
    Sub TrySetAutoDropDownWidthAccurate(cmb As ComboBox, Optional extraWidth As Integer = 0)
        ' Works only for DataTable or DataView sources. A DataView is copied with ToTable, which
        ' keeps only its visible rows, in view order. Any other source leaves DropDownWidth
        ' unchanged.
        Dim dt = TryCast(cmb.DataSource, DataTable)
        If dt Is Nothing Then
            Dim dv = TryCast(cmb.DataSource, DataView)
            If Not dv Is Nothing Then
                dt = dv.ToTable()
            End If
        End If
        If dt Is Nothing Then
            ' Cannot set AutoWidth
            Return
        End If
        TrySetAutoDropDownWidthAccurateCommon(cmb, dt, extraWidth)
    End Sub

    Private Sub TrySetAutoDropDownWidthAccurateCommon(cmb As ComboBox, dt As DataTable, Optional extraWidth As Integer = 0)
        ' Width is the widest trimmed display text, plus extraWidth, plus 20 when the list
        ' scrolls. It is capped at 1000 and never set below the combo's own width. Example: widest
        ' 180, extraWidth 10, 12 rows with MaxDropDownItems 8 and a combo 150 wide gives 210.
        Dim maxWidth As Integer = 0
        For Each dr As DataRow In dt.Rows

            ' DisplayMember must name a column of dt, otherwise the row lookup throws.
            Dim m = Windows.Forms.TextRenderer.MeasureText(dr(cmb.DisplayMember).ToString.Trim(), cmb.Font)
            If m.Width > maxWidth Then
                maxWidth = m.Width
                ' Past 1000 the cap applies anyway, so the remaining rows are not measured.
                If maxWidth > 1000 Then Exit For
            End If
        Next

        maxWidth += extraWidth
        If dt.Rows.Count > cmb.MaxDropDownItems Then
            maxWidth += 20 'Scroller bar
        End If

        If maxWidth > 1000 Then
            maxWidth = 1000
        End If

        If maxWidth <= cmb.Width Then
            cmb.DropDownWidth = cmb.Width
        Else
            cmb.DropDownWidth = maxWidth
        End If
    End Sub
    ''' <summary>
    ''' Move linhas de um grupo para um sitio da escolha , selecionando-a com pagging
    ''' </summary>
    ''' <param name="DGV">Datagridview</param>
    ''' <param name="Origem">LineIndex to move</param>
    ''' <param name="Destino">LineIndex destiny</param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()>
    Sub MoveRowAndSelectWithPagging(DGV As DataGridView, Origem As Integer, Destino As Integer)

        DGV.MoveRowAndSelect(Origem, Destino)
        DGV.CurrentPage = 1

    End Sub

    ''' <summary>
    ''' Walks the whole control tree and sizes each grid's page to the grid's current height. Call
    ''' it again after a resize.
    ''' </summary>
    Public Sub ResizeGridsInsideMe(ByVal control As Control)
        Call FindGridsAndAdjustPagingInside(control)
    End Sub
    Private Sub FindGridsAndAdjustPagingInside(ByVal container As Control)

        For Each c As Control In container.Controls

            If c.HasChildren() Then
                FindGridsAndAdjustPagingInside(c)
            End If

            If TypeOf (c) Is DataGridView Then
                Call AdjustGridPaging(CType(c, DataGridView))
            End If
        Next

    End Sub
    Private Sub AdjustGridPaging(ByVal grid As DataGridView)
        'Calculate the page size
        Dim cell1 As Double = grid.Height
        ' 21 pixels are reserved on top of the column header height, and each row is taken as 22
        ' pixels high. Example: height 300 with a 23-pixel header gives (300 − 44) / 22 = 11.6,
        ' floored to 11 rows per page.
        Dim cell2 As Double = grid.ColumnHeadersHeight + 21
        Dim rowHeight As Double = 22
        Dim res As Double = ((cell1 - cell2) / rowHeight)

        'gets hipotetical height of the grid as if we already had all the rows
        Dim bestPageSize As Integer = System.Math.Floor(res)
        grid.ItemsPerPage = bestPageSize
    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Function SkipCellClick(dg As DataGridView, e As DataGridViewCellEventArgs) As Boolean
        ' Or evaluates every test. With zero rows the valid range is 0 to −1, so any RowIndex is
        ' skipped, including −1 for header clicks.
        Return Not e.RowIndex.IsBetween(0, dg.Rows.Count - 1) Or 'SE A LINHA CLICADA NÃO FOR UMA LINHA VÀLIDA
            dg.CurrentRow Is Nothing Or ' OU A LINHA CLICADA É NULA
            dg.Rows.Count = 0 ' OU SE NÃO TEM LINHAS
    End Function


    <System.Runtime.CompilerServices.Extension()>
    Public Function IsIn(Of T)(val As T, ParamArray values() As T) As Boolean
        ' True when val equals any of values. With no values it returns False.
        Return values.Contains(val)
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function IsBetween(int As Integer, min As Integer, max As Integer) As Boolean
        ' Both bounds are inclusive.
        Return int >= min AndAlso int <= max
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function IsBetween(int As Double, min As Double, max As Double) As Boolean
        Return int >= min AndAlso int <= max
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function Contains(Of T)(list As IEnumerable(Of T), ParamArray values() As T) As Boolean
        ' True when list shares at least one item with values.
        Return list.Intersect(values).Count > 0
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function ContainsAll(Of T)(list As IEnumerable(Of T), ParamArray values() As T) As Boolean
        ' Intersect returns distinct items, so repeated values never match. For example, {1,
        ' 2}.ContainsAll(1, 1) is False, because one distinct match is compared against two
        ' values.
        Return list.Intersect(values).Count = values.Count
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function GetFirstRow(dt As DataTable) As DataRow
        ' An empty table gives a new detached row holding the columns' default values, and that
        ' row is not added to dt.
        Return If(dt.Rows.Count > 0, dt.Rows(0), dt.NewRow)
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ExportToNewByteArrayExcel(dt As DataTable) As Byte()
        ' A null table returns Nothing rather than a workbook.
        If dt Is Nothing Then Return Nothing

        Dim xls As New ManageExcel.PretyXLS
        xls.CreatSingleShet("Shet1")

        ' create header
        Dim header As New List(Of ManageExcel.PretyXLS.Cell)
        For Each column As DataColumn In dt.Columns
            ' Writes one header row of column names, then one row per DataRow, in table order.
            header.Add(New ManageExcel.PretyXLS.Cell(column.ColumnName, 1, 64S, NPOI.SS.UserModel.HorizontalAlignment.Center))
        Next
        xls.AddRow(header.ToArray, 12, 0)

        ' iterate body        
        For Each row As DataRow In dt.Rows
            Dim bodyRow As New List(Of ManageExcel.PretyXLS.Cell)
            For Each column As DataColumn In dt.Columns
                bodyRow.Add(New ManageExcel.PretyXLS.Cell(row.Try(column.ColumnName), 1, 64S, NPOI.SS.UserModel.HorizontalAlignment.Left))
            Next
            xls.AddRow(bodyRow.ToArray(), 12, 0)
        Next

        Return xls.AsByteArray
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ExportToNewByteArrayExcel2007(dt As DataTable) As Byte()
        Dim xls As New ManageExcel.PretyXLS2007
        xls.CreatSingleShet("Shet1")
        ' create header
        Dim header As New List(Of ManageExcel.PretyXLS2007.Cell)
        Dim columns As New List(Of String)
        For Each column As DataColumn In dt.Columns
            header.Add(New ManageExcel.PretyXLS2007.Cell(column.ColumnName, 1, 64S, NPOI.SS.UserModel.HorizontalAlignment.Center))
            columns.Add(column.ColumnName)
        Next
        xls.AddRow(header.ToArray, 12, 0)

        ' iterate body        
        For Each row As DataRow In dt.Rows
            Dim bodyRow As New List(Of ManageExcel.PretyXLS2007.Cell)
            ' Body cells follow the cached column names, so each value sits under its header.
            For Each column As String In columns
                bodyRow.Add(New ManageExcel.PretyXLS2007.Cell(row.Try(column), 1, 64S, NPOI.SS.UserModel.HorizontalAlignment.Left))
            Next
            xls.AddRow(bodyRow.ToArray(), 12, 0)
        Next

        Return xls.AsByteArray
    End Function

    ''' <summary>
    ''' Finaliza os controlos contidos num controlo
    ''' </summary>
    ''' <param name="control"></param>
    ''' <remarks></remarks>
#Disable Warning BC42105 ' As funções não retornam todos os caminhos do código
    <System.Runtime.CompilerServices.Extension()>
    Public Sub DisposeChildren(ByRef control As Control)

        Try

            ' Depth-first: grandchildren are disposed before their parent.
            For Each c As Control In control.Controls
                Dim _tabctrl = TryCast(c, TabControl)
                '' Existencia de selected item nas tabcontrol causam erro ao impirmir em pdf nos newICE.
                If (_tabctrl IsNot Nothing) Then
                    _tabctrl.SelectedIndex = -1
                End If


                If c.HasChildren Then DisposeChildren(c)

                ' A failure on one control is ignored so that the remaining controls are still
                ' disposed.
                Try
                    c.UnregisterClientAction()
                    c.Dispose()
                    c = Nothing
                Catch ex As Exception
                End Try

            Next

            ' Clearing afterwards drops the disposed controls from the container.
            control.Controls.Clear()
            control.Update()

        Catch
        End Try

    End Sub
#Enable Warning BC42105 ' As funções não retornam todos os caminhos do código

#Region "TimeSpam Extension"
    ''' <summary>
    ''' Padding à esquerda nas horas e minutos.
    ''' </summary>
    ''' <param name="time"></param>
    ''' <returns>Formato hh:mm</returns>
    Public Function ToShortTimeStringZeroPadded(ByRef time As DateTime) As String
        ' 24-hour hh:mm with seconds dropped, so 9:05:30 PM gives "21:05".
        Dim hora As String = time.Hour.ToString.PadLeft(2, "0"c)
        Dim minuto As String = time.Minute.ToString.PadLeft(2, "0"c)

        Return hora & ":" & minuto
    End Function
#End Region
    ''' <summary>
    ''' Get Same week day from next week;
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <param name="weekDay">System.DayOfWeek</param>
    ''' <returns>DateTime</returns>
    ''' <remarks>Usefull in datadebridge.</remarks>
    Public Function GetOfNextWeek(value As DateTime, weekDay As System.DayOfWeek) As DateTime
        ' On a matching weekday the search starts one day later.
        If value.DayOfWeek = weekDay Then
            Return value.AddDays(1).GetNext(weekDay)
        Else
            Return value.GetNext(weekDay)
        End If
    End Function

    ''' <summary>
    ''' Converte ARGB em color.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns>COR!</returns>
    ''' <remarks></remarks>
    Public Function FromARGB(value As Integer) As Color
        ' The Integer is packed ARGB with alpha in the top byte, so &HFF00FF00 is opaque green.
        Return System.Drawing.Color.FromArgb(value)
    End Function

    ''' <summary>
    ''' Retorna Data Hora dd/mm/YYYY hh:mm:ss
    ''' </summary>
    ''' <param name="data"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()>
    Public Function To_ddmmyyyyhhmmss(data As Date?) As String
        ' Nothing gives an empty string.
        If data Is Nothing OrElse Not data.HasValue Then
            Return ""
        Else
            Dim dataVal As DateTime
            DateTime.TryParse(data.Value, dataVal)
            Return dataVal.To_ddmmyyyyhhmmss()
        End If
    End Function

End Module
