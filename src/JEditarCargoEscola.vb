' An edit form for one school position record that maps the school's own description to an
' exportable position code. PopulateForm takes the record, fills the combo and text box, and keeps
' the record in _DtoCargo. The save handler validates the description, writes the text and the
' chosen code back into that same record, saves it through the service, closes the form and raises
' GravouCargo. PopulateForm must run before saving, because the save handler reads _DtoCargo.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices

Partial Public Class JEditarCargoEscola
    Inherits FormWithAnoLectivo

#Region "EVENTS"

    ''' <summary>
    ''' The first argument is whether the record's key is zero, checked after the save call returns.
    ''' </summary>
    Public Event GravouCargo(ByVal NovoRegisto As Boolean, ByVal Dto As InovarServices.DALDTOs.DTOCargosDocente)

#End Region

#Region "Private"

    Private sCargo As New CargosService
    Private dirtyWarning As New WarningOnDirty
    Private _DtoCargo As DALDTOs.DTOCargosDocente

#End Region

#Region "Populate Form"

    Private Sub PreencheComboCargos()

        Dim dtCargos As New DataTable
        dtCargos.Columns.Add("ID", GetType(String))
        dtCargos.Columns.Add("Descricao", GetType(String))
        dtCargos.AcceptChanges()

        dtCargos.Rows.Add("0", "Não exportar")
        dtCargos.AcceptChanges()

        ' The year is the first four characters of the school-year text, so "2023/2024" gives
        ' 2023.
        Dim ListaCargos As List(Of DALDTOs.DTOCargosDocente) = sCargo.GetListaCargosSituacaoDocenteParaEquivalencia(CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4)))

        For Each dto In (From P In ListaCargos Order By P.CargoSituacao)
            ' A code "12" with position "Director" shows as "(12) Director". The save handler
            ' strips this prefix off again.
            Dim DescricaoCompleta As String = "(" & dto.CodCargo & ") " & dto.CargoSituacao
            dtCargos.Rows.Add(dto.CodCargo, DescricaoCompleta)
        Next

        Me.CmbCargo.DataSource = dtCargos.DefaultView
        Me.CmbCargo.DisplayMember = "Descricao"
        Me.CmbCargo.ValueMember = "ID"

        ' Nothing is selected until PopulateForm sets SelectedValue from the record.
        Me.CmbCargo.SelectedItem = Nothing

    End Sub

    Public Sub PopulateForm(ByVal DtoCargo As InovarServices.DALDTOs.DTOCargosDocente)

        Me.Cursor = Cursors.WaitCursor

        ' Warnings are off while the fields are filled by code, so loading does not count as a
        ' user edit. They are turned back on below.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _DtoCargo = DtoCargo

        PreencheComboCargos()

        txtDescricao.Text = DtoCargo._DescricaoEscola
        Me.CmbCargo.SelectedValue = DtoCargo.CodCargo

        ' For records that were not entered manually, the code cannot be changed.
        If _DtoCargo._RegistoManual = False Then
            CmbCargo.Enabled = False
        End If

        dirtyWarning.SetWarningsToEnableTo(True)

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Botoes"

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        If Trim(txtDescricao.Text) = "" Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou a descrição do cargo.")
            Exit Sub
        End If

        ' This duplicate check runs for new and existing records alike, passing the record's key
        ' with the typed text.
        If sCargo.CheckJaExisteCargo(_DtoCargo.PKCargoSitucaoPD, txtDescricao.Text) = True Then
            Utils.MostraMessageBox("Validação de Campos", "Já existe este cargo.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' A description may be renamed only on saved records (key above zero) that no teacher
        ' holds yet.
        If _DtoCargo.PKCargoSitucaoPD > 0 AndAlso Not _DtoCargo._DescricaoEscola = txtDescricao.Text Then

            Dim ListaProfsExistemCargo As List(Of String) = sCargo.CheckJaExisteCargoAssociado(_DtoCargo.PKCargoSitucaoPD)

            If ListaProfsExistemCargo.Count > 0 Then
                Utils.OpenPopupErrosProgressBar("Não é possivel alterar a descrição do cargo porque existem docentes com o mesmo:" & vbNewLine & vbNewLine & String.Join(vbNewLine, ListaProfsExistemCargo), "DOCENTES COM O CARGO ASSOCIADO")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        End If

        Dim CodigoAExportar As String = "0"
        Dim DescricaoCargo As String = "Não exportar"

        ' With no selection, a non-manual position keeps its stored code and description; otherwise
        ' the code "0" and "Não exportar" are saved, the same values as the list's first row.
        If Not Me.CmbCargo.SelectedItem Is Nothing Then
            CodigoAExportar = Me.CmbCargo.SelectedValue
            ' "(12) Director" with the value "12" becomes "Director".
            DescricaoCargo = Replace(CmbCargo.GetItemText(Me.CmbCargo.SelectedItem), "(" & CodigoAExportar & ") ", "")
        ElseIf _DtoCargo._RegistoManual = False Then
            CodigoAExportar = _DtoCargo.CodCargo
            DescricaoCargo = _DtoCargo.CargoSituacao
        End If

        _DtoCargo._DescricaoEscola = txtDescricao.Text
        _DtoCargo.CodCargo = CodigoAExportar
        _DtoCargo.CargoSituacao = DescricaoCargo
        sCargo.SaveCargoSituacaoDocente(_DtoCargo, UserHelper.LogUtilizadorIP)

        Me.Close()
        Me.Dispose()

        ' Handlers run after the form is already closed and disposed.
        RaiseEvent GravouCargo(_DtoCargo.PKCargoSitucaoPD = 0, _DtoCargo)

        Me.Cursor = Cursors.Default

    End Sub

#End Region

#Region "Form Events"

    Private Sub JEditarCargoEscola_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The dirty-state warning is tied to the save button and watches every control on the
        ' form.
        dirtyWarning.SetWarningControl(Me.CmdGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(New Control() {Me})

    End Sub

#End Region

End Class
