' Edits or creates one professional traineeship record in a dialog. The caller sets Estagio, or
' leaves it Nothing for a new record, then calls PopulateForm to fill the type combo and copy any
' existing values into the boxes. On save, the required fields are checked and the two dates
' validated. A new DTO is built with the existing key, or 0, and the form closes and disposes
' itself. It then raises HabilitacaoProfissionalGuardada with the DTO and the
' _EditadoAntesGuardado flag.
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web

Public Class JHabilitacaoProfissional
    Inherits FormBase

    ''' <summary>
    ''' Record being edited; when Nothing, the saved DTO gets key 0.
    ''' </summary>
    Public Property Estagio As DALDTOs.DTOEstagiosPessoal

    ''' <summary>
    ''' Passed unchanged as the event's Editado argument; nothing in this form sets it.
    ''' </summary>
    Public _EditadoAntesGuardado As Boolean = False

    Public Event HabilitacaoProfissionalGuardada(Habilitacao As DALDTOs.DTOEstagiosPessoal, Editado As Boolean)

    Private ServicoComboBox As New ComboBoxService
    Private ServicoPessoal As New PessoalService
    Private ServicoUtil As New UtilService

    Public Sub PopulateForm()

        ' The combo must be filled before SelectedValue is set, or the value has no row to match.
        PrencheComboTipoEstagio()

        If Estagio IsNot Nothing Then

            CmbTipoEstagio.SelectedValue = Estagio.FK_TipoEstagio
            txtEstagio.Text = Estagio.Designacao
            txtEntidade.Text = Estagio.Entidade
            TxtClassificacao.Text = Estagio.Classificacao
            txtDataConclusao.Text = Estagio.Conclusao
            txtDataDR.Text = Estagio.Data_DR

        End If

    End Sub

    Private Sub PrencheComboTipoEstagio()
        'Preenchendo combo TipoEstagio
        Dim dtTipoEstagio As New DataTable
        dtTipoEstagio.Columns.Add("ID", GetType(Integer))
        dtTipoEstagio.Columns.Add("Descricao", GetType(String))

        dtTipoEstagio.AcceptChanges()

        For Each tpe As DALDTOs.DTOTipoEstagio In ServicoComboBox.DaListaTipoEstagio()
            dtTipoEstagio.Rows.Add(tpe.PK_TipoEstagio, tpe.TipoEstagio)
            dtTipoEstagio.AcceptChanges()
        Next

        CmbTipoEstagio.DataSource = dtTipoEstagio.DefaultView
        CmbTipoEstagio.DisplayMember = "Descricao"
        CmbTipoEstagio.ValueMember = "ID"
        ' Clears any initial selection, so a new record starts with no type and saving reports it
        ' as missing.
        CmbTipoEstagio.SelectedItem = Nothing

    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim wDataConclusao As String = ""
        Dim wDataDR As String = ""
        Dim wChecks As Boolean = False

        Dim jm As New MyOKMessageBox()
        jm.TituloMensagem = "Validação de Campos"

        ' Each missing field adds one line, so every problem shows in a single message box.
        If CmbTipoEstagio.SelectedItem Is Nothing Then
            jm.ConteudoMensagem += "Não indicou o Tipo de Estágio." & ControlChars.CrLf
            wChecks = True
        End If

        If Trim(txtEstagio.Text) = "" Then
            jm.ConteudoMensagem += "Não indicou o Estágio." & ControlChars.CrLf
            wChecks = True
        End If

        If Trim(txtEntidade.Text) = "" Then
            jm.ConteudoMensagem += "Não indicou a Entidade." & ControlChars.CrLf
            wChecks = True
        End If

        If Trim(TxtClassificacao.Text) = "" Then
            jm.ConteudoMensagem += "Não indicou a Classificação." & ControlChars.CrLf
            wChecks = True
        End If

        If wChecks Then
            jm.ShowDialog()
        Else
            ' A box holding only the mask separators "  -  -    " counts as blank, and that date
            ' is saved as an empty string.
            If Trim(txtDataConclusao.Text) = "" Or txtDataConclusao.Text = "  -  -    " Then
                wDataConclusao = ""
            Else
                ' An invalid date puts focus back on the box and returns, so nothing is saved and
                ' the form stays open.
                If Not Utils.ValidaDatasCaixas("Data de Conclusão do Curso", txtDataConclusao, True) Then
                    txtDataConclusao.Focus()
                    Return
                Else
                    wDataConclusao = txtDataConclusao.Text
                End If
            End If

            If Trim(txtDataDR.Text) = "" Or txtDataDR.Text = "  -  -    " Then
                wDataDR = ""
            Else
                If Not Utils.ValidaDatasCaixas("Data do D.R.", txtDataDR, True) Then
                    txtDataDR.Focus()
                    Return
                Else
                    wDataDR = txtDataDR.Text
                End If
            End If

            ' The "ID" column value of the selected row, converted implicitly to Integer.
            Dim pID_TipoEstagio As Integer = CmbTipoEstagio.SelectedValue
            Dim pTipoEstagio As String = CmbTipoEstagio.GetItemText(CmbTipoEstagio.SelectedItem)
            Dim pEstagio As String = txtEstagio.Text
            Dim pEntidade As String = txtEntidade.Text
            Dim pClassificacao As String = TxtClassificacao.Text
            Dim pDataConclusao As String = wDataConclusao
            Dim pDataDR As String = wDataDR

            Dim wPK As Integer = 0

            If Not Estagio Is Nothing Then
                wPK = Estagio.PK_PessoalEstagio
            End If

            Dim wHabilitacao As New DALDTOs.DTOEstagiosPessoal(wPK, pID_TipoEstagio, pTipoEstagio, pEstagio, pClassificacao, pDataConclusao, pDataDR, pEntidade)

            Me.Close()
            Me.Dispose()

            ' The event fires after Close and Dispose, so handlers get the DTO but must not rely
            ' on this form's controls.
            RaiseEvent HabilitacaoProfissionalGuardada(wHabilitacao, _EditadoAntesGuardado)

        End If

    End Sub

End Class
