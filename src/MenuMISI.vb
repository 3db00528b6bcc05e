Imports InovarMais.Core

''' <summary>
''' The MISI tab: the staff (choosing one raises PessoalSelecionadoChanged, for the reports) and the log of the staff files sent to
''' MISI in the active civil year (MenuMisiLog rows).
''' </summary>
Public Class MenuMISI
    Inherits InovarMais.Core.Web.UserControlBase

    ''' <summary>
    ''' Raised only by the grid's selection handler, with the PK_Pessoal that PopulateForm stored in
    ''' the selected row's Tag.
    ''' </summary>
    Public Event PessoalSelecionadoChanged(IDFuncionario As Integer)

    Friend WithEvents DGPessoal As New Gizmox.WebGUI.Forms.DataGridView With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Left, .Width = 420, .AllowUserToAddRows = False, .ReadOnly = True}
    Friend flpLog As New Gizmox.WebGUI.Forms.FlowLayoutPanel With {.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill, .AutoScroll = True}

    Public Sub New()
        DGPessoal.Columns.Add("Processo", "Processo")
        DGPessoal.Columns.Add("Nome", "Nome")
        Controls.Add(flpLog)
        Controls.Add(DGPessoal)
    End Sub

    Public Sub PopulateForm()
        ' Both areas are cleared before refilling, so calling PopulateForm again replaces the rows
        ' and log panels instead of adding duplicates.
        DGPessoal.Rows.Clear()
        For Each p In New InovarServices.Pessoal.PessoalService().DaListaPessoal(True, 0)
            DGPessoal.Rows.Add(p.NumProcesso, p.Nome)
            ' Each row is added at the end, so the last row is the one just added; its Tag keeps
            ' the person's key for the selection handler.
            DGPessoal.Rows(DGPessoal.Rows.Count - 1).Tag = p.PK_Pessoal
        Next
        flpLog.Controls.Clear()
        ' Only log rows of the session's active civil year are shown, newest key first, so the
        ' latest send appears at the top of the panel.
        For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT * FROM ExportacaoMISILOG WHERE Ano = @a ORDER BY PK_ExportacaoMISILOG DESC", SQL.Parameter("a", UserHelper.AnoCivilAtivoNaSessao)).Rows
            Dim l As New MenuMisiLog
            ' Each log row becomes one MenuMisiLog panel; the send date is formatted like
            ' "05-03-2024 14:07", and null PDF or ZIP bytes are passed as Nothing.
            l.PopulateForm(New InovarServices.DALDTOs.DTOExpPessoalMISILOG With {.PK_ExpPessoalMISILOG = CInt(r("PK_ExportacaoMISILOG")), .Data_Envio = CDate(r("DataEnvio")).ToString("dd-MM-yyyy HH:mm"),
                .Versao_Software = r("VersaoSoftware").ToString, .Enviou_Ficheiro = CBool(r("EnviouFicheiro")), .Envio_Sucesso = CBool(r("EnvioSucesso")), .Relatorio_Envio = r("RelatorioEnvio").ToString,
                .Erros_PDF = If(IsDBNull(r("ErrosPDF")), Nothing, CType(r("ErrosPDF"), Byte())), .Ficheiro_ZIP = If(IsDBNull(r("Ficheiro")), Nothing, CType(r("Ficheiro"), Byte())),
                .Nome_FicheiroZIP = r("NomeFicheiro").ToString, .Utilizador_Programa = r("Utilizador").ToString, .Endereco_IP = r("EnderecoIP").ToString})
            flpLog.Controls.Add(l)
        Next
    End Sub

    Private Sub DGPessoal_SelectionChanged(sender As Object, e As EventArgs) Handles DGPessoal.SelectionChanged
        ' The guard skips the moment when no row is current, or the current row has no Tag, so no
        ' event is raised without a key.
        If DGPessoal.CurrentRow IsNot Nothing AndAlso DGPessoal.CurrentRow.Tag IsNot Nothing Then RaiseEvent PessoalSelecionadoChanged(CInt(DGPessoal.CurrentRow.Tag))
    End Sub

End Class
