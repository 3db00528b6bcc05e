' Edits the escalão and hours of one training-hours record. PopulateForm must run first: it stores
' the record and the current IGEFE escalão, fills the combo and loads the values. That escalão
' drives combo filtering, form locking and save validation. Saving writes the choice back into the
' stored record, closes the form and raises Gravou with it.
Imports Gizmox.WebGUI.Forms
Imports InovarServices

Public Class JFormacaoHorasEscalao
    Inherits InovarMais.Core.Web.FormBase

    Dim _Escalao As InovarServices.DALDTOs.DTOPessoalAcaoFormHorasEscalao = Nothing
    Dim _EscalaoIGEFEAtual As Integer = 0
    Event Gravou(ByVal Escalao As InovarServices.DALDTOs.DTOPessoalAcaoFormHorasEscalao)

    Private Sub CarregaComboEscalao()
        Dim dt As DataTable = New DataTable()
        dt.Columns.Add("ID", GetType(System.String))
        dt.Columns.Add("Descricao", GetType(System.String))
        dt.AcceptChanges()
        Dim escaloes As New List(Of String)(New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        For Each Escalao In escaloes
            ' A new record (PK 0) with a known current escalão only lists higher ones, so current
            ' 4 gives 5 to 10. Existing records, or a current of 0 or less, get all ten.
            If _Escalao Is Nothing OrElse _Escalao._PKPessoalAcaoFormacaoHorasEscalao <> 0 OrElse _EscalaoIGEFEAtual <= 0 OrElse CInt(Escalao) > _EscalaoIGEFEAtual Then
                dt.Rows.Add(Escalao, Escalao)
                dt.AcceptChanges()
            End If
        Next

        cmbEscalao.DataSource = dt.DefaultView
        cmbEscalao.DisplayMember = "Descricao"
        cmbEscalao.ValueMember = "ID"
        cmbEscalao.SelectedItem = Nothing

    End Sub

    Public Sub PopulateForm(Escalao As InovarServices.DALDTOs.DTOPessoalAcaoFormHorasEscalao, EscalaoIGEFEAtual As Integer)

        Me.Cursor = Cursors.WaitCursor

        _Escalao = Escalao
        _EscalaoIGEFEAtual = EscalaoIGEFEAtual

        CarregaComboEscalao()

        TxtHoras.Validator = Utils.PositiveAndNegativeDecimal_V2()

        If Not _Escalao Is Nothing Then

            cmbEscalao.SelectedValue = _Escalao._Escalao
            TxtHoras.Text = _Escalao._Horas

            ' An existing record already below the current escalão, such as 2 with current 4, is
            ' locked by disabling the whole form.
            If _Escalao._PKPessoalAcaoFormacaoHorasEscalao <> 0 AndAlso
               IsNumeric(_Escalao._Escalao) AndAlso
               _EscalaoIGEFEAtual > 0 AndAlso
                CInt(_Escalao._Escalao) < _EscalaoIGEFEAtual Then

                Me.Enabled = False

            End If

        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        'Valida Campos
        Dim Validado As Boolean = False

        Dim MsgErro As New MyOKMessageBox With {.TituloMensagem = "Validação de Campos"}

        If cmbEscalao.SelectedItem Is Nothing Then
            MsgErro.ConteudoMensagem &= "Não indicou o Escalão." & vbCrLf
            Validado = True
        End If

        If Validado Then
            MsgErro.ShowDialog()
            Return
        End If

        ' Existing records see all ten escalões, so a lower pick must be caught here. For example,
        ' 3 with current 4 is rejected and the form stays open.
        If _Escalao._PKPessoalAcaoFormacaoHorasEscalao <> 0 AndAlso
           IsNumeric(CStr(cmbEscalao.SelectedValue)) AndAlso
           _EscalaoIGEFEAtual > 0 AndAlso
           CInt(CStr(cmbEscalao.SelectedValue)) < _EscalaoIGEFEAtual Then

            MyMsg.W("Escalão inválido (escalão validado no IGEFE: " & _EscalaoIGEFEAtual & ")")
            Return

        End If

        _Escalao._Escalao = CStr(cmbEscalao.SelectedValue)

        ' Non-numeric hours leave the record's previous hours unchanged.
        If IsNumeric(TxtHoras.Text) Then
            _Escalao._Horas = CDbl(TxtHoras.Text)
        End If

        Me.Close()
        Me.Dispose()
        RaiseEvent Gravou(_Escalao)
    End Sub

End Class
