' A tab that lists one staff member's absence communications for the school year and lets the user
' open, create or delete them according to user type and school settings. PopulateForm must run
' first: it applies access rules, stores the manager id and fills the grid. Each grid row keeps
' its FaltaDocente in Tag, which the click, double-click, delete and update handlers read back.
' Child windows either reload the whole grid through FillDGListaFaltasDocente or patch the current
' row through ActualizaLinhaCompleta when they raise GravouDados.
Imports Pessoal.MDIMain
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports i9.Gizmox


Public Class TabRegistoDocente_SoMarcacao
    Implements IConfigureAccess
    ''' <summary>
    ''' Used only to delete a communication; the grid is then reloaded.
    ''' </summary>
    Dim ServicoFaltas As FaltasService = New FaltasService
    ''' <summary>
    ''' Access profile set by DefineAcesso and passed to the detail window opened for users who are
    ''' not professors or auxiliary staff.
    ''' </summary>
    Dim confp As configuracaodeAcesso

#Region "Propriedades"
    Private _PK_Pessoal As Integer
    ''' <summary>
    ''' Replaced with a fresh list on every grid fill.
    ''' </summary>
    Private _LFaltasD As New List(Of FaltaDocente)
    Private _Processo As Integer = 0
    ''' <summary>
    ''' Manager id; zero means no manager, which blocks new communications when the
    ''' manager-supervisor flow is on.
    ''' </summary>
    Private _FKPessoalGestor As Integer = 0
    Private _Nome As String = ""
#End Region

    ''' <summary>
    ''' Grupo and NomeDescritivo together select this tab's entry in the user's access profiles in
    ''' DefineAcesso.
    ''' </summary>
    Public ReadOnly Property Grupo() As String Implements IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property
    Public ReadOnly Property NomeDescritivo() As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Faltas"
        End Get
    End Property


    ''' <summary>
    ''' Must be set before PopulateForm, because the grid is loaded by this key and not by the
    ''' process number.
    ''' </summary>
    <ComponentModel.Browsable(False)>
    Public Property PK_Pessoal() As Integer
        Get
            Return _PK_Pessoal
        End Get
        Set(value As Integer)
            _PK_Pessoal = value
        End Set
    End Property

    ''' <summary>
    ''' True when any one of the three flags is set.
    ''' </summary>
    Private Function VerificaRegistoJaDespachado(d As FaltaDocente) As Boolean
        'Avalia se o registo já se encontra deferido, rectificado ou indeferido
        If d.Deferido OrElse d.RectificarRegistoFalta OrElse d.Indeferido Then Return True
        Return False
    End Function

    ''' <summary>
    ''' DefineAcesso runs before the grid fill, so button visibility and confp are ready before any
    ''' row can be clicked.
    ''' </summary>
    Public Sub PopulateForm(Processo As Integer, Nome As String, FKPessoalGestor As Integer)

        Call DefineAcesso()

        _Processo = Processo
        _Nome = Nome
        _FKPessoalGestor = FKPessoalGestor

        Me.Cursor = Cursors.WaitCursor

        FillDGListaFaltasDocente()

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Clears the grid and rebuilds it from the loader, so it is also used as the GravouDados
    ''' handler for a full refresh.
    ''' </summary>
    Private Sub FillDGListaFaltasDocente()

        Me.Cursor = Cursors.WaitCursor

        DGListaFaltasDocente.Clear()
        _LFaltasD = New FaltasDocenteLoader().LoadFrom(PK_Pessoal, Anolectivo)

        For Each l As FaltaDocente In _LFaltasD
            ' A zero count and a type of "--" both show as "--" instead of the stored value.
            Dim NumeroTempos As String = "--"
            Dim DataFalta As String = "--"
            If l.NumeroTempos <> "0" Then
                NumeroTempos = l.NumeroTempos
            End If
            If l.TipoFalta <> "--" Then
                DataFalta = l.DataFalta
            End If
            Dim TipoDespacho As String = l.TipoDespacho
            ' Eleven values in column order; cell 8 holds the dispatch type, which the tooltip and
            ' colour below rely on.
            DGListaFaltasDocente.Rows.Add(l.DataCriacaoComunicacao, l.DataComunicacao, l.TipoAutorizacao, DataFalta,
                                          l.TipoFalta, l.DiaDaSemana, NumeroTempos, l.SegundaFaltaDoDia, TipoDespacho,
                                          l.Descontou_Vencimento,
                                          "...")

            ' The row just added is the last one, at Count - 1.
            Dim r As DataGridViewRow = DGListaFaltasDocente.Rows(DGListaFaltasDocente.Rows.Count - 1)

            r.Cells(1).ToolTipText = l.MotivoFaltaCD
            r.Cells(2).ToolTipText = l.ObservacoesAutorizacao
            r.Cells(8).ToolTipText = l.ObservacoesDespacho
            r.Cells(dgtLog.Name).ToolTipText = "Registo de Criação/Alteração"

            ' Green for granted, red for refused, orange for rectify; any other dispatch type
            ' keeps the default colour.
            If l.TipoDespacho = "Deferido" Then
                r.Cells(8).Style.ForeColor = Drawing.Color.Green
            ElseIf l.TipoDespacho = "Indeferido" Then
                r.Cells(8).Style.ForeColor = Drawing.Color.Red
            ElseIf l.TipoDespacho = "Rectificar" Then
                r.Cells(8).Style.ForeColor = Drawing.Color.Orange
            End If

            ' Handlers later read the FaltaDocente back from Tag.
            r.Tag = l

        Next

        DGListaFaltasDocente.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Wrap mode must be set before AutoResizeRows so multi-line cells get taller rows.
        DGListaFaltasDocente.AutoResizeRows()

        Me.Cursor = Cursors.Default

    End Sub
    Private Sub DGListaFaltasDocente_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFaltasDocente.CellClick

        ' Index -1 means a header cell; those clicks carry no record.
        If e.ColumnIndex = -1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        ' Stores the row's ids for reports, so a single click is enough to choose what reports
        ' print.
        Dim FFDD As FaltaDocente = DGListaFaltasDocente.Rows(e.RowIndex).Tag
        ReportingHelper.Reporting_FK_FaltaFuncionario = FFDD.idFaltaFuncionario
        ReportingHelper.Reporting_FK_ComunicacaoFaltaFuncionario = FFDD.idComunicacaoFalta

    End Sub
    ''' <summary>
    ''' Repeats the report ids and then opens a window chosen by user type.
    ''' </summary>
    Private Sub DGListaFaltasDocente_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGListaFaltasDocente.CellDoubleClick

        If e.ColumnIndex = -1 Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        Dim FFDD As FaltaDocente = DGListaFaltasDocente.Rows(e.RowIndex).Tag
        ReportingHelper.Reporting_FK_FaltaFuncionario = FFDD.idFaltaFuncionario
        ReportingHelper.Reporting_FK_ComunicacaoFaltaFuncionario = FFDD.idComunicacaoFalta

        Dim falta As Boolean = (FFDD.idFaltaFuncionario <> 0) And (FFDD.DataDespacho = "")
        Dim marcacao As Boolean = CBool(FFDD.idFaltaFuncionario)

        ' Professors and auxiliary staff get the V2 flow when the school uses manager supervision,
        ' otherwise the full detail window with no access profile.
        If UserHelper.TipoUtilizadorProgramaProfessor Or UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente Then

            If (UserHelper.Escola_ComunFaltasFluxoGestorSuperv) Then

                Call Me.AbreJanelasDocente_V2(FFDD)

            Else

                Dim F As New JFaltasCompletaDocente() With {.idComunicacaoFalta = FFDD.idComunicacaoFalta, .idFaltaFuncionario = FFDD.idFaltaFuncionario}
                AddHandler F.GravouDados, AddressOf ActualizaLinhaCompleta
                F.PopulateForm(Nothing, _PK_Pessoal)
                F.ShowDialog()

            End If

        Else

            ' Other users can open a record only once it has a dispatch date, unless they are
            ' administrators.
            If FFDD.DataDespacho <> "" Or UserHelper.TipoUtilizadorProgramaAdministrador Then
                Dim F As New JFaltasCompletaDocente() With {.idComunicacaoFalta = FFDD.idComunicacaoFalta, .idFaltaFuncionario = FFDD.idFaltaFuncionario}
                AddHandler F.GravouDados, AddressOf ActualizaLinhaCompleta
                F.PopulateForm(confp, _PK_Pessoal)
                F.ShowDialog()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Select Case True takes the first true branch. Example: idFaltaFuncionario 0,
    ''' Autorizacao_Falta "A" and Despacho_Falta "I" open the dispatch detail with absence id 0.
    ''' </summary>
    Private Sub AbreJanelasDocente_V2(ByVal detalhe As FaltaDocente)

        Dim comunicacao As DTOComunicacaoFaltas = New FaltasServiceNew().GetComunicacaoFalta(detalhe.idComunicacaoFalta, Me.PK_Pessoal)

        Select Case True

            ' A recorded absence always opens the dispatch detail with its id, whatever the
            ' authorization state.
            Case detalhe.idFaltaFuncionario > 0

                Dim frm As JDespachoFalta_V2 = New JDespachoFalta_V2() With {.Text = "DETALHE DO REGISTO DA FALTA"}
                frm.PopulateForm(True, detalhe.idComunicacaoFalta, comunicacao, Me.PK_Pessoal, Me._FKPessoalGestor, Me.Anolectivo, True, detalhe.idFaltaFuncionario)
                frm.ShowDialog()

            Case detalhe.Autoriza, comunicacao.Autorizacao_Falta = "A"

                ' Refused or rectify dispatches show the dispatch detail; any other authorized
                ' communication goes to manager analysis.
                If comunicacao.Despacho_Falta = "I" OrElse comunicacao.Despacho_Falta = "R" Then

                    Dim frm As JDespachoFalta_V2 = New JDespachoFalta_V2() With {.Text = "DETALHE DO REGISTO DA FALTA"}
                    frm.PopulateForm(True, detalhe.idComunicacaoFalta, comunicacao, Me.PK_Pessoal, Me._FKPessoalGestor, Me.Anolectivo, True, 0)
                    frm.ShowDialog()

                Else

                    Dim frm As JAnaliseFaltaGestor = New JAnaliseFaltaGestor()
                    frm.PopulateForm(True, detalhe.idComunicacaoFalta, comunicacao, Me.PK_Pessoal, Me._FKPessoalGestor, Me.Anolectivo, True)
                    frm.ShowDialog()

                End If

            ' Not yet authorized: the communication stays editable, and saving reloads the grid.
            Case Else

                Dim frm As JComunicacao_V2 = New JComunicacao_V2()
                Dim Utils As New PessoalService
                Dim EmailGestor As String = Utils.GetEmailFuncionario(Me._FKPessoalGestor, True)

                AddHandler frm.GravouDados, AddressOf Me.FillDGListaFaltasDocente
                frm.PopulateForm(True, detalhe.idComunicacaoFalta, Me.PK_Pessoal, Me._FKPessoalGestor, EmailGestor, Me.Anolectivo, False)
                frm.ShowDialog()

        End Select

    End Sub

    Private Sub btNovaComunicacao_Click(sender As Object, e As EventArgs) Handles btNovaComunicacao.Click

        ' The manager flow needs both a manager and a non-blank manager email before a new
        ' communication can be started.
        If UserHelper.Escola_ComunFaltasFluxoGestorSuperv Then

            If Me._FKPessoalGestor = 0 Then

                MyMsg.W("Não tem gestor atribuido." & vbNewLine & "Não é possivel comunicar faltas")

            Else

                Dim Utils As New PessoalService
                Dim EmailGestor As String = Utils.GetEmailFuncionario(Me._FKPessoalGestor, True)

                If Trim(EmailGestor) = "" Then

                    MyMsg.W("O(A) seu/sua gestor(a) não têm email associado." & vbNewLine & "Não é possivel comunicar faltas")

                Else

                    Dim F As New JComunicacao_V2
                    AddHandler F.GravouDados, AddressOf Me.FillDGListaFaltasDocente
                    ' Id 0 opens a new communication; the year is the integer value of the first
                    ' four characters of the year text.
                    F.PopulateForm(True, 0, Me._PK_Pessoal, Me._FKPessoalGestor, EmailGestor, CInt(Strings.Left(UserHelper.AnoLectivoTexto, 4)), False)
                    F.ShowDialog()

                End If

            End If

        Else

            ' Without the manager flow, a new communication is opened with id 0 for the current
            ' year and person.
            Dim F As New JComunicacaoDocente With {.PK_ComunicacaoFalta = 0, .Ano_Lectivo = Anolectivo, .PK_Pessoal = PK_Pessoal}
            AddHandler F.GravouDados, AddressOf FillDGListaFaltasDocente
            F.PopulateForm(False)
            F.ShowDialog()

        End If

    End Sub
    Private Sub btApagarComunicacao_Click(sender As Object, e As EventArgs) Handles btApagarComunicacao.Click

        ' Deleting needs a selected row.
        If DGListaFaltasDocente.CurrentRow Is Nothing Then
            Utils.MostraMessageBox("Apagar Comunicação Falta", "Não seleccionou a Comunicação que pretende apagar.")
            Exit Sub
        End If
        Dim FFDD As FaltaDocente = DGListaFaltasDocente.CurrentRow.Tag
        Dim Ccom As New InovarDal.DALPESSOAL.ComunicacaoFalta(FFDD.idComunicacaoFalta)

        ' Only communications with authorization "P" can be deleted, except by administrators.
        If Ccom.Autorizacao <> "P" And Not UserHelper.TipoUtilizadorProgramaAdministrador Then
            Utils.MostraMessageBox("Apagar Comunicação Falta", "Não pode apagar esta comunicação.")
            Exit Sub
        End If

        Dim f As New MyYesOrNoMessageBox() With {.TituloMensagem = "Apagar Comunicação Falta",
                                                     .ConteudoMensagem = "Apagar a Comunicação selecionada?"}
        ' The deletion runs only when the user confirms with Yes.
        AddHandler f.BotaoSimClicked, AddressOf ApagaComunicacao
        f.ShowDialog()

    End Sub
    ''' <summary>
    ''' Reads CurrentRow again at confirmation time, so it deletes whatever row is selected then,
    ''' and reloads the grid afterwards.
    ''' </summary>
    Private Sub ApagaComunicacao()
        Dim FFDD As FaltaDocente = DGListaFaltasDocente.CurrentRow.Tag

        ServicoFaltas.ApagaComunicacaoFalta(FFDD.idComunicacaoFalta, UserHelper.LogUtilizadorIP)
        FillDGListaFaltasDocente()
    End Sub
    ''' <summary>
    ''' Updates the current row and its tagged object in place instead of reloading, so it depends
    ''' on the double-clicked row still being current when the dialog saves.
    ''' </summary>
    Private Sub ActualizaLinhaCompleta(TipoAutorizacao As String, DataAutorizacao As String,
                                       IDFaltaFuncionario As Integer, Tempos As String, Falta As String, TipoDespacho As String)
        Dim LinhaActual As DataGridViewRow = DGListaFaltasDocente.CurrentRow
        Dim FFDD As FaltaDocente = LinhaActual.Tag

        FFDD.DataAutorizacao = DataAutorizacao
        FFDD.TipoAutorizacao = TipoAutorizacao
        FFDD.TipoFalta = Falta
        FFDD.idFaltaFuncionario = IDFaltaFuncionario

        'Alterar em funcao da alteracao na Base de dados
        FFDD.TipoDespacho = "--"
        FFDD.DataDespacho = ""
        If TipoDespacho <> "" Then
            FFDD.DataDespacho = Date.Now.ToShortDateString
            FFDD.TipoDespacho = TipoDespacho
        End If
        ' A count of "0" is stored and shown as "--", the same as in the grid fill.
        If Tempos = "0" Then
            FFDD.NumeroTempos = "--"
            DGListaFaltasDocente.CurrentRow.Cells("dgtTempos").Value = "--"
        Else
            FFDD.NumeroTempos = Tempos
            DGListaFaltasDocente.CurrentRow.Cells("dgtTempos").Value = Tempos
        End If
        ' The cell named dgtDataAutorizacao receives the authorization type, and dgtDataDespacho
        ' receives the dispatch type or "--".
        DGListaFaltasDocente.CurrentRow.Cells("dgtDataAutorizacao").Value = TipoAutorizacao
        DGListaFaltasDocente.CurrentRow.Cells("dgtTipo").Value = Falta
        DGListaFaltasDocente.CurrentRow.Cells("dgtDataDespacho").Value = "--"
        If TipoDespacho <> "" Then
            DGListaFaltasDocente.CurrentRow.Cells("dgtDataDespacho").Value = TipoDespacho
        End If

        LinhaActual.Tag = FFDD

    End Sub


    ''' <summary>
    ''' Inovar users get a built-in full-access profile; all others look up their profile by Grupo
    ''' and NomeDescritivo.
    ''' </summary>
    Private Sub DefineAcesso()

        If UserHelper.TipoUtilizadorProgramaInovar = True Then
            confp = New configuracaodeAcesso(0, "", 0, "", "", True, True, True, False, "")

            ' For Inovar users, both buttons are hidden unless executive authorization of absences
            ' is enabled.
            If UserHelper.ConfigAutorizacaoFaltasExecutivo = False Then
                btApagarComunicacao.Visible = False
                btNovaComunicacao.Visible = False
            End If
        Else
            confp = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)

            ' First true case wins: administrators may delete only, services may create only,
            ' executives may do neither, and professors or auxiliary staff may do both.
            Select Case True

                Case UserHelper.TipoUtilizadorProgramaAdministrador
                    btApagarComunicacao.Visible = True
                    btNovaComunicacao.Visible = False

                Case UserHelper.TipoUtilizadorProgramaServicos

                    btApagarComunicacao.Visible = False
                    btNovaComunicacao.Visible = True

                Case UserHelper.TipoUtilizadorProgramaExecutivo

                    btApagarComunicacao.Visible = False
                    btNovaComunicacao.Visible = False

                Case Else

                    btApagarComunicacao.Visible = (UserHelper.TipoUtilizadorProgramaProfessor OrElse UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente)
                    btNovaComunicacao.Visible = (UserHelper.TipoUtilizadorProgramaProfessor OrElse UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente)

            End Select

            ' Both buttons are hidden when neither executive authorization nor the manager flow is
            ' enabled, overriding the user-type choice above.
            If (Not UserHelper.ConfigAutorizacaoFaltasExecutivo) And (Not UserHelper.Escola_ComunFaltasFluxoGestorSuperv) Then

                btApagarComunicacao.Visible = False
                btNovaComunicacao.Visible = False

            End If

        End If


    End Sub
    ''' <summary>
    ''' Opens the absence summary for the same person shown in the grid.
    ''' </summary>
    Private Sub btResumoFaltas_Click(sender As Object, e As EventArgs) Handles btResumoFaltas.Click

        Dim j As JResumoFaltas = New JResumoFaltas()
        j.PopulateForm(True, PK_Pessoal)
        j.ShowDialog()

    End Sub
End Class
