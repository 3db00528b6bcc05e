Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

''' <summary>
''' A deduction of a staff member's pay (TabFiscal's deductions): the deduction, value or percentage, beneficiary number,
''' end date and notes; a new one offers only the deductions the record does not have yet. The row goes back through
''' DescontosGuardados and is saved with the record.
''' </summary>
Public Class JDescontoVencimento
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised once per accepted Gravar with a new DTOPessoalDescontos built from the form. The flag
    ''' is _EditarAntesdeGuardado, passed back unchanged.
    ''' </summary>
    Public Event DescontosGuardados(Desconto As DTOPessoalDescontos, EditadoAntesGuardado As Boolean)

    ''' <summary>
    ''' Becomes FK_Pessoal of the returned row.
    ''' </summary>
    Public IDFuncionario As Integer
    ''' <summary>
    ''' True for a new row. PopulateForm then leaves out the deductions in _ListaDescontos, and
    ''' Gravar gives the returned row PK 0.
    ''' </summary>
    Public Novo As Boolean
    ''' <summary>
    ''' The row being edited. PopulateForm reads it when Novo is False, and Gravar keeps its PK.
    ''' </summary>
    Public Descontos As DTOPessoalDescontos
    ''' <summary>
    ''' FK_Desconto values the record already has. They are filtered out of the list only when Novo
    ''' is True.
    ''' </summary>
    Public _ListaDescontos As New List(Of Integer)
    Public _EditarAntesdeGuardado As Boolean

    ''' <summary>
    ''' PopulateForm fills this from a table: ID is the value, and "(abbreviation) name" is the
    ''' text.
    ''' </summary>
    Friend WithEvents cmbDesconto As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(130, 8), .Width = 280}
    Friend WithEvents cmbTipoValor As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(130, 36), .Width = 120}
    Friend WithEvents txtValor As New TextBoxComVirgula With {.Location = New System.Drawing.Point(260, 36), .Width = 150}
    Friend WithEvents txtNumBeneficiario As New TextBox With {.Location = New System.Drawing.Point(130, 64), .Width = 280}
    Friend WithEvents txtDataLimite As New TextBox With {.Location = New System.Drawing.Point(130, 92), .Width = 120}
    Friend WithEvents txtObservacoes As New TextBox With {.Location = New System.Drawing.Point(130, 120), .Width = 280}
    Friend WithEvents btGravar As New Button With {.Text = "Gravar", .Location = New System.Drawing.Point(335, 150)}

    ''' <summary>
    ''' Every deduction the service returned. Gravar looks the chosen one up here to get its type,
    ''' abbreviation and name.
    ''' </summary>
    Private _Lista As New List(Of DTOVencimentoDesconto)

    Public Sub New()
        Text = "Desconto"
        ClientSize = New System.Drawing.Size(420, 182)
        Dim y = 11
        ' Labels start at y 11 and step by 28, three pixels below their controls at 8, 36, 64, 92
        ' and 120.
        For Each t In {"Desconto", "Valor / Percentagem", "N.º de beneficiário", "Data limite", "Observações"}
            Controls.Add(New Label With {.Text = t, .AutoSize = True, .Location = New System.Drawing.Point(8, y)})
            y += 28
        Next
        Controls.AddRange(New System.Windows.Forms.Control() {cmbDesconto, cmbTipoValor, txtValor, txtNumBeneficiario, txtDataLimite, txtObservacoes, btGravar})
    End Sub

    Public Sub PopulateForm()
        ' Call this after Novo, Descontos and _ListaDescontos are set, because the filter and the
        ' edit branch read them.
        _Lista = New UtilVencimentosService().DaListaTodosDescontos(UserHelper.EscolaMultiMoeda)
        Dim t As New DataTable
        t.Columns.Add("ID", GetType(Integer))
        t.Columns.Add("Descricao", GetType(String))
        For Each d In _Lista
            ' When editing, this filter is skipped, so the row's own deduction stays in the list
            ' and can be selected below.
            If Novo AndAlso _ListaDescontos.Contains(d.FK_Desconto) Then Continue For
            t.Rows.Add(d.FK_Desconto, "(" & d.Abreviatura_Desconto & ") " & d.Nome_Desconto)
        Next
        cmbDesconto.DataSource = t.DefaultView
        cmbDesconto.DisplayMember = "Descricao"
        cmbDesconto.ValueMember = "ID"
        Dim tv As New DataTable
        tv.Columns.Add("ID", GetType(String))
        tv.Columns.Add("Descricao", GetType(String))
        tv.Rows.Add("V", "Valor")
        tv.Rows.Add("P", "Percentagem")
        cmbTipoValor.DataSource = tv.DefaultView
        cmbTipoValor.DisplayMember = "Descricao"
        cmbTipoValor.ValueMember = "ID"
        If Descontos IsNot Nothing AndAlso Not Novo Then
            cmbDesconto.SelectedValue = Descontos.FK_Desconto
            cmbDesconto.Enabled = False
            ' Any type other than "P" is shown as Valor.
            cmbTipoValor.SelectedValue = If(Descontos.Tipo_ValorPercentagem = "P", "P", "V")
            txtValor.Text = CStr(Descontos.Valor_Percentagem)
            txtNumBeneficiario.Text = Descontos.NumBeneficiario
            txtDataLimite.Text = Descontos.Data_Limite
            txtObservacoes.Text = Descontos._ObservacoesDesconto
        Else
            ' For a new row nothing is chosen, so Gravar keeps asking for a deduction until one is
            ' picked. The type defaults to Valor.
            cmbDesconto.SelectedItem = Nothing
            cmbTipoValor.SelectedValue = "V"
        End If
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        ' The checks run in order. The first failure shows its message and leaves the form open
        ' with nothing raised.
        If cmbDesconto.SelectedValue Is Nothing Then
            Utils.MostraMessageBox("Desconto", "Escolha o desconto.")
            Exit Sub
        End If
        ' A blank value is allowed and is saved as 0. Non-blank text that is not numeric is
        ' refused.
        If Trim(txtValor.Text) <> "" AndAlso Not IsNumeric(txtValor.Text) Then
            Utils.MostraMessageBox("Desconto", "Valor inválido.")
            Exit Sub
        End If
        ' The date is checked only when the box is filled in.
        If Trim(txtDataLimite.Text) <> "" AndAlso Not Utils.ValidaDatasCaixas("Data limite", txtDataLimite, True) Then Exit Sub
        ' The selected ID was taken from _Lista, so First finds it even when the list shown was
        ' filtered.
        Dim d = _Lista.First(Function(x) x.FK_Desconto = CInt(cmbDesconto.SelectedValue))
        ' PK 0 marks a new row, while an edit keeps the PK of Descontos. The beneficiary number
        ' and date are trimmed; the notes are kept as typed.
        Dim novoDesconto As New DTOPessoalDescontos With {
            .PK_PessoalDesconto = If(Descontos Is Nothing OrElse Novo, 0, Descontos.PK_PessoalDesconto), .FK_Pessoal = IDFuncionario,
            .FK_Desconto = d.FK_Desconto, .Tipo_Desconto = CStr(d.Tipo_Desconto), .AbreviaturaDesconto = d.Abreviatura_Desconto,
            .DescricaoDesconto = d.Nome_Desconto, .NumBeneficiario = Trim(txtNumBeneficiario.Text), .Tipo_ValorPercentagem = CStr(cmbTipoValor.SelectedValue),
            .Valor_Percentagem = If(IsNumeric(txtValor.Text), CDbl(txtValor.Text), 0), .Data_Limite = Trim(txtDataLimite.Text),
            ._ObservacoesDesconto = txtObservacoes.Text}
        ' Close comes before the event, so handlers run with the form already closed.
        Close()
        RaiseEvent DescontosGuardados(novoDesconto, _EditarAntesdeGuardado)
    End Sub

End Class
