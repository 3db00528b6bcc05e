Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

''' <summary>
''' A performance evaluation of a staff member (TabCurriculo): school year, grade, mark, date, the step it was in and
''' the step it lets a teacher move to. The editable twin of JAvalDesempenhoIgefe.
''' </summary>
Public Class JAvalDesempenho
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Editado is passed back as it was received, so the caller knows whether to replace an
    ''' existing row or add a new one.
    ''' </summary>
    Public Event AvaliacaoAdicionada(ByVal Aval As DTOPessoalAvalDesempenho, ByVal Editado As Boolean)

    Friend WithEvents CmbAnoLectivo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(130, 8), .Width = 150}
    Friend WithEvents cmbAvaliacao As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(130, 36), .Width = 200}
    Friend WithEvents TxtAvalQuantitiva As New TextBoxComVirgula With {.Location = New System.Drawing.Point(130, 64), .Width = 80}
    Friend WithEvents dtpData As New DateTimePicker With {.Location = New System.Drawing.Point(130, 92), .Width = 150}
    Friend WithEvents cmbIndice As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(130, 120), .Width = 200}
    Friend WithEvents cmbMobiliza As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New System.Drawing.Point(130, 148), .Width = 200}
    Friend WithEvents CmdGravar As New Button With {.Text = "Gravar", .Location = New System.Drawing.Point(255, 180)}

    Private _Aval As DTOPessoalAvalDesempenho
    Private _Editado As Boolean
    Private _Docente As Boolean

    Public Sub New()
        Text = "Avaliação do Desempenho"
        ClientSize = New System.Drawing.Size(340, 212)
        Dim y = 11
        For Each t In {"Ano letivo", "Avaliação", "Classificação", "Data", "Escalão", "Mobiliza escalão"}
            Controls.Add(New Label With {.Text = t, .AutoSize = True, .Location = New System.Drawing.Point(8, y)})
            y += 28
        Next
        Controls.AddRange(New System.Windows.Forms.Control() {CmbAnoLectivo, cmbAvaliacao, TxtAvalQuantitiva, dtpData, cmbIndice, cmbMobiliza, CmdGravar})
    End Sub

    Private Shared Sub Liga(Combo As ComboBox, Tabela As DataTable)
        ' The combo is bound to a DataView of a two-column table: Descricao is shown and ID
        ' becomes SelectedValue.
        Combo.DataSource = Tabela.DefaultView
        Combo.DisplayMember = "Descricao"
        Combo.ValueMember = "ID"
    End Sub

    ''' <summary>
    ''' ID is typed by T so that SelectedValue has the same type as the DTO field it is compared
    ''' with: Integer for years and grades, String for step codes.
    ''' </summary>
    Private Shared Function Tabela(Of T)() As DataTable
        Dim d As New DataTable
        d.Columns.Add("ID", GetType(T))
        d.Columns.Add("Descricao", GetType(String))
        Return d
    End Function

    Public Sub PopulateForm(Aval As DTOPessoalAvalDesempenho, Editado As Boolean, FKPessoal As Integer, Docente As Boolean)
        _Aval = Aval : _Editado = Editado : _Docente = Docente
        Dim anos = Tabela(Of Integer)()
        For Each a In New ComboBoxService().DaListaAnosCivisLectivos()
            ' The value stored is the civil year, while the school year is the text shown.
            anos.Rows.Add(a.AnoCivil, a.AnoLectivo)
        Next
        Liga(CmbAnoLectivo, anos)
        Dim notas = Tabela(Of Integer)()
        ' The list of grades depends on Docente, so teachers and other staff see different grades.
        For Each n In New ComboBoxService().DaListaNotasAvaliacaoDesempenho(0, Docente)
            notas.Rows.Add(n.PK_TabelaAvaliacaoDesempenho, n.Nota_Avaliacao)
        Next
        Liga(cmbAvaliacao, notas)
        Dim escaloes = Tabela(Of String)()
        Dim mobiliza = Tabela(Of String)()
        ' The row with an empty ID stands for "no step to move to" and is shown as "--".
        mobiliza.Rows.Add("", "--")
        For Each t In New TabelasGeraisService().GetIndicesEscalao_AvalDesemp(0)
            ' Both step lists show the same text, Item2 followed by Item3 in brackets, with Item1
            ' as the value.
            escaloes.Rows.Add(t.Item1, t.Item2 & " (" & t.Item3 & ")")
            mobiliza.Rows.Add(t.Item1, t.Item2 & " (" & t.Item3 & ")")
        Next
        Liga(cmbIndice, escaloes)
        Liga(cmbMobiliza, mobiliza)
        ' A new evaluation, with school year 0, starts on the school year active in the session.
        If _Aval._AnoLetivo <> 0 Then CmbAnoLectivo.SelectedValue = _Aval._AnoLetivo Else CmbAnoLectivo.SelectedValue = UserHelper.AnoLetivoAtivoNaSessao
        cmbAvaliacao.SelectedValue = _Aval._CodAvaliacao
        ' A mark of 0 is shown as a blank box.
        TxtAvalQuantitiva.Text = If(_Aval._AvaliacaoQuantitativa = 0, "", CStr(_Aval._AvaliacaoQuantitativa))
        dtpData.Value = _Aval._DataAvaliacao
        cmbIndice.SelectedValue = _Aval._EscalaoAtual
        ' Only the last entry of the step-to-move-to list is shown; an empty list selects the "--"
        ' row.
        cmbMobiliza.SelectedValue = If(_Aval._MobilizaEscalao.LastOrDefault()?._EscalaoMobiliza, "")
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        If CmbAnoLectivo.SelectedItem Is Nothing OrElse cmbAvaliacao.SelectedItem Is Nothing Then
            Utils.MostraMessageBox("Validação de Campos", "Indique o ano letivo e a avaliação.")
            Exit Sub
        End If
        ' A blank mark is allowed and is saved as 0.
        If Trim(TxtAvalQuantitiva.Text) <> "" AndAlso Not IsNumeric(TxtAvalQuantitiva.Text) Then
            Utils.MostraMessageBox("Validação de Campos", "Classificação inválida.")
            Exit Sub
        End If
        ' Only the date part is compared, so today is accepted.
        If dtpData.Value.Date > Date.Today Then
            Utils.MostraMessageBox("Validação de Campos", "A data da avaliação não pode ser posterior a hoje.")
            Exit Sub
        End If
        _Aval._AnoLetivo = CInt(CmbAnoLectivo.SelectedValue)
        _Aval._CodAvaliacao = CInt(cmbAvaliacao.SelectedValue)
        ' The grade's text is stored next to its code.
        _Aval._Avaliacao = cmbAvaliacao.GetItemText(cmbAvaliacao.SelectedItem)
        _Aval._AvaliacaoQuantitativa = If(IsNumeric(TxtAvalQuantitiva.Text), CDbl(TxtAvalQuantitiva.Text), 0)
        _Aval._DataAvaliacao = dtpData.Value.Date
        _Aval._EscalaoAtual = If(cmbIndice.SelectedValue Is Nothing, "", CStr(cmbIndice.SelectedValue))
        ' The list is replaced, not appended to: it is empty for "--", or otherwise a single entry
        ' dated with the evaluation date, so earlier entries are dropped.
        _Aval._MobilizaEscalao = If(cmbMobiliza.SelectedValue Is Nothing OrElse CStr(cmbMobiliza.SelectedValue) = "", New List(Of DTOPessoalAvalDesempenhoMobilizaEsc),
            New List(Of DTOPessoalAvalDesempenhoMobilizaEsc) From {New DTOPessoalAvalDesempenhoMobilizaEsc With {._EscalaoMobiliza = CStr(cmbMobiliza.SelectedValue), ._DataEscalaoMobiliza = _Aval._DataAvaliacao}})
        Close()
        ' The event is raised after Close and carries _Aval with its fields overwritten above.
        RaiseEvent AvaliacaoAdicionada(_Aval, _Editado)
    End Sub

End Class
