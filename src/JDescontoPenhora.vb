Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs

''' <summary>
''' A garnishment of a staff member's pay (a TabFiscal deduction of type 9, opened by double-click): its value or
''' percentage, court process number, end date and notes. The row goes back through DescontosGuardados and is saved with
''' the record; Editar marks a row already in the grid, which is then changed in place.
''' </summary>
Public Class JDescontoPenhora
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' EditadoAntesGuardado carries the Editar flag from PopulateForm, telling the caller to change
    ''' the existing grid row instead of adding a new one.
    ''' </summary>
    Public Event DescontosGuardados(Desconto As DTOPessoalDescontos, EditadoAntesGuardado As Boolean)

    ''' <summary>
    ''' This field is protected so that a subclass's Completa can read the original deduction.
    ''' </summary>
    Protected _Desconto As DTOPessoalDescontos
    Private _IDFuncionario As Integer
    Private _Editar As Boolean

    Friend WithEvents lblDesconto As New Label With {.AutoSize = True, .Location = New System.Drawing.Point(130, 11)}
    Friend WithEvents cmbTipoValor As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(130, 36), .Width = 120}
    Friend WithEvents txtValor As New TextBoxComVirgula With {.Name = "txtValor", .Location = New System.Drawing.Point(260, 36), .Width = 150}
    Friend WithEvents txtNumProcesso As New TextBox With {.Name = "txtNumProcesso", .Location = New System.Drawing.Point(130, 64), .Width = 280}
    Friend WithEvents txtDataLimite As New TextBox With {.Location = New System.Drawing.Point(130, 92), .Width = 120}
    Friend WithEvents txtObservacoes As New TextBox With {.Location = New System.Drawing.Point(130, 120), .Width = 280}
    Friend WithEvents btGravar As New Button With {.Name = "btGravar", .Text = "Gravar", .Location = New System.Drawing.Point(335, 150)}

    Public Sub New()
        Text = "Penhora"
        ClientSize = New System.Drawing.Size(420, 182)
        Dim y = 11
        For Each t In {"Penhora", "Valor / Percentagem", "N.º do processo", "Data limite", "Observações"}
            Controls.Add(New Label With {.Text = t, .AutoSize = True, .Location = New System.Drawing.Point(8, y)})
            y += 28
        Next
        Controls.AddRange(New System.Windows.Forms.Control() {lblDesconto, cmbTipoValor, txtValor, txtNumProcesso, txtDataLimite, txtObservacoes, btGravar})
    End Sub

    Public Sub PopulateForm(IDFuncionario As Integer, Desconto As DTOPessoalDescontos, Editar As Boolean)
        _IDFuncionario = IDFuncionario
        _Desconto = Desconto
        _Editar = Editar
        Dim tv As New DataTable
        tv.Columns.Add("ID", GetType(String))
        tv.Columns.Add("Descricao", GetType(String))
        tv.Rows.Add("V", "Valor")
        tv.Rows.Add("P", "Percentagem")
        cmbTipoValor.DataSource = tv.DefaultView
        cmbTipoValor.DisplayMember = "Descricao"
        cmbTipoValor.ValueMember = "ID"
        lblDesconto.Text = "(" & Desconto.AbreviaturaDesconto & ") " & Desconto.DescricaoDesconto
        ' Any type other than "P" is shown as an amount.
        cmbTipoValor.SelectedValue = If(Desconto.Tipo_ValorPercentagem = "P", "P", "V")
        txtValor.Text = CStr(Desconto.Valor_Percentagem)
        ' The court process number is kept in the NumBeneficiario field.
        txtNumProcesso.Text = Desconto.NumBeneficiario
        ' The end date is kept as text and validated only when saving.
        txtDataLimite.Text = Desconto.Data_Limite
        txtObservacoes.Text = Desconto._ObservacoesDesconto
    End Sub

    ''' <summary>The Angola variant adds the value in the school's other currency; False stops the save.</summary>
    Protected Overridable Function Completa(d As DTOPessoalDescontos) As Boolean
        ' The base form adds nothing and always lets the save go on.
        Return True
    End Function

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' An empty value is allowed and becomes 0 in the DTO.
        If Trim(txtValor.Text) <> "" AndAlso Not IsNumeric(txtValor.Text) Then
            Utils.MostraMessageBox("Penhora", "Valor inválido.")
            Exit Sub
        End If
        ' The end date is checked only when one is typed; if the check fails, nothing is saved.
        If Trim(txtDataLimite.Text) <> "" AndAlso Not Utils.ValidaDatasCaixas("Data limite", txtDataLimite, True) Then Exit Sub
        ' A new DTO is built and _Desconto is not changed. The key, the deduction identity, the
        ' multi-currency fields and the garnishment details are copied over so they survive the
        ' edit.
        Dim d As New DTOPessoalDescontos With {
            .PK_PessoalDesconto = _Desconto.PK_PessoalDesconto, .FK_Pessoal = _IDFuncionario, .FK_Desconto = _Desconto.FK_Desconto,
            .Tipo_Desconto = _Desconto.Tipo_Desconto, .AbreviaturaDesconto = _Desconto.AbreviaturaDesconto, .DescricaoDesconto = _Desconto.DescricaoDesconto,
            .NumBeneficiario = Trim(txtNumProcesso.Text), .Tipo_ValorPercentagem = CStr(cmbTipoValor.SelectedValue),
            .Valor_Percentagem = If(IsNumeric(txtValor.Text), CDbl(txtValor.Text), 0), .Data_Limite = Trim(txtDataLimite.Text),
            ._ObservacoesDesconto = txtObservacoes.Text, ._RecebeMultiMoeda = _Desconto._RecebeMultiMoeda, ._ValorMultiMoeda = _Desconto._ValorMultiMoeda,
            ._DescontoPenhoraDetalhes = _Desconto._DescontoPenhoraDetalhes}
        ' A subclass can fill in more of d here, or return False to keep the window open with
        ' nothing saved.
        If Not Completa(d) Then Exit Sub
        Close()
        ' The event is raised after Close, handing the caller the new DTO.
        RaiseEvent DescontosGuardados(d, _Editar)
    End Sub

End Class
