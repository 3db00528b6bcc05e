' Shows one staff performance-evaluation record in a read-only form. PopulateForm stores the
' record and its flags, then fills three lookup combos (school years, evaluation types, index
' levels) from generated values and InovarServices lookups. If a record is given, it selects the
' matching combo entries and fills the text and date fields. It then disables every input, so the
' form only displays data.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.Drawing.Imaging
Imports SubSonic.utilities
Imports SubSonic
Imports System.Data
Imports InovarMais.Core.Web
Imports InovarServices


Public Class JAvalDesempenhoIgefe
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Record being displayed; when Nothing, PopulateForm leaves every field unselected or empty.
    ''' </summary>
    Private _Aval As InovarServices.DALDTOs.DTOPessoalAvalDesempenho = Nothing
    Private _EditadoAntesGravado As Boolean = False
    Private _FKPessoal As Integer = 0
    Public _EditadoAntesGuardado As Boolean = False


    Public Event AvaliacaoAdicionada(ByVal Aval As InovarServices.DALDTOs.DTOPessoalAvalDesempenho, ByVal Editado As Boolean)

    Dim sImagens As New InovarServices.Pessoal.ImagensService
    Dim sPessoal As New InovarServices.Pessoal.PessoalServiceNew
    Dim sTab As New InovarServices.Pessoal.TabelasGeraisService

    ''' <summary>
    ''' Builds the school-year list in descending order, from UserHelper.AnoCivilPrograma down to
    ''' 1970, keyed by the four-digit starting year as a string.
    ''' </summary>
    Private Sub CarregaComboAnos()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        For i = UserHelper.AnoCivilPrograma To 1970 Step -1
            Dim anoLectivo As String = ""
            Dim incremento As Integer = 0

            ' Takes the year's last two digits plus one, e.g. 2023 gives "23"+1 = 24, shown as
            ' "2023/24"; 2005 gives 6, padded to "2005/06"; 1999 gives 100, written as "00", so
            ' "1999/00".
            incremento = CInt(Mid(i, 3, 2)) + 1
            anoLectivo = i & "/" & If(incremento < 10, "0", "") & If(incremento > 99, "00", CStr(incremento))

            dt.Rows.Add(CStr(i), anoLectivo)
            dt.AcceptChanges()
        Next

        Me.CmbAnoLectivo.DataSource = dt.DefaultView

        Me.CmbAnoLectivo.DisplayMember = "Descricao"
        Me.CmbAnoLectivo.ValueMember = "ID"

        ' Clears the selection so the combo starts empty instead of on the first year.
        Me.CmbAnoLectivo.SelectedItem = Nothing
    End Sub

    Private Sub CarregaComboAvaliacao()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        ' Each tuple is (code, description); the code becomes the value that PopulateForm matches
        ' against the record's evaluation code.
        Dim lstTiposAvaliacao As System.Collections.Generic.List(Of System.Tuple(Of String, String)) =
            New InovarServices.Pessoal.TabelasGeraisService().GetTiposAvaliacaoDesempenho
        For Each item As System.Tuple(Of String, String) In lstTiposAvaliacao
            dt.Rows.Add(item.Item1, item.Item2)
            dt.AcceptChanges()
        Next

        Me.cmbAvaliacao.DataSource = dt.DefaultView

        Me.cmbAvaliacao.DisplayMember = "Descricao"
        Me.cmbAvaliacao.ValueMember = "ID"

        Me.cmbAvaliacao.SelectedItem = Nothing
    End Sub

    Private Sub CarregaComboIndice()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        ' Carrega Combo Índice

        For Each indice As System.Tuple(Of String, String, String) In sTab.GetIndicesEscalao_AvalDesemp(0)
            ' Display text combines the second and third tuple items, e.g. "X (Y)"; the first item
            ' is the value PopulateForm selects by.
            dt.Rows.Add(indice.Item1, indice.Item2 + " (" + indice.Item3 + ")")
        Next
        dt.AcceptChanges()

        Me.cmbIndice.DataSource = dt.DefaultView

        Me.cmbIndice.DisplayMember = "Descricao"
        Me.cmbIndice.ValueMember = "ID"

        Me.cmbIndice.SelectedItem = Nothing
    End Sub

    Public Sub PopulateForm(Aval As InovarServices.DALDTOs.DTOPessoalAvalDesempenho, EditadoAntesGravado As Boolean, FKPessoal As Integer)


        Me.Cursor = Cursors.WaitCursor

        _Aval = Aval
        _EditadoAntesGravado = EditadoAntesGravado
        _FKPessoal = FKPessoal

        ' The combos must be filled before the SelectedValue assignments below, which only find a
        ' match among rows that are already bound.
        CarregaComboAnos()
        CarregaComboIndice()
        CarregaComboAvaliacao()
        TxtAvalQuantitiva.Validator = Utils.PositiveAndNegativeDecimal_V2()

        If _Aval IsNot Nothing Then
            Me.CmbAnoLectivo.SelectedValue = _Aval._AnoLetivo
            Me.cmbAvaliacao.SelectedValue = _Aval._CodAvaliacao
            TxtAvalQuantitiva.Text = CStr(_Aval._AvaliacaoQuantitativa)
            Me.cmbIndice.SelectedValue = _Aval._EscalaoAtual
            dtpData.Value = _Aval._DataAvaliacao
        End If

        ' Every field is disabled whether or not a record was supplied.
        Me.CmbAnoLectivo.Enabled = False
        Me.cmbAvaliacao.Enabled = False
        TxtAvalQuantitiva.Enabled = False
        Me.cmbIndice.Enabled = False
        Me.dtpData.Enabled = False

        Me.Cursor = Cursors.Default
    End Sub


End Class
