' Shows a grid of absence types that affect pay and lets authorised users edit each one in a
' dialog. PopulateForm fills the grid from the absences service and then applies access rules.
' Each row keeps its DTO in Tag. A double-click opens JEditarFaltaVencimento with that DTO. After
' a save, the grid's current row is refreshed from the database.
Imports System.Collections.Generic
Imports System.Linq
Imports Gizmox.WebGUI.Forms
Imports i9.Desktop.Base
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarDal.DALPESSOAL

Public Class TabFaltasVencimentos
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess
    Private ServicoFaltas As New InovarServices.Pessoal.FaltasService

    ''' <summary>
    ''' Grupo and NomeDescritivo together form the key that DefineAcesso matches against the user's
    ''' access profiles.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Tabelas"
        End Get
    End Property

    ''' <summary>
    ''' Filling comes before DefineAcesso, so the grid is loaded even for users whose editing is
    ''' later disabled.
    ''' </summary>
    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        PreencheFaltas()
        DefineAcesso()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PreencheFaltas()
        Me.Cursor = Cursors.WaitCursor
        DGFaltasVencimentos.Clear

        ' Codes in this list are never shown. When the school is not multi-currency, F142, F143
        ' and F144 are hidden as well.
        Dim excluidas As New List(Of String)({"F3", "F4", "F20", "F24", "F999", "F59"})
        If Not UserHelper.EscolaMultiMoeda Then
            excluidas.Add("F142")
            excluidas.Add("F143")
            excluidas.Add("F144")
        End If

        For Each falta In ServicoFaltas.DaListaFaltasDescontaVencimento(UserHelper.IDDaEscola)
            If Not excluidas.Contains(falta.Cod_Falta) Then
                ' The column order set here is the order of the cell indexes used in
                ' ActualizaLinhaFalta: 0 is the code, 1 the name, 2–7 the RC values and 8–13 the
                ' RSS values.
                DGFaltasVencimentos.Rows.Add({falta.Cod_Falta, _
                                             falta.Nome_Falta, _
                                             falta.RC_SubRefeicao, _
                                             falta.RC_Vencimento, _
                                             falta.RC_Doenca, _
                                             falta.RC_Parentalidade, _
                                             falta.RC_Injustificada, _
                                             falta.RC_CGA, _
                                             falta.RSS_SubRefeicao, _
                                             falta.RSS_Vencimento, _
                                             falta.RSS_Doenca, _
                                             falta.RSS_Parentalidade, _
                                             falta.RSS_Injustificada, _
                                             falta.RSS_SS})
                ' The DTO is kept on the row so the double-click handler and the refresh after
                ' saving can reach it without another query.
                DGFaltasVencimentos.LastRow.Tag = falta
            End If
        Next

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DGFaltasVencimentos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGFaltasVencimentos.CellDoubleClick
        ' A row index of -1 means the header was clicked, which has no absence to edit.
        If e.RowIndex < 0 Then Exit Sub
        Dim detalhesFalta As DTOFaltasDescontaVencimento = DGFaltasVencimentos.Rows.Item(e.RowIndex).Tag

        Dim jEditarFalta As New JEditarFaltaVencimento With {.Detalhe = detalhesFalta}
        ' Once the dialog reports a save, the grid row is refreshed without reloading the whole
        ' grid.
        AddHandler jEditarFalta.GravouFalta, AddressOf ActualizaLinhaFalta

        jEditarFalta.PopulateForm()
        jEditarFalta.ShowDialog()
    End Sub

    Private Sub ActualizaLinhaFalta()
        Me.Cursor = Cursors.WaitCursor

        ' The edited row is taken to be the grid's current row at the moment the dialog signals a
        ' save.
        Dim linha As DataGridViewRow = DGFaltasVencimentos.CurrentRow
        Dim dto As DTOFaltasDescontaVencimento = linha.Tag
        ' The values are re-read from the database by primary key, so the row shows what was
        ' actually stored.
        Dim detalhesFaltaBd As New FaltasDescontaVencimento(dto.PK_FaltaDescontaVenc)

        With linha
            .Cells(2).Value = detalhesFaltaBd.Rc_SubRef
            .Cells(3).Value = detalhesFaltaBd.Rc_Vencimento
            .Cells(4).Value = detalhesFaltaBd.Rc_Doenca
            .Cells(5).Value = detalhesFaltaBd.Rc_Parentalidade
            .Cells(6).Value = detalhesFaltaBd.Rc_Injustificada
            .Cells(7).Value = detalhesFaltaBd.Rc_Cga

            .Cells(8).Value = detalhesFaltaBd.Rss_SubRef
            .Cells(9).Value = detalhesFaltaBd.Rss_Vencimento
            .Cells(10).Value = detalhesFaltaBd.Rss_Doenca
            .Cells(11).Value = detalhesFaltaBd.Rss_Parentalidade
            .Cells(12).Value = detalhesFaltaBd.Rss_Injustificada
            .Cells(13).Value = detalhesFaltaBd.Rss_Ss
        End With

        ' The cached DTO is updated too, so opening the same row again starts from the saved
        ' values.
        dto.RC_SubRefeicao = detalhesFaltaBd.Rc_SubRef
        dto.RC_Vencimento = detalhesFaltaBd.Rc_Vencimento
        dto.RC_Doenca = detalhesFaltaBd.Rc_Doenca
        dto.RC_Parentalidade = detalhesFaltaBd.Rc_Parentalidade
        dto.RC_Injustificada = detalhesFaltaBd.Rc_Injustificada
        dto.RC_CGA = detalhesFaltaBd.Rc_Cga

        dto.RSS_SubRefeicao = detalhesFaltaBd.Rss_SubRef
        dto.RSS_Vencimento = detalhesFaltaBd.Rss_Vencimento
        dto.RSS_Doenca = detalhesFaltaBd.Rss_Doenca
        dto.RSS_Parentalidade = detalhesFaltaBd.Rss_Parentalidade
        dto.RSS_Injustificada = detalhesFaltaBd.Rss_Injustificada
        dto.RSS_SS = detalhesFaltaBd.Rss_Ss

        linha.Tag = dto
        linha.Update()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DefineAcesso()
        ' Only users who are not TipoUtilizadorProgramaInovar are checked. Without a matching
        ' profile that has AcessoTotal, the double-click handler is removed and the grid becomes
        ' view-only.
        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            Dim perfil = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            If perfil Is Nothing OrElse Not perfil.AcessoTotal Then
                RemoveHandler DGFaltasVencimentos.CellDoubleClick, AddressOf DGFaltasVencimentos_CellDoubleClick
            End If
        End If
    End Sub
End Class
