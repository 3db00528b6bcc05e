' Shows one observed-lesson evaluation record as read-only. PopulateForm keeps the record and the
' caller's values in fields and fills both index combos from the same table-service list. It then
' copies the record into the controls, loads the attachment from the image service if it has not
' been fetched yet, and finally disables every input.
Imports System.ComponentModel
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports InovarServices

Public Class JAulasObservadasIgefe
    Inherits FormBase

    ''' <summary>
    ''' The record being shown. If PopulateForm receives Nothing, this stays Nothing and the
    ''' controls keep their blank state.
    ''' </summary>
    Dim _Aval As DTOPessoalAvalDesempAulasObs = Nothing
    Dim _EditadoAntesGravado As Boolean = False
    Dim _FKPessoal As Integer = 0
    Public _EditadoAntesGuardado As Boolean = False
    Dim sImagens As New ImagensService()
    Dim sTab As New TabelasGeraisService

    Public Event AulaAdicionada(ByVal Aval As DTOPessoalAvalDesempAulasObs,
                    ByVal Editado As Boolean)

    Private Sub CarregaComboIndice()
        Dim dt As New DataTable()
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()
        ' Each tuple gives the ID (Item1) and a label built as Item2 followed by Item3 in
        ' parentheses.
        For Each d In sTab.GetIndicesEscalao_AvalDesemp(0)
            dt.Rows.Add(New String() {d.Item1, d.Item2 & " (" & d.Item3 & ")"})
        Next
        dt.AcceptChanges()
        cmbIndice.DataSource = dt.DefaultView
        cmbIndice.DisplayMember = "Descricao"
        cmbIndice.ValueMember = "ID"
        ' Clears the selection so nothing is shown until PopulateForm assigns SelectedValue.
        cmbIndice.SelectedItem = Nothing
    End Sub

    Private Sub CarregaComboMobiliza()
        Dim dt As New DataTable()
        dt.Columns.Add("ID", GetType(String))
        dt.Columns.Add("Descricao", GetType(String))
                dt.AcceptChanges()
        dt.Rows.Add(New String() {"0", "--"})
        For Each d In sTab.GetIndicesEscalao_AvalDesemp(0)
            dt.Rows.Add(New String() {d.Item1, d.Item2 & " (" & d.Item3 & ")"})
        Next

        dt.AcceptChanges()
        cmbMobiliza.DataSource = dt.DefaultView
        cmbMobiliza.DisplayMember = "Descricao"
        cmbMobiliza.ValueMember = "ID"
        cmbMobiliza.SelectedItem = Nothing
    End Sub

    Public Sub PopulateForm(ByVal Aval As DTOPessoalAvalDesempAulasObs,
                            ByVal EditadoAntesGravado As Boolean, ByVal FKPessoal As Integer)
        Me.Cursor = Cursors.WaitCursor
        _Aval = Aval
        _EditadoAntesGravado = EditadoAntesGravado
        _FKPessoal = FKPessoal
        CarregaComboIndice()
        Call CarregaComboMobiliza()

        If (_Aval IsNot Nothing) Then
            chkDispensado.Checked = _Aval._DispensadoObservacao
            txtObservacoes.Text = _Aval._OutrasObservacoes
            cmbIndice.SelectedValue = _Aval._EscalaoObservacao
            dtpData.Value = _Aval._DataObservacao
            cmbMobiliza.SelectedValue = CStr(_Aval._MobilizaEscalaoObservacao)

            ' A negative attachment key means the attachment is not loaded yet. The fetch runs
            ' only for a saved record (key above 0), and the service fills the passed attachment
            ' object.
            If _Aval._AnexoAulas._PKAnexo < 0 AndAlso _Aval._PKPessoalAulaOBS > 0 Then
                sImagens.GetAnexoPessoalAvaliacaoDesempAulasOBS(_Aval._PKPessoalAulaOBS, _Aval._AnexoAulas)
            End If
                txtAnexo.Text = _Aval._AnexoAulas._NomeFicheiro

        End If

        ' Inputs are disabled after the values are assigned, so the form only displays the record.
        chkDispensado.Enabled = False
        txtObservacoes.Enabled = False
        cmbIndice.Enabled = False
        dtpData.Enabled = False
        cmbMobiliza.Enabled = False
        txtAnexo.ReadOnly = True

        If _Aval IsNot Nothing Then
            If _Aval._AnexoAulas._PKAnexo < 0 AndAlso _Aval._PKPessoalAulaOBS > 0 Then
                sImagens.GetAnexoPessoalAvaliacaoDesempAulasOBS(_Aval._PKPessoalAulaOBS, _Aval._AnexoAulas)
            End If
            txtAnexo.Text = _Aval._AnexoAulas._NomeFicheiro
        End If

        Me.Cursor = Cursors.Default
    End Sub

End Class
