' Backs part of a staff data-update tab: it opens an attachment dialog for training actions, loads
' the dependants grid, computes a family-allowance bracket, fills postal-code fields and loads the
' combo boxes from service lists. _AnexosCurriculos holds curriculum attachments keyed by
' training-record PK; the dialog reads them and writes them back through AlterouAnexoCurriculo.
' CalculaEscalaoAbono reads the DTOs that CarregaDescendentes stores in each grid row's Tag, so
' the grid must be loaded before a bracket is computed. District, concelho and freguesia combos
' cascade by id through CarregaComboConcelhos and CarregaComboFreguesias.
Imports InovarMais.Utilizadores

Imports InovarDal
Imports InovarDal.EnumTipoOperacaoBD

Imports InovarMais.Core.Web

Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Partial Public Class TabAtualizacaoDados : Inherits UserControlWithAnoLectivo : Implements InovarServices.IConfigureAccess

    Private Sub DGAccoesFormacao_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGAccoesFormacao.CellDoubleClick
        ' RowIndex is -1 for the header row, so double-clicking a header opens nothing; the record
        ' itself is taken from CurrentRow's Tag.
        If e.RowIndex <> -1 Then
            Dim _PessoalAcaoFormacao As InovarServices.DALDTOs.DTOPessoalAccaoFormacao = Me.DGAccoesFormacao.CurrentRow.Tag

            Dim JAnexoAF As New JAnexoAccaoFormacao

            Dim _NomeAnexo As String = ""
            Dim _Anexo As Byte() = Nothing

            Dim _DescricaoAnexo As String = ""
            Dim _AnexoCurriculo As Byte() = Nothing

            ' Only the first training-action attachment is passed to the dialog; a Nothing or
            ' empty list leaves the name "" and the bytes Nothing.
            If _PessoalAcaoFormacao.Anexos_AccaoFormacao IsNot Nothing AndAlso _PessoalAcaoFormacao.Anexos_AccaoFormacao.Count > 0 Then
                _NomeAnexo = _PessoalAcaoFormacao.Anexos_AccaoFormacao.Item(0).Descricao_Ficheiro
                _Anexo = _PessoalAcaoFormacao.Anexos_AccaoFormacao.Item(0).Documento_Anexo
            End If

            ' The curriculum attachment comes from the local dictionary rather than the DTO, so
            ' edits made through an earlier dialog are shown again here.
            If _AnexosCurriculos.ContainsKey(_PessoalAcaoFormacao.PK_RegBioAccaoFormacao) Then
                _DescricaoAnexo = Me._AnexosCurriculos.Item(_PessoalAcaoFormacao.PK_RegBioAccaoFormacao)._DescricaoAnexo
                _AnexoCurriculo = Me._AnexosCurriculos.Item(_PessoalAcaoFormacao.PK_RegBioAccaoFormacao)._Anexo
            End If

            JAnexoAF.PopulateForm(_PessoalAcaoFormacao.PK_RegBioAccaoFormacao, _NomeAnexo, _Anexo, _DescricaoAnexo, _AnexoCurriculo)

            ' The handler is attached before ShowDialog so that changes the dialog raises are
            ' stored in _AnexosCurriculos; each double-click builds a fresh dialog instance.
            AddHandler JAnexoAF.AlterouAnexo, AddressOf AlterouAnexoCurriculo

            JAnexoAF.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Updates an existing entry in place or adds a new DTOAnexoFalta with 0 as its first argument;
    ''' the description is stored both as description and as file name.
    ''' </summary>
    Private Sub AlterouAnexoCurriculo(ByVal PKPessoalAcao As Integer, ByVal DescricaoAnexo As String, ByVal Anexo As Byte())
        If _AnexosCurriculos.ContainsKey(PKPessoalAcao) Then
            Me._AnexosCurriculos.Item(PKPessoalAcao)._DescricaoAnexo = DescricaoAnexo
            Me._AnexosCurriculos.Item(PKPessoalAcao)._NomeAnexo = DescricaoAnexo
            Me._AnexosCurriculos.Item(PKPessoalAcao)._Anexo = Anexo
        Else
            Me._AnexosCurriculos.Add(PKPessoalAcao, New InovarServices.DALDTOsPESSOAL.DTOAnexoFalta(0, DescricaoAnexo, DescricaoAnexo, Anexo))
        End If
    End Sub

    Public Sub CarregaDescendentes()

        Dim mListaDescendentes As List(Of InovarServices.DALDTOs.DTOPessoalDescendentes) = Me.ServicoPessoal.DaListaPessoalDescendentes(Me._IdFuncionario)

        ' Clearing first means repeated calls replace the rows instead of appending duplicates.
        Me.DGDescendentes.Clear()

        For Each _Descendente As InovarServices.DALDTOs.DTOPessoalDescendentes In mListaDescendentes
            Me.DGDescendentes.Rows.Add(_Descendente.Data_Nascimento, _Descendente.Idade_Filho, _Descendente.Nome_Descendente, _Descendente.Filho_Deficiente, _Descendente.Abono_Familia, _Descendente.PK_PessoalDescendentes)
            ' CalculaEscalaoAbono reads Abono_Familia from this Tag, so every grid row is expected
            ' to carry its DTO.
            Me.DGDescendentes.LastRow.Tag = _Descendente
        Next

    End Sub

    ''' <summary>
    ''' Divides the gross income by the number of people counted. Example: income 1200 with two
    ''' dependants flagged Abono_Familia and pregnancy unchecked gives 1200 / 3 = 400.00. With no
    ''' dependant flagged and pregnancy unchecked, the applied income stays 0 whatever was typed.
    ''' </summary>
    Private Sub CalculaEscalaoAbono()

        Dim vIsentoAbono As Boolean = False

        ' Starts at 1 so the divisor is never zero.
        Dim n_Dependentes As Integer = 1
        Dim _RendimentoBruto As Double = 0
        Dim _RendimentoAplicado As Double = 0

        ' A blank, "0" or non-numeric income leaves the gross value at 0.
        If Trim(Me.txtRendimento.Text) <> "0" Then

            If IsNumeric(Me.txtRendimento.Text) Then
                _RendimentoBruto = CDbl(Me.txtRendimento.Text)
            End If

        End If

        For Each _Rowso As Gizmox.WebGUI.Forms.DataGridViewRow In Me.DGDescendentes.Rows
            Dim _Descendente As InovarServices.DALDTOs.DTOPessoalDescendentes = _Rowso.Tag
            If _Descendente.Abono_Familia = True Then
                n_Dependentes = n_Dependentes + 1
                vIsentoAbono = True
            End If
        Next

        ' A checked pregnancy box counts as one more dependant and enables the division on its
        ' own.
        If Me.ckbGravidez.Checked = True Then
            vIsentoAbono = True
            n_Dependentes = n_Dependentes + 1
        End If

        If vIsentoAbono = True Then
            _RendimentoAplicado = InovarServices.GLOBAL_.UtilService.Arredonda(_RendimentoBruto / n_Dependentes, 2)
        End If


        ' The Double is converted to text for display before the bracket lookup.
        Me.txtRendimento_Escalao.Text = _RendimentoAplicado
        ' The bracket depends on the civil year active in the session as well as on the applied
        ' income.
        Me.txtEscalao.Text = ServicoSubFamiliar.DaEscalaoAbono(UserHelper.AnoCivilAtivoNaSessao, _RendimentoAplicado)

    End Sub

    ''' <summary>
    ''' Recalculating on Enter and on LostFocus keeps the bracket in step with the typed income.
    ''' </summary>
    Private Sub txtRendimento_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRendimento.EnterKeyDown
        CalculaEscalaoAbono()
    End Sub

    Private Sub txtRendimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRendimento.LostFocus
        CalculaEscalaoAbono()
    End Sub

    Private Sub chkIsentoIRS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsentoIRS.CheckedChanged
        ' The income-type choice is shown only while the IRS exemption is checked.
        Me.cmbTipoRendimentoIRS.Visible = chkIsentoIRS.Checked
    End Sub

#Region " Código Postal "

    Private Sub ckbGravidez_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbGravidez.CheckedChanged
        ' The recalculation is skipped while Me.Inicio is True.
        If Not Me.Inicio Then
            CalculaEscalaoAbono()
        End If
    End Sub

    Private Sub ValidaCP3()
        Dim ListaDados As New List(Of String)

        ' Clearing the locality first means a code with no match leaves it empty rather than
        ' stale.
        Me.TxtCPLocalidade.Text = ""
        ' Valida CP3
        ListaDados = Me.ServicoUtil.ValidaCodigoPostal(Me.TxtCP4.Text, Me.TxtCP3.Text, "")

        If ListaDados.Count <> 0 Then
            Me.TxtCPLocalidade.Text = ListaDados(3)
        End If
    End Sub
    ''' <summary>
    ''' Looks up by CP4 alone, then fills CP3 from position 2 and the locality from position 3 of
    ''' the returned list; both fields are cleared first.
    ''' </summary>
    Private Sub ValidaCP4()
        'Valida o CP4
        Dim ListaDados As New List(Of String)

        Me.TxtCP3.Text = ""
        Me.TxtCPLocalidade.Text = ""
        ListaDados = Me.ServicoUtil.ValidaCodigoPostal(Me.TxtCP4.Text, "", "")
        If ListaDados.Count <> 0 Then
            Me.TxtCP3.Text = ListaDados(2)
            Me.TxtCPLocalidade.Text = ListaDados(3)
        End If
    End Sub

#End Region


    ''' <summary>
    ''' dtID_Desc is an empty ID/Descricao template; each combo gets its own Copy so the data
    ''' sources stay independent tables.
    ''' </summary>
    Private Sub CarregaComboBoxes()
        Dim dtID_Desc As New DataTable
        dtID_Desc.Columns.Add("ID", GetType(Integer))
        dtID_Desc.Columns.Add("Descricao", GetType(String))
        dtID_Desc.AcceptChanges()

        Dim dtEstadosCivis As DataTable
        dtEstadosCivis = dtID_Desc.Copy

        For Each eCivil As InovarServices.DALDTOs.DTOEstadosCivis In ServicoComboBox.DaListaEstadosCivis

            Dim Desc As String = eCivil.Descricao

            ' A non-blank extra description is appended in parentheses, so a description "A" with
            ' extra "B" shows as "A (B)".
            If Trim(eCivil._DescricaoExtra) <> "" Then Desc &= " (" & eCivil._DescricaoExtra & ")"
            dtEstadosCivis.Rows.Add(eCivil.PK_EstadoCivil, Desc)
            dtEstadosCivis.AcceptChanges()

        Next

        Me.CmbEstadoCivil.DataSource = dtEstadosCivis.DefaultView
        Me.CmbEstadoCivil.DisplayMember = "Descricao"
        Me.CmbEstadoCivil.ValueMember = "ID"
        Me.CmbEstadoCivil.SelectedItem = 0

        Dim dtTiposIdentificacao As DataTable = dtID_Desc.Copy
        For Each TipoIdentificacao As InovarServices.DALDTOs.DTOTipoIdentificacao In ServicoComboBox.DaListaTipoIdentificacao
            dtTiposIdentificacao.Rows.Add(TipoIdentificacao.PK_ME_TipoIdentificacao, TipoIdentificacao.Descricao)
            dtTiposIdentificacao.AcceptChanges()
        Next
        Me.CmbTipoIdentificacao.DataSource = dtTiposIdentificacao.DefaultView
        Me.CmbTipoIdentificacao.DisplayMember = "Descricao"
        Me.CmbTipoIdentificacao.ValueMember = "ID"
        Me.CmbTipoIdentificacao.SelectedItem = -1

        Dim DTDistritos As DataTable
        DTDistritos = dtID_Desc.Copy

        Dim ListaDistritos As List(Of InovarServices.DALDTOs.DTODistrito) = Me.ServicoComboBox.DaListaDistritos()
        For Each _Distrito As InovarServices.DALDTOs.DTODistrito In ListaDistritos
            DTDistritos.Rows.Add(_Distrito.PK_Distrito, _Distrito.Distrito)
            DTDistritos.AcceptChanges()
        Next
        Me.CmbDistrito.DataSource = DTDistritos.DefaultView
        Me.CmbDistrito.DisplayMember = "Descricao"
        Me.CmbDistrito.ValueMember = "ID"
        Me.CmbDistrito.SelectedItem = -1

        Dim dtDeclaranteDeficiente As DataTable = dtID_Desc.Copy
        ' Fixed choices: ID 1 is "Sim" and ID 2 is "Não".
        dtDeclaranteDeficiente.Rows.Add(1, "Sim")
        dtDeclaranteDeficiente.Rows.Add(2, "Não")
        dtDeclaranteDeficiente.AcceptChanges()
        Me.CmbDeclaranteDeficiente.DataSource = dtDeclaranteDeficiente.DefaultView
        Me.CmbDeclaranteDeficiente.DisplayMember = "Descricao"
        Me.CmbDeclaranteDeficiente.ValueMember = "ID"
        Me.CmbDeclaranteDeficiente.SelectedItem = -1

        ' This table uses a String ID because the income-type keys returned below are strings.
        Dim dtTipoRendimentoIRS As New DataTable
        dtTipoRendimentoIRS.Columns.Add("ID", GetType(String))
        dtTipoRendimentoIRS.Columns.Add("Descricao", GetType(String))
        dtTipoRendimentoIRS.AcceptChanges()

        ' The income-type list is always requested for the fixed year 2013.
        Dim ListaTiposRendimento As Dictionary(Of String, String) = New InovarServices.Pessoal.IRSService().GetListaTiposRendimentosIRS(2013)
        For Each _Tipo As String In ListaTiposRendimento.Keys
            dtTipoRendimentoIRS.Rows.Add(_Tipo, ListaTiposRendimento(_Tipo))
        Next
        Me.cmbTipoRendimentoIRS.DataSource = dtTipoRendimentoIRS.DefaultView
        Me.cmbTipoRendimentoIRS.DisplayMember = "Descricao"
        Me.cmbTipoRendimentoIRS.ValueMember = "ID"
        Me.cmbTipoRendimentoIRS.SelectedItem = -1

    End Sub

    ''' <summary>
    ''' Rebuilds the concelho list for one district; SelectedIndex -1 leaves nothing chosen after
    ''' the reload.
    ''' </summary>
    Private Sub CarregaComboConcelhos(ByVal IDDistrito As Integer)
        Dim dtConcelho As New DataTable

        dtConcelho.Columns.Add("ID", GetType(Integer))
        dtConcelho.Columns.Add("Descricao", GetType(String))
        dtConcelho.AcceptChanges()

        Dim ListaConcelhos As List(Of InovarServices.DALDTOs.DTOConcelho) = Me.ServicoComboBox.DaListaConcelhos(IDDistrito)
        For Each _Concelho As InovarServices.DALDTOs.DTOConcelho In ListaConcelhos
            dtConcelho.Rows.Add(_Concelho.PK_Concelho, _Concelho.Concelho)
            dtConcelho.AcceptChanges()
        Next

        Me.CmbConcelho.DataSource = dtConcelho.DefaultView
        Me.CmbConcelho.DisplayMember = "Descricao"
        Me.CmbConcelho.ValueMember = "ID"
        Me.CmbConcelho.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Rebuilds the freguesia list for one concelho, again with no selection afterwards.
    ''' </summary>
    Private Sub CarregaComboFreguesias(ByVal IDConcelho As Integer)
        Dim dtFreguesia As New DataTable

        dtFreguesia.Columns.Add("ID", GetType(Integer))
        dtFreguesia.Columns.Add("Descricao", GetType(String))
        dtFreguesia.AcceptChanges()

        Dim ListaFreguesias As List(Of InovarServices.DALDTOs.DTOFreguesia) = Me.ServicoComboBox.DaListaFreguesias(IDConcelho)
        For Each _Freguesia As InovarServices.DALDTOs.DTOFreguesia In ListaFreguesias
            dtFreguesia.Rows.Add(_Freguesia.PK_Freguesia, _Freguesia.Freguesia)
            dtFreguesia.AcceptChanges()
        Next

        Me.CmbFreguesia.DataSource = dtFreguesia.DefaultView
        Me.CmbFreguesia.DisplayMember = "Descricao"
        Me.CmbFreguesia.ValueMember = "ID"
        Me.CmbFreguesia.SelectedIndex = -1

    End Sub

End Class
