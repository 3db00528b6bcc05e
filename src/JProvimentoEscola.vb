' Fills a flow panel with one CtrProvimentoEscola row per employee, lets the user push a value
' picked in a JProvimentoEscola_Default pop-up into every row, and saves the rows. Rows whose save
' succeeds are removed, so only unsaved ones remain. PopulateForm must run first, because the
' other handlers act on whatever rows are in the panel.
Imports Gizmox.WebGUI.Common.i9FileSystem
Imports Gizmox.WebGUI.Forms
Imports i9.Library.Legacy
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL

Partial Public Class JProvimentoEscola
    Inherits FormBase

    Private _dto As DTOPessoalProgressaoCarreira = Nothing


    Sub PopulateForm(listaFuncionarios As List(Of DTOValidadorPessoalDadosFunc))

        Cursor = Cursors.WaitCursor

        ' Clearing first makes a repeated call replace the rows instead of appending to them.
        flP.Controls.Clear()
        For Each dto In listaFuncionarios

            Dim ctr As New CtrProvimentoEscola

            ctr.PopulateForm(dto.PK_Pessoal, dto.Numero_Processo, dto.Nome_Funcionario, dto.Pessoal_Docente)
            flP.Controls.Add(ctr)

        Next

        Cursor = Cursors.Default
    End Sub

    Private Sub FillProvimentosDefault(PK As String)
        Cursor = Cursors.WaitCursor

        ' The loop casts each control to CtrProvimentoEscola, so the panel must hold only the rows
        ' added by PopulateForm.
        For Each eCtr As CtrProvimentoEscola In flP.Controls

            eCtr.FillProvimento(PK)

        Next

        Cursor = Cursors.Default
    End Sub

    Private Sub FillEscolaDefault(PK As String)
        Cursor = Cursors.WaitCursor

        For Each eCtr As CtrProvimentoEscola In flP.Controls

            eCtr.FillEscola(PK)

        Next

        Cursor = Cursors.Default
    End Sub

    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        Cursor = Cursors.WaitCursor

        ' Removal waits for a second loop because removing from flP.Controls during its own For
        ' Each would break the enumeration.
        Dim eControlosRemovidos As List(Of Control) = New List(Of Control)

        For Each eCtr As CtrProvimentoEscola In flP.Controls

            If eCtr.SaveDados() Then
                eControlosRemovidos.Add(eCtr)
            End If

        Next

        For Each eCtr As Control In eControlosRemovidos
            flP.Controls.Remove(eCtr)
        Next

        Cursor = Cursors.Default

    End Sub

    Private Sub btEscolaDefault_Click(sender As Object, e As EventArgs) Handles btEscolaDefault.Click
        Dim popUp As New JProvimentoEscola_Default
        ' The pop-up's Gravou event passes the chosen PK to FillEscolaDefault, which applies it to
        ' every row.
        AddHandler popUp.Gravou, AddressOf FillEscolaDefault
        popUp.PopulateForm(False)
        popUp.ShowDialog()
    End Sub

    Private Sub btProvimentoDefault_Click(sender As Object, e As EventArgs) Handles btProvimentoDefault.Click
        Dim popUp As New JProvimentoEscola_Default
        AddHandler popUp.Gravou, AddressOf FillProvimentosDefault
        popUp.PopulateForm(True)
        popUp.ShowDialog()
    End Sub
End Class
