' Shows teacher validation results in the DGPessoal grid and lets the user download that grid as
' an Excel file. PopulateForm must run first: it flattens each request's teachers and their
' recovery years and reasons into grid rows. btExcel_Click then reads the grid's rows, not the
' stored list, so the export matches what is shown.
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports System.Data
Imports InovarMais.Core
Imports Telerik.Reporting
Imports Gizmox.WebGUI.Forms

Public Class JIGEFEValidPessoalDetails
    Inherits FormBase

    Dim _FicheiroIGEFE As List(Of DTOIGEFEValidacaoPessoal) = New List(Of DTOIGEFEValidacaoPessoal)


    Public Sub PopulateForm(FicheiroIGEFE As List(Of DTOIGEFEValidacaoPessoal))
        Me.Cursor = Cursors.WaitCursor
        Me._FicheiroIGEFE = FicheiroIGEFE

        For Each _linha As DTOIGEFEValidacaoPessoal In Me._FicheiroIGEFE
            If _linha._PedidoSucesso = False Then
                ' A failed request becomes one row holding 0, the NIF and the error message,
                ' filling only the first three cells in column order.
                DGPessoal.Rows.Add(0, _linha._NIFDocente, _linha._PedidoMsg)
            Else

                For Each _Docente As DTOIGEFEValidacaoPessoa In _linha._Docentes
                    Dim strRecup As String = ""
                    For Each _Recuperacao As DTOIGEFEValidacaoPessoaRecup In _Docente._Recuperacao
                        ' Each reason block already ends with vbCrLf, so this adds a break only
                        ' after a year that had no reasons, which avoids blank lines between
                        ' years.
                        If strRecup <> "" AndAlso Not strRecup.EndsWith(vbCrLf) Then strRecup &= vbCrLf
                        strRecup = strRecup & "Ano: " & _Recuperacao._Ano & " - " & _Recuperacao._DescricaoCodEstado
                        For Each _Motivo As DTOIGEFEValidacaoPessoaMotivo In _Recuperacao._Motivos
                            strRecup = strRecup & vbCrLf & "Motivo: " & _Motivo._Motivo & vbCrLf & "Valor Sugerido: " & _Motivo._ValorSugerido & vbCrLf & "Obs: " & _Motivo._ObservacaoMotivo & vbCrLf & "---------------------------------" & vbCrLf
                        Next
                    Next
                    ' A teacher with process 0 shows the NIF instead of the name.
                    DGPessoal.Rows.Add(_Docente._Processo, If(_Docente._Processo = 0, _Docente._NIF, _Docente._Nome), _Docente._Escalao, _Docente._DataInicioEscalao, strRecup)
                Next

            End If

        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click
        Me.Cursor = Cursors.WaitCursor

        Dim dtExcel As New DataTable
        dtExcel.Columns.Add("Processo", GetType(String))
        dtExcel.Columns.Add("Nome", GetType(String))
        dtExcel.Columns.Add("Escalao", GetType(String))
        dtExcel.Columns.Add("Inicio Escalao", GetType(String))
        dtExcel.Columns.Add("Recuperação", GetType(String))
        dtExcel.AcceptChanges()

        For Each _linha As DataGridViewRow In DGPessoal.Rows
            ' Cells are read by column name, so the grid's column order does not affect the
            ' export.
            dtExcel.Rows.Add(_linha.Cells(dgtProcesso.Name).Value, _linha.Cells(dgtNome.Name).Value, _linha.Cells(dgtEscalao.Name).Value, _linha.Cells(dgtDataInicioEscalao.Name).Value, _linha.Cells(dgtRecuperacao.Name).Value)
        Next

        dtExcel.AcceptChanges()
        Me.SendFile(dtExcel.ExportToNewByteArrayExcel, "ValidacaoIGEFE.xls", InovarMais.Core.Shared.DownloadContentType.Excel)

        Me.Cursor = Cursors.Default
    End Sub

End Class
