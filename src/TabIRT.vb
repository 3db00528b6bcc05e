' Fills a grid with the IRT table rows for the session's active civil year and then looks up the
' user's access profile entry. PopulateForm runs both steps in that order, holding Inicio true
' until both finish.
Imports Gizmox.WebGUI.Forms
Imports Pessoal.UserHelper

Public Class TabIRT
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    Dim Inicio As Boolean = True

    Dim sIRT As New InovarServices.Pessoal.IRTService

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property
    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Tabelas"
        End Get
    End Property


    Public Sub PopulateForm()
        Cursor = Cursors.WaitCursor

        ' Inicio is true only while the grid is filled and access is checked.
        Inicio = True
        PreencheTabela()
        DefineAcesso()
        Inicio = False


        Cursor = Cursors.Default
    End Sub
    Private Sub PreencheTabela()
        Cursor = Cursors.WaitCursor
        DGTIRT.Clear()
        For Each L In sIRT.GetTabelaIRT(AnoCivilAtivoNaSessao)
            ' The "De" and "Até" cells are fixed labels beside each limit, and the rate is shown
            ' as text, so 23 becomes "23%".
            DGTIRT.Rows.Add(L._Escalao, "De", L._LimiteDe, "Até", L._LimiteAte, L._TipoParcela, L._ValorParcela, L._Taxa & "%", L._TipoExcesso, L._ValorExcesso)
            ' The row keeps its source record in Tag.
            DGTIRT.LastRow.Tag = L
        Next
        Cursor = Cursors.Default
    End Sub

    Private Sub DefineAcesso()
        If Not TipoUtilizadorProgramaInovar Then
            ' The profile entry is matched on both Grupo and NomeDescritivo; if Find returns
            ' Nothing, reading AcessoTotal throws.
            Dim Acesso = LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo).AcessoTotal
        End If
    End Sub
End Class
