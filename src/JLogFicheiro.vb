' Shows the log of generated files for a given year and month in a grid, and lets the user
' download a row's ZIP by double-clicking it. PopulateForm must run first, because it stores each
' row's DTO in the row's Tag, and the double-click handler reads that DTO back.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs

Public Class JLogFicheiro
    Dim sMun As New PessoalMunicipiosService

#Region "Form Methods"
    Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer)
        Cursor = Cursors.WaitCursor

        Call Clear(DGLog)
        Dim dtoFich As DTOExpPessoalMISILOG
        Dim Sval As String
        For Each dtoFich In sMun.GetLOGFicheirosGerados(Ano, Mes)
            Sval = "n/a"
            ' Rows with no ZIP bytes show "n/a", and double-clicking them does nothing.
            If dtoFich.Ficheiro_ZIP IsNot Nothing Then Sval = dtoFich.Nome_FicheiroZIP
            DGLog.Rows.Add({dtoFich.Data_Envio, dtoFich.Relatorio_Envio, Sval})
            LastRow(DGLog).Tag = dtoFich
        Next

        Cursor = Cursors.Default
    End Sub

#End Region

#Region "Form Acções"
    Private Sub DGIRS_CellDoubleClick(sender As System.Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGLog.CellDoubleClick
        ' A double-click on the header row gives a negative RowIndex, so it is ignored.
        If DGLog.CurrentRow Is Nothing OrElse e.RowIndex < 0 Then Exit Sub

        Cursor = Cursors.WaitCursor

        Dim Dto As DTOExpPessoalMISILOG = DGLog.Rows(e.RowIndex).Tag
        If Dto.Ficheiro_ZIP IsNot Nothing Then
            SendFile(Dto.Ficheiro_ZIP, Dto.Nome_FicheiroZIP, InovarMais.Core.Shared.DownloadContentType.Zip)
        End If
        Cursor = Cursors.Default

    End Sub
#End Region
End Class
