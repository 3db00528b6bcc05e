' Looks up a staff member by process number, then recalculates their IRS taxable income in a
' background task and shows the per-employee result in a grid. Pressing Enter in the process box
' stores the staff key, and the recalculate button will not start until that key is nonzero. The
' task writes either the result list or the error text into shared fields, which the completion
' handler then reads.
Imports Gizmox.WebGUI.Forms

Public Class JRecalculaTributavelIRS
    Inherits InovarMais.Core.Web.FormBase


    Private sAuxilios As New InovarServices.Pessoal.AuxiliosService

    Private _PKPessoal As Integer = 0
    ''' <summary>
    ''' Never reassigned here, so every recalculation is for year 2012.
    ''' </summary>
    Private _AnoVenc As Integer = 2012
    Private _IDEscola As Integer = 0
    Private _NIFEscola As String = ""
    Private _LDTOIRS As New List(Of InovarServices.DALDTOs.DTOLinhaFicheiroIRS)
    Private _ErroBarraProgresso As String = ""

    Private Sub AbreProgresso()

        _ErroBarraProgresso = ""

        _IDEscola = UserHelper.IDDaEscola

        'Inicia a Progressbar
        Me.DGIRS.Clear()

        ' RecalculaTributavel runs as the task and Terminou handles its end.
        StartAsyncTask(AddressOf RecalculaTributavel, AddressOf Terminou, 300, "", Nothing)

    End Sub

    Private Sub RecalculaTributavel()
        Try
            _LDTOIRS = sAuxilios.RecalculaTributavelIRS2012(_PKPessoal, _IDEscola, _AnoVenc, _NIFEscola)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            ' Marked finished in Finally so both the success and the exception paths end the task.
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    Private Sub Terminou()
        If Trim(_ErroBarraProgresso) <> "" Then
            ' On error the grid stays empty, since AbreProgresso cleared it.
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If

        Call PreencheGridIRS()

    End Sub

    Private Sub PreencheGridIRS()
        Me.DGIRS.Clear()

        For Each fline In _LDTOIRS
            ' The last column is prior years minus income, rounded to 2 places, e.g. 1000.456 -
            ' 800 gives 200.46.
            DGIRS.Rows.Add(fline.Nome_Funcionario, fline.NIF_Funcionario, fline.Rendimentos_Ano, fline.Retencao_Ano, fline.AnosAnteriores_Valor, Math.Round(fline.AnosAnteriores_Valor - fline.Rendimentos_Ano, 2))
        Next
    End Sub

    Private Sub CmdFechar_Click(sender As Object, e As EventArgs) Handles CmdFechar.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtProcesso_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcesso.EnterKeyDown
        If Trim(txtProcesso.Text) <> "" Then
            ' Non-numeric text is ignored with no message.
            If IsNumeric(txtProcesso.Text) Then
                'Coloca o cursor a awit
                Me.Cursor = Cursors.WaitCursor

                Dim serv As New InovarServices.Pessoal.PessoalService
                Dim dtoIDent As InovarServices.DALDTOs.DTODadosFuncIdentificacao = serv.GetDadosIdentificacaoPessoal(CInt(txtProcesso.Text))

                ' A zero key means not found, and any previously chosen staff key is kept.
                If dtoIDent.PK_Pessoal <> 0 Then
                    _PKPessoal = dtoIDent.PK_Pessoal
                    txtNome.Text = dtoIDent.Nome
                Else
                    Utils.MostraMessageBox("Erro", "Processo inválido")
                End If

                'Coloca o cursor normal
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub CmdRecalcular_Click(sender As Object, e As EventArgs) Handles CmdRecalcular.Click

        _NIFEscola = UserHelper.EscolaNIFEscola

        If _PKPessoal = 0 Then
            Utils.MostraMessageBox("Erro", "Não indicou Processo")
            Exit Sub
        End If

        AbreProgresso()

    End Sub


End Class
