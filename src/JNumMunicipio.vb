' Edits one staff member's municipality number. PopulateForm stores the person's key and name and
' shows the current number. The save button then validates the entry, refuses a number already
' linked to another person and asks for confirmation. Only after the user confirms does Grava save
' the number, close the form and raise AlterouDados with the new value for the caller.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Public Class JNumMunicipio
    Dim _FKPessoal As Integer = 0, _Nome As String = ""

    Public Event AlterouDados(ByVal Numero As String)

#Region "Form Methods"
    Public Sub PopulateForm(ByVal Dto As DTOListaPessoal)

        Cursor = Cursors.WaitCursor

        _FKPessoal = Dto.PK_Pessoal
        _Nome = Dto.Nome
        lblFuncionario.Text = _Nome & " (" & Dto.NumProcesso & ")"

        txtNumero.Text = Dto.Docente

        Cursor = Cursors.Default

    End Sub

#End Region


#Region "Form Ações"

    Private Sub CmdGravar_Click(sender As System.Object, e As System.EventArgs) Handles CmdGravar.Click
        Cursor = Cursors.WaitCursor
        Dim Numero As String = txtNumero.Text
        Dim BodyMSG As String
        Dim Msg As MyYesOrNoMessageBox

        'validação do numero do municipio
        If Not UserHelper.TipoUtilizadorProgramaInovar AndAlso (Trim(Numero) = "" OrElse Numero = "0") Then
            Cursor = Cursors.Default
            Utils.MostraMessageBox("Aviso", "Número inválido")
            Exit Sub
        End If

        Dim m As New PessoalMunicipiosService
        Dim TNumero As Tuple(Of Boolean, String) = m.CheckNumeroMunicipioJaExiste(_FKPessoal, Numero)
        If TNumero.Item1 Then
            Cursor = Cursors.Default
            Utils.MostraMessageBox("Aviso", "Este número já está associado a '" & TNumero.Item2 & "'")
            Exit Sub
        End If

        Msg = New MyYesOrNoMessageBox

        BodyMSG = "Associar o número '" & Numero & "' ao(a) funcionário(a) '" & _Nome & "' ?"

        Msg.TituloMensagem = "Editar"
        Msg.ConteudoMensagem = BodyMSG
        ' Saving happens only through this handler, so cancelling the dialog leaves the stored
        ' number unchanged.
        AddHandler Msg.BotaoSimClicked, AddressOf Grava

        Cursor = Cursors.Default
        Msg.ShowDialog()

    End Sub

    Private Sub Grava()
        Cursor = Cursors.WaitCursor

        Dim m As New PessoalMunicipiosService
        m.UpdateFuncionarioNumeroMunicipio(_FKPessoal, txtNumero.Text, UserHelper.LogUtilizadorIP)

        Cursor = Cursors.Default

        Me.Close()
        Me.Dispose()
        ' The event passes the text box value, which is read after Close and Dispose.
        RaiseEvent AlterouDados(txtNumero.Text)

    End Sub

    Private Sub txtNumero_EnterKeyDown(ByVal objSender As System.Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtNumero.EnterKeyDown
        ' Pressing Enter goes through the same validation and confirmation as the button.
        Me.CmdGravar.PerformClick()
    End Sub

#End Region

End Class
