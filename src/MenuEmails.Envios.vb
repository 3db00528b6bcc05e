' Lets a user pick staff from a grid and e-mail them either a free-text message with uploaded
' attachments or a message carrying PDF reports built per person, and records every attempt.
' PopulateForm runs once per refresh flag. It copies school, SMTP and user settings from
' UserHelper into fields, fills the staff grid, the report grid and the year/month combos, and
' then applies access rights. Both send paths validate, ask for confirmation and run their sending
' routine through StartAsyncTask, whose completion callback shows the exception text, the
' per-person failures or a success message. Inicio keeps the checkbox and combo handlers from
' reloading the grid while the form is being filled. _LpksPessoalFalhouEmail carries the failed
' recipients from a send into the reset that follows it.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports System.Drawing
Imports ManageExcel.MyExcel.Enums
Imports System.Linq
Imports InovarServices.DALDTOs
Imports InovarDal
Imports InovarServices
Imports InovarMais.Core.Extensions


Partial Public Class MenuEmails
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Together with NomeDescritivo, this string is the key DefineAcesso uses to find the user's
    ''' profile entry (DescMenuPai / DescSubMenu), so changing either value detaches the form from
    ''' its matching permissions.
    ''' </summary>
    Public ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Emails"
        End Get
    End Property


#Region "NEED REFRESH"
    ''' <summary>
    ''' Setting True makes the next PopulateForm reload everything; while it is False, PopulateForm
    ''' does nothing.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public WriteOnly Property _NeedRefresh() As Boolean
        Set(value As Boolean)
            needRefresh = value
        End Set
    End Property
#End Region

#Region "PopulateForm"
    ''' <summary>
    ''' Works only while needRefresh is set and clears it at the end, so repeated calls are cheap
    ''' until _NeedRefresh is set again. Inicio is raised for the whole run so that the click and
    ''' SelectedValueChanged handlers fired by the filling below do not call FillDGListaPessoal
    ''' again.
    ''' </summary>
    Public Sub PopulateForm()
        If needRefresh Then
            Inicio = True
            Cursor = Cursors.WaitCursor

            ' The send routines, the validators and ConstroiMapaPDF read these cached fields
            ' rather than UserHelper, so everything they use must be copied here before a send can
            ' start.
            _UsarEmailInstitucional = UserHelper.UsarEmailInstitucionalComunicacoes
            _UsaGestaoProcessos = UserHelper.EscolaUsaGestaoProcessos
            _UtilizadorLog = UserHelper.LogUtilizadorIP

            ' The staff grid is filled before the combos are rebuilt, so with chkSoVencimentos
            ' ticked the payroll filter uses whatever year and month the combos hold at this
            ' moment (0 on a first load, when nothing is selected yet).
            FillDGListaPessoal()
            PreencheListaMapasPDF()
            PreencheComboAnos()
            ' Preselects the active payroll year; because Inicio is still True, the
            ' SelectedValueChanged this raises does not reload the grid.
            cmbAno.SelectedValue = UserHelper.VencimentosAnoActivo
            PreencheComboMeses()
            cmbMes.SelectedValue = UserHelper.VencimentosMesActivo

            ' _email is the sender of plain e-mails and both validators refuse to send when it is
            ' blank. Administrators use the school address, and other users use the address of
            ' their own staff record.
            If UserHelper.TipoUtilizadorProgramaAdministrador Then
                _email = UserHelper.EscolaEmailEscola
            Else
                _email = sPessoal.GetEmailFuncionario(UserHelper.TipoIDUtilizadorProgramaPKPessoal, True)
            End If
            ' The school address is a fallback only for users with no linked staff record (PK 0).
            ' A user who has a staff record without an address keeps a blank sender.
            If Trim(_email) = "" AndAlso UserHelper.TipoIDUtilizadorProgramaPKPessoal = 0 Then
                _email = UserHelper.EscolaEmailEscola
            End If
            _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao

            _CodEscolaMISI = UserHelper.EscolaCodigoEscolaMISI

            _EmailSMTP = UserHelper.EmailSMTP
            _EmailLoginSMTP = UserHelper.EmailLoginSMTP
            _EmailPasswSMTP = UserHelper.EmailPasswSMTP
            _EmailPortaSMTP = UserHelper.EmailPortaSMTP
            _EmailSSL = UserHelper.EmailSSL
            _EmailNomeAmigavel = UserHelper.EmailNomeAmigavel
            _EmailResponderPara = UserHelper.EmailResponderPara
            _TipoUtilizadorProgramaNome = UserHelper.TipoUtilizadorProgramaNome
            _TipoIDUtilizadorProgramaPKUtilizador = UserHelper.TipoIDUtilizadorProgramaPKUtilizador
            _TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma
            _TipoIDUtilizadorProgramaPKPessoal = UserHelper.TipoIDUtilizadorProgramaPKPessoal

            ' Stored with every log entry written by GravaEmailEnviado, together with the user's
            ' name and type.
            _EnderecoIP = UserHelper.GetCallerIp(Me.Context)
            _IDEscola = UserHelper.IDDaEscola
            _MoradaEscola = UserHelper.EscolaMoradaEscola
            _EscolaLocalidadeImpressaoEscola = UserHelper.EscolaLocalidadeImpressaoEscola
            _CodPostalEscola = UserHelper.EscolaCodigoPostalEscola
            _TelefoneEscola = UserHelper.EscolaTelefoneEscola
            _FaxEscola = UserHelper.EscolaFaxEscola
            _EmailEscola = UserHelper.EscolaEmailEscola
            _EmailParaVencimentos = UserHelper.EscolaEmailVencimentos
            _Logotipos = UserHelper.LogotiposRelatoriosDataTable

            ' Converted to an image once here; PE011 and PE30 receive this image, while the other
            ' reports get the _Logotipos table.
            _LogotipoEscola = UserHelper.LogotiposRelatoriosPessoal.Logotipo_Escola.ToImage()

            _NIFEscola = UserHelper.EscolaNIFEscola
            _NomeEscola = UserHelper.EscolaNomeEscola

            _EscolaMultiMoeda = UserHelper.EscolaMultiMoeda

            _LogIP = UserHelper.LogIPAdress
            _Angola = UserHelper.EscolaPortuguesaAngola

            ' The report e-mails are sent from, and reply to, the text of this box rather than the
            ' field, so an edit made by the user changes the sender for that send.
            txtEmailParaVencimentos.Text = _EmailParaVencimentos

            ' Only Inovar_Base users get the tab with the full e-mail log, and it is filled only
            ' for them.
            If UserHelper.TipoUtilizadorProgramaInovar_Base Then
                tbEmailsEnviadosInovar.Visible = True
                FilLEmailsLog()
            Else
                tbEmailsEnviadosInovar.Visible = False
            End If

            ' Runs last so that the send buttons' visibility reflects the profile after everything
            ' else is loaded.
            DefineAcesso()

            Cursor = Cursors.Default
            needRefresh = False
            Inicio = False
        End If
    End Sub
#End Region

#Region "Combos, limpar, fill DG, seleccionar/nao tudo"
    ''' <summary>
    ''' Rebuilds the staff grid, which drops every tick. Each row's Tag holds its DTOListaPessoal,
    ''' and the send, selection and history routines read PK_Pessoal, NumProcesso, Nome and Docente
    ''' back from it.
    ''' </summary>
    Public Sub FillDGListaPessoal()
        Cursor = Cursors.WaitCursor
        DGPessoal.Clear()
        Dim XTipo As Integer = 0

        Dim lItens As New List(Of DTOListaPessoal)
        Dim lItensFiltrados As New List(Of Integer)
        Label1.Visible = True
        TxtNumeroProcesso.Visible = True
        ' The first ticked box wins: chkPD gives type 1, chkPND gives 2, and neither gives 0.
        ' Their click handlers keep the two boxes exclusive.
        Select Case True
            Case chkPD.Checked
                XTipo = 1
            Case chkPND.Checked
                XTipo = 2
        End Select


        ' When the box is not ticked, lItensFiltrados stays empty, and the OrElse in the loop
        ' below skips the Contains test.
        If chkSoVencimentos.Checked Then
            Dim IDAno As Integer = 0
            Dim IDMes As Integer = 0
            If Not cmbAno.SelectedItem Is Nothing Then IDAno = cmbAno.SelectedValue
            If Not cmbMes.SelectedItem Is Nothing Then IDMes = cmbMes.SelectedValue


            ' Missing combo selections pass 0 as the year or month to the payroll service.
            lItensFiltrados = New InovarServices.Pessoal.UtilVencimentosService().DaListaFuncionariosComVencimentoProcessado(UserHelper.IDDaEscola, IDAno, IDMes)
        End If

        ' Administrators get the full list. Other users get it too, unless the school uses process
        ' management and they are not the payroll responsible, in which case the list is
        ' restricted by their own staff PK. A user who is Inovar but not an administrator matches
        ' neither case, so lItens stays empty.
        Select Case True
            Case UserHelper.TipoUtilizadorProgramaAdministrador
                lItens = sPessoal.DaListaPessoal(Not chkInativo.Checked, XTipo)
            Case Not (UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaInovar)
                If UserHelper.EscolaUsaGestaoProcessos AndAlso UserHelper.EscolaGestProcVencFKResponsavel <> UserHelper.TipoIDUtilizadorProgramaPKPessoal Then
                    lItens = sPessoal.DaListaPessoalParaAdministrativo(Not chkInativo.Checked, UserHelper.TipoIDUtilizadorProgramaPKPessoal, XTipo)
                Else
                    lItens = sPessoal.DaListaPessoal(Not chkInativo.Checked, XTipo)
                End If
        End Select

        For Each itm As DTOListaPessoal In lItens
            If Not chkSoVencimentos.Checked OrElse lItensFiltrados.Contains(itm.PK_Pessoal) Then
                ' The address column shows the institutional or the personal address according to
                ' the setting, and both senders read the recipient from this column, so the
                ' setting decides where each e-mail goes.
                Dim XEmail = (If(_UsarEmailInstitucional, itm._EmailInstitucional, itm.E_Mail))
                DGPessoal.Rows.Add(itm.NumProcesso, itm.Nome, XEmail, itm.Docente)
                Dim myRow = DGPessoal.LastRow
                myRow.Tag = itm
                If itm.Campo_Extra = "X" Then myRow.DefaultCellStyle.BackColor = Color.Orange
                ' A blank address in the column in use makes the tick cell read-only and grey.
                ' Every bulk-tick routine and the double-click toggle skip read-only cells, so
                ' such staff cannot be ticked and no send is attempted for them.
                If _UsarEmailInstitucional Then
                    If Trim(itm._EmailInstitucional) = "" Then
                        With myRow.Cells(dgtEnviar.Name)
                            .ReadOnly = True
                            .Style.BackColor = Color.Gainsboro
                        End With
                    End If
                Else
                    If Trim(itm.E_Mail) = "" Then
                        With myRow.Cells(dgtEnviar.Name)
                            .ReadOnly = True
                            .Style.BackColor = Color.Gainsboro
                        End With
                    End If
                End If
            End If
        Next
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills cmbAno with the calendar years the payroll service returns, and cmbAnoLetivo with
    ''' school years derived from them. For each year Y, the school years Y-1/Y and Y/Y+1 are added
    ''' with IDs Y-1 and Y, so the years Y and Y+1 yield Y-1/Y, Y/Y+1 and Y+1/Y+2, each once.
    ''' </summary>
    Public Sub PreencheComboAnos()
        Dim svenc As New InovarServices.Pessoal.UtilVencimentosService

        cmbAno.DataSource = Nothing
        cmbAno.Items.Clear()
        Dim OutputTable As New DataTable
        OutputTable.Columns.Add("ID", GetType(Integer))
        OutputTable.Columns.Add("Valor", GetType(String))
        Dim OutputTableLetivo As New DataTable
        OutputTableLetivo.Columns.Add("ID", GetType(Integer))
        OutputTableLetivo.Columns.Add("Valor", GetType(String))
        Dim lAnos = svenc.DaListaAnosParaFazerVencimento(UserHelper.IDDaEscola)
        For i = 0 To lAnos.Count - 1
            OutputTable.Rows.Add(lAnos(i), lAnos(i))
            ' DataTable.Select on the ID column keeps a school year that is shared by two
            ' neighbouring calendar years from being added twice.
            If OutputTableLetivo.Select("ID = " & (lAnos(i) - 1) & "").Length = 0 Then
                OutputTableLetivo.Rows.Add(lAnos(i) - 1, (lAnos(i) - 1) & "/" & lAnos(i))
            End If
            If OutputTableLetivo.Select("ID = " & (lAnos(i)) & "").Length = 0 Then
                OutputTableLetivo.Rows.Add(lAnos(i), lAnos(i) & "/" & lAnos(i) + 1)
            End If
        Next

        OutputTable.AcceptChanges()
        OutputTableLetivo.AcceptChanges()

        ' The school-year table is ordered by ID through the Sort extension before it is bound.
        Dim sortedTbl As DataTable = OutputTableLetivo.Sort("ID", False).ToTable()

        FillCombo(cmbAno, OutputTable, "Valor", "ID")

        FillCombo(cmbAnoLetivo, sortedTbl, "Valor", "ID")

        ' Both combos start with no selection. PopulateForm then sets cmbAno, while cmbAnoLetivo
        ' stays empty until the user picks one, which BadDataOnEmailComMapas requires when PE085
        ' is ticked.
        cmbAno.SelectedItem = Nothing
        cmbAnoLetivo.SelectedItem = Nothing

        cmbAno.Tag = -1000
        cmbAnoLetivo.Tag = -1000

    End Sub
    ''' <summary>
    ''' The ID is the month number from 1 to 12, which EnviarEmailMapas passes as mes to the
    ''' reports; the text comes from DaNomeMes.
    ''' </summary>
    Public Sub PreencheComboMeses()

        cmbMes.DataSource = Nothing
        cmbMes.Items.Clear()
        Dim OutputTable As New DataTable
        OutputTable.Columns.Add("ID", GetType(Integer))
        OutputTable.Columns.Add("Valor", GetType(String))
        For f = 1 To 12
            OutputTable.Rows.Add(f, DaNomeMes(f, False))
        Next
        OutputTable.AcceptChanges()
        FillCombo(cmbMes, OutputTable, "Valor", "ID")

        cmbMes.SelectedItem = Nothing

        cmbMes.Tag = -1000
    End Sub
    ''' <summary>
    ''' The code column chooses the builder in ConstroiMapaPDF, and the suffix letters choose the
    ''' variant of the salary receipt (A, D and a final F). When EscolaPortuguesaAngola is set, the
    ''' D and A variants are left out.
    ''' </summary>
    Private Sub PreencheListaMapasPDF()

        ''--PE011 = Declaração
        ''--PE030 = Recibo de Vencimento
        ''--PE031 = Retenção na fonte
        ''--PE048 = Mapa de falta não justificada
        ''--PE077 = Lista de antiguidade
        Dim OutputTable As New DataTable
        OutputTable.Columns.Add("CodigoMapa", GetType(String))
        OutputTable.Columns.Add("Designacao", GetType(String))
        OutputTable.AcceptChanges()
        OutputTable.Rows.Add("PE011", "Declaração")
        OutputTable.Rows.Add("PE030", "Recibo de Vencimento")
        If Not UserHelper.EscolaPortuguesaAngola Then
            OutputTable.Rows.Add("PE030D", "Recibo de Vencimento - Detalhado")
            OutputTable.Rows.Add("PE030A", "Recibo de Vencimento - Com Férias/Natal em separado")
        End If
        OutputTable.Rows.Add("PE030F", "Recibo de Vencimento (com FF)")
        If Not UserHelper.EscolaPortuguesaAngola Then
            OutputTable.Rows.Add("PE030DF", "Recibo de Vencimento - Detalhado (com FF)")
            OutputTable.Rows.Add("PE030AF", "Recibo de Vencimento - Com Férias/Natal em separado (com FF)")
        End If
        OutputTable.Rows.Add("PE031", "IRS - Retenção na Fonte")
        ' These three rows share the code PE031 and differ only in designation. ConstroiMapaPDF
        ' looks for "Globais" and "A3" in that text, so rewording a designation changes which
        ' variant is built.
        OutputTable.Rows.Add("PE031", "IRS - Retenção na Fonte - (Com Valores Globais)")
        OutputTable.Rows.Add("PE031", "IRS - Retenção na Fonte - (Dividir categoria A3 e A4)")
        OutputTable.Rows.Add("PE048", "Mapa de Faltas Não Justificadas")
        OutputTable.Rows.Add("PE077", "Lista de Antiguidade")
        OutputTable.Rows.Add("PE085", "Licença Para Férias")
        OutputTable.Rows.Add("PE085A", "Licença Para Férias - Com tempos/horas remanescentes ")

        DGMapas.Clear()
        For Each row As System.Data.DataRow In OutputTable.Rows
            DGMapas.Rows.Add(row("CodigoMapa"), row("Designacao"), False)
        Next
    End Sub

    ''' <summary>
    ''' Unticks the other type box so that only one type filter applies, then reloads the grid.
    ''' </summary>
    Private Sub chkPD_Click(sender As System.Object, e As System.EventArgs) Handles chkPD.Click
        If Not Inicio Then
            If chkPD.Checked Then chkPND.Checked = False
            FillDGListaPessoal()
        End If
    End Sub

    Private Sub chkPND_Click(sender As System.Object, e As System.EventArgs) Handles chkPND.Click
        If Not Inicio Then
            If chkPND.Checked Then chkPD.Checked = False
            FillDGListaPessoal()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid with active or inactive staff; the grid shows active staff while the box is
    ''' unticked.
    ''' </summary>
    Private Sub chkNaoActivo_Click(sender As System.Object, e As System.EventArgs) Handles chkInativo.Click
        If Not Inicio Then
            FillDGListaPessoal()
        End If
    End Sub

    ''' <summary>
    ''' Numeric text is compared as a string with the first column, so "007" does not match process
    ''' 7. A match is selected, ticked and, on the sent-mails tab, its history is shown. Any other
    ''' text is a name search run through the service, which can return staff that the grid's
    ''' current filters hide; SeleccionaPessoal then finds no row and changes nothing.
    ''' </summary>
    Private Sub TxtNumeroProcesso_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles TxtNumeroProcesso.EnterKeyDown
        If Trim(TxtNumeroProcesso.Text) = "" Or Inicio Then
            Return
        Else
            Dim bFound As Boolean = False

            If IsNumeric(TxtNumeroProcesso.Text) Then
                For Each row As DataGridViewRow In DGPessoal.Rows
                    If CStr(row.Cells(0).Value) = TxtNumeroProcesso.Text Then
                        bFound = True
                        DGPessoal.MoveRowAndSelect(row.Index, 0)
                        DGPessoal.CurrentRow.Cells(DGTEnviar.Name).Value = True
                        If TABEnviarEmail.SelectedTab.Name = tbEmailsEnviados.Name Then
                            ClicouCelulaParaMostrarEmailsEnviados()
                        End If
                        Return
                    End If
                Next

                If Not bFound Then
                    MostraMessageBox("Procurar", "Processo inválido.")
                Else
                    Return
                End If
            Else
                Dim lstResultados As New List(Of DTOProcuraPessoal)
                ' chamar o repositório com o nome e o estado
                lstResultados = sPessoal.DaListaPessoalFiltroNome(TxtNumeroProcesso.Text, Not chkInativo.Checked)
                Select Case True
                    Case lstResultados.Count = 0
                        MostraMessageBox("Procurar", "Nome não existente.")
                        Return
                    Case lstResultados.Count = 1
                        ' temos apenas um elemento -> selecionamo-lo
                        Call SeleccionaPessoal(lstResultados(0).Processo)
                        Return
                    ' With several matches, the result dialog raises EscolheuElemento with the
                    ' chosen process number, which is handled by the same SeleccionaPessoal used
                    ' for a single match.
                    Case Else
                        ' temos N elementos -> apresentar a janela com a lista de elementos e mandá-la seleccionar
                        Dim frmSelectProc As New JResultadosDaPesquisa With {.Lista_Resultados = lstResultados}
                        AddHandler frmSelectProc.EscolheuElemento, AddressOf SeleccionaPessoal
                        frmSelectProc.PopulateForm()
                        frmSelectProc.ShowDialog()
                End Select

            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the row by process number in the first column, selects and ticks it, and refreshes the
    ''' history when its tab is open. A process that is not in the grid is ignored without a
    ''' message.
    ''' </summary>
    Private Sub SeleccionaPessoal(ByVal Processo As Integer)
        For Each row As DataGridViewRow In DGPessoal.Rows
            If CInt(row.Cells(0).Value) = Processo Then
                DGPessoal.MoveRowAndSelect(row.Index, 0)
                DGPessoal.CurrentRow.Cells(DGTEnviar.Name).Value = True
                If TABEnviarEmail.SelectedTab.Name = tbEmailsEnviados.Name Then
                    ClicouCelulaParaMostrarEmailsEnviados()
                End If
                Return
            End If
        Next

    End Sub
    ''' <summary>
    ''' Runs after a send. When no recipient failed, it clears the subject, body and attachments and
    ''' unticks everyone. Otherwise it keeps the message and leaves only the failed staff ticked, so
    ''' sending again retries just them.
    ''' </summary>
    Private Sub LimpaCamposEmailNormal()
        If _LpksPessoalFalhouEmail.Count = 0 Then
            txtEmailNormalAssunto.Text = ""
            txtEmailNormalTexto.Text = ""
            lAnexosEmailNormal.Clear()
            DGEmailNormalAnexos.Clear()
            SeleccionaNaoSeleccionaFuncionarios(False)
        Else
            SeleccionaNaoSeleccionaFuncionarios(_LpksPessoalFalhouEmail, False)
        End If

    End Sub
    ''' <summary>
    ''' Same reset for the report e-mail; the ticked reports and the payroll address are kept in
    ''' both cases.
    ''' </summary>
    Private Sub LimpaCamposEmailMapas()
        If _LpksPessoalFalhouEmail.Count = 0 Then
            txtAssuntoEmailMapas.Text = ""
            txtTextoEmailMapas.Text = ""

            SeleccionaNaoSeleccionaFuncionarios(False)
        Else
            SeleccionaNaoSeleccionaFuncionarios(_LpksPessoalFalhouEmail, False)
        End If

    End Sub

    ''' <summary>
    ''' Collects every problem into one message and shows it once, returning True to abort the send.
    ''' One ticked row is enough to pass the recipient check.
    ''' </summary>
    Private Function BadDataOnEmailNormal() As Boolean
        Dim sErr As String = ""
        Dim Sel As Boolean = False

        If Trim(_email) = "" Then
            sErr = "Não existe Email do Remetente." & Chr(13) & Chr(10)
        End If

        For Each row As DataGridViewRow In DGPessoal.Rows
            If CBool(row.Cells(DGTEnviar.Name).Value) Then
                Sel = True
                Exit For
            End If
        Next
        If Sel = False Then
            sErr = sErr & "Não indicou nenhum Funcionário/Docente." & Chr(13) & Chr(10)
        End If
        If Trim(txtEmailNormalAssunto.Text) = "" Then
            sErr = sErr & "Não indicou o Assunto do Email." & Chr(13) & Chr(10)
        End If

        If sErr = "" Then
            BadDataOnEmailNormal = False
        Else
            MostraMessageBox("Email", sErr)
            BadDataOnEmailNormal = True
        End If
    End Function
    ''' <summary>
    ''' Adds to the plain checks a payroll sender address, at least one ticked report, and a school
    ''' year whenever PE085 is ticked. SelAno being True means that year is missing.
    ''' </summary>
    Private Function BadDataOnEmailComMapas() As Boolean
        Dim sErr As String = ""
        Dim Sel As Boolean = False
        Dim SelMapa As Boolean = False
        Dim SelAno As Boolean = False

        If Trim(_email) = "" Then
            sErr = "Não existe Email do Remetente." & Chr(13) & Chr(10)
        End If
        If Trim(txtEmailParaVencimentos.Text) = "" Then
            sErr = sErr & "Não existe Email Institucional para vencimentos." & Chr(13) & Chr(10)
            Me.txtEmailParaVencimentos.Focus()
        End If
        For Each row As DataGridViewRow In DGPessoal.Rows
            If CBool(row.Cells(DGTEnviar.Name).Value) Then
                Sel = True
                Exit For
            End If
        Next
        For Each row As DataGridViewRow In DGMapas.Rows
            If CBool(row.Cells(DGTEscolherMapa.Name).Value) Then
                SelMapa = True
                Exit For
            End If
        Next
        ' Only the exact code PE085 demands a school year; PE085A without one falls back to the
        ' calendar year in ConstroiMapaPDF.
        For Each row As DataGridViewRow In DGMapas.Rows
            If CBool(row.Cells(DGTEscolherMapa.Name).Value) Then
                If UCase(CStr(row.Cells(DGTCodigo.Name).Value)) = "PE085" Then
                    If cmbAnoLetivo.SelectedItem Is Nothing Then
                        SelAno = True
                        Exit For
                    End If
                End If
            End If
        Next
        If Sel = False Then
            sErr = sErr & "Não indicou nenhum Funcionário/Docente." & Chr(13) & Chr(10)
        End If
        If SelMapa = False Then
            sErr = sErr & "Não indicou nenhum Relatório." & Chr(13) & Chr(10)
        End If
        If Trim(txtAssuntoEmailMapas.Text) = "" Then
            sErr = sErr & "Não indicou o Assunto do Email." & Chr(13) & Chr(10)
        End If
        If SelAno Then
            sErr = sErr & "Não indicou o Ano Letivo." & Chr(13) & Chr(10)
        End If
        If sErr = "" Then
            BadDataOnEmailComMapas = False
        Else
            MostraMessageBox("Email", sErr)
            BadDataOnEmailComMapas = True
        End If
    End Function
#End Region

#Region "Enviar Email Normal"

    ''' <summary>
    ''' ErrosEnvioNormal is cleared before validation so that a previous send's failures are not
    ''' shown again. The send itself starts only from the Yes button of the confirmation box.
    ''' </summary>
    Private Sub btEnviarEmailNormal_Click(sender As System.Object, e As System.EventArgs) Handles btEnviarEmailNormal.Click
        ErrosEnvioNormal = ""

        If BadDataOnEmailNormal() Then Exit Sub
        Dim MyMessageBox As New MyYesOrNoMessageBox With {.TituloMensagem = "Email", .ConteudoMensagem = "Confirma o envio do email para o(s) Funcionário(s)/Docente(s) indicados?"}
        AddHandler MyMessageBox.BotaoSimClicked, AddressOf AbrePopupProgressoEmailNormal
        MyMessageBox.ShowDialog()

    End Sub
    ''' <summary>
    ''' Resets the exception text and the failure list that EnviarEmailNormal fills, then runs
    ''' EnviarEmailNormal as the async task with MostraResultadoEmailNormal as its completion
    ''' callback.
    ''' </summary>
    Private Sub AbrePopupProgressoEmailNormal()
        _ErroBarraProgresso = ""
        _LpksPessoalFalhouEmail.Clear()
        StartAsyncTask(AddressOf EnviarEmailNormal, AddressOf MostraResultadoEmailNormal, 300, "", Nothing)


    End Sub
    ''' <summary>
    ''' Sends one message per ticked row through SendEmailComAnexos_V2, which returns an empty
    ''' string on success and the error text otherwise. Every attempt is logged. An exception stops
    ''' the loop and is kept in _ErroBarraProgresso, and the Finally block marks the task finished
    ''' in every case so that the completion callback runs.
    ''' </summary>
    Private Sub EnviarEmailNormal()
        Try
            Dim EmailService As New InovarServices.EMAIL.EmailService
            For Each row As DataGridViewRow In DGPessoal.Rows
                If CBool(row.Cells(DGTEnviar.Name).Value) Then

                    Dim ItemGrid As DTOListaPessoal = DirectCast(DirectCast(row, DataGridViewRow).Tag, DTOListaPessoal)
                    Dim NomeDestinatario As String = ItemGrid.Nome


                    'AQUI VAI O ENVIO DO EMAIL COM OU SEM ANEXOS PARA O FUNCIONARIO RESPECTIVO--
                    Dim sErr As String = EmailService.SendEmailComAnexos_V2(_EscolaNomeEscolaImpressao, _EmailSMTP, _EmailLoginSMTP, _EmailPasswSMTP, _EmailPortaSMTP,
                        _EmailSSL, txtEmailNormalAssunto.Text, _email, CStr(row.Cells(DGTEmail.Name).Value), txtEmailNormalTexto.Text, lAnexosEmailNormal, _EmailNomeAmigavel,
                        _EmailResponderPara, Nothing)

                    ' Failures are listed as "number (name) » " followed by a line break and the
                    ' error, with a dashed line between people; MostraResultadoEmailNormal shows
                    ' this text.
                    If sErr <> "" Then
                        If Trim(ErrosEnvioNormal) = "" Then
                            ErrosEnvioNormal = ItemGrid.NumProcesso & " (" & ItemGrid.Nome & ") » " & Chr(13) & Chr(10) & sErr
                        Else
                            ErrosEnvioNormal = ErrosEnvioNormal & Chr(13) & Chr(10) & "-----------------------------" & Chr(13) & Chr(10) & ItemGrid.NumProcesso & " (" & ItemGrid.Nome & ") » " & Chr(13) & Chr(10) & sErr
                        End If
                    End If
                    Dim bEnviado As Boolean = If(sErr = "", True, False)

                    ' The log record keeps the user's name, the staff PK, today's date without
                    ' time, the sender, the recipient, the subject, the body, the recipient's
                    ' name, the result, the error and the attachment list.
                    Dim infoEmais = New DTOEmailEnviado(0, _TipoUtilizadorProgramaNome, 0, ItemGrid.PK_Pessoal, 0, Date.Now.Date, _email, CStr(row.Cells(DGTEmail.Name).Value), txtEmailNormalAssunto.Text, txtEmailNormalTexto.Text, NomeDestinatario, bEnviado, sErr, lAnexosEmailNormal, 0)

                    ' A failed PK makes LimpaCamposEmailNormal keep the message and leave this
                    ' person ticked.
                    If bEnviado = False Then
                        _LpksPessoalFalhouEmail.Add(ItemGrid.PK_Pessoal)
                    End If

                    ' Each attempt is recorded, including failed ones; the recipient's history and
                    ' the global log later read these records.
                    Call sPessoal.GravaEmailEnviado(infoEmais, Nothing, _TipoIDUtilizadorProgramaPKUtilizador, _TipoUtilizadorProgramaNome & " (" & _TipoTipoUtilizadorPrograma & ")", _EnderecoIP)
                End If
            Next
            ' Reached only when the loop ends without an exception; after an exception, the fields
            ' and ticks are left as they were.
            LimpaCamposEmailNormal()
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            SetAsyncTaskAsFinished()
        End Try
    End Sub


#End Region

#Region "Emails enviados, log, seleccionar, anexos"

    ''' <summary>The log of every e-mail sent (Inovar_Base users): date, type (sent or failed), subject and, for the row, the addressee and the error.</summary>
    Private Sub FilLEmailsLog()
        DGEmailsLog.Clear()
        For Each m In sPessoal.DaListaEmailsLog()
            ' A failed entry shows its error after » in the recipient column. The Tag keeps the
            ' record for the double-click viewer.
            DGEmailsLog.Rows.Add(m.DataEnvio.ToShortDateString(), If(m.Enviado, "Enviado", "Não enviado"), m.Assunto,
                                 m.NomeDestinatario & " <" & m.Destinatario & ">" & If(m.Erro <> "", " » " & m.Erro, ""))
            DGEmailsLog.LastRow.Tag = m
        Next
    End Sub

    ''' <summary>
    ''' Inovar users keep the buttons as designed. For everyone else, the profile entry is found by
    ''' Grupo and NomeDescritivo, and unless it grants total access, both send buttons are shown
    ''' only with the create permission.
    ''' </summary>
    Private Sub DefineAcesso()
        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            Dim acesso = UserHelper.LPerfis_Acesso_.Find(Function(x) x.DescMenuPai = Grupo AndAlso x.DescSubMenu = NomeDescritivo)
            If Not acesso.AcessoTotal Then
                btEnviarEmailNormal.Visible = acesso.PCriar
                btEnviarEmailMapas.Visible = acesso.PCriar
            End If
        End If
    End Sub

    ''' <summary>The e-mails sent to the staff member of the current row.</summary>
    Private Sub ClicouCelulaParaMostrarEmailsEnviados()
        ' Cleared first, so the grid ends empty when there is no current row.
        DGEmailsEnviados.Clear()
        If DGPessoal.CurrentRow Is Nothing Then Exit Sub
        For Each m In sPessoal.DaListaEmailsEnviados(CType(DGPessoal.CurrentRow.Tag, DTOListaPessoal).PK_Pessoal)
            DGEmailsEnviados.Rows.Add(m.DataEnvio.ToShortDateString(), m.Remetente, m.Assunto, m.Enviado, m.Erro)
            DGEmailsEnviados.LastRow.Tag = m
        Next
    End Sub

    ''' <summary>Ticks or unticks every row that can be ticked (those with an address).</summary>
    Private Sub SeleccionaNaoSeleccionaFuncionarios(Seleccionar As Boolean)
        For Each row As DataGridViewRow In DGPessoal.Rows
            If Not row.Cells(dgtEnviar.Name).ReadOnly Then row.Cells(dgtEnviar.Name).Value = Seleccionar
        Next
    End Sub

    ''' <summary>Ticks (or unticks) only the staff of the list, and unticks (or ticks) the others.</summary>
    Private Sub SeleccionaNaoSeleccionaFuncionarios(PKsPessoal As List(Of Integer), Seleccionar As Boolean)
        For Each row As DataGridViewRow In DGPessoal.Rows
            If row.Cells(dgtEnviar.Name).ReadOnly Then Continue For
            row.Cells(dgtEnviar.Name).Value = If(PKsPessoal.Contains(CType(row.Tag, DTOListaPessoal).PK_Pessoal), Not Seleccionar, Seleccionar)
        Next
    End Sub

    ''' <summary>
    ''' Shows the exception text first, then the per-person failures, then success, and refreshes
    ''' the selected person's history if that tab is open, so new log entries appear.
    ''' </summary>
    Private Sub MostraResultadoEmailNormal()
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        ElseIf Trim(ErrosEnvioNormal) <> "" Then
            OpenPopupErrosProgressBar(ErrosEnvioNormal, "EMAILS NÃO ENVIADOS")
        Else
            MostraMessageBox("Email", "Email(s) enviado(s) com sucesso.")
        End If
        If TABEnviarEmail.SelectedTab.Name = tbEmailsEnviados.Name Then ClicouCelulaParaMostrarEmailsEnviados()
    End Sub

    ''' <summary>
    ''' Header clicks (row index -1) are ignored; the history loads only while its tab is selected.
    ''' </summary>
    Private Sub DGPessoal_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGPessoal.CellClick
        If e.RowIndex >= 0 AndAlso TABEnviarEmail.SelectedTab.Name = tbEmailsEnviados.Name Then ClicouCelulaParaMostrarEmailsEnviados()
    End Sub

    ''' <summary>
    ''' Double-click toggles the tick, except on read-only cells for staff without an address.
    ''' </summary>
    Private Sub DGPessoal_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGPessoal.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim c = DGPessoal.Rows(e.RowIndex).Cells(dgtEnviar.Name)
        If Not c.ReadOnly Then c.Value = Not CBool(c.Value)
    End Sub

    ''' <summary>
    ''' The viewer text is the subject, the body, the attachment names if there are any, and the
    ''' error if there is one.
    ''' </summary>
    Private Sub DGEmailsEnviados_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGEmailsEnviados.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim m = CType(DGEmailsEnviados.Rows(e.RowIndex).Tag, DTOEmailEnviado)
        OpenPopupErrosProgressBar(m.Assunto & vbCrLf & vbCrLf & m.Texto & If(m.Anexos.Count > 0, vbCrLf & vbCrLf & "Anexos: " & String.Join(", ", m.Anexos.Select(Function(a) a.Nome_Anexo)), "") &
                                  If(m.Erro <> "", vbCrLf & vbCrLf & "Erro: " & m.Erro, ""), "EMAIL")
    End Sub

    ''' <summary>
    ''' Like the history viewer, but it starts with the sending user and the recipient and leaves
    ''' out the attachments.
    ''' </summary>
    Private Sub DGEmailsLog_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGEmailsLog.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim m = CType(DGEmailsLog.Rows(e.RowIndex).Tag, DTOEmailEnviado)
        OpenPopupErrosProgressBar(m.Utilizador & " » " & m.NomeDestinatario & " <" & m.Destinatario & ">" & vbCrLf & m.Assunto & vbCrLf & vbCrLf & m.Texto &
                                  If(m.Erro <> "", vbCrLf & vbCrLf & "Erro: " & m.Erro, ""), "EMAIL")
    End Sub

    ''' <summary>
    ''' Ticks or unticks every tickable row of the grid, across all pages.
    ''' </summary>
    Private Sub chkTodos_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodos.CheckedChanged
        SeleccionaNaoSeleccionaFuncionarios(chkTodos.Checked)
    End Sub

    ''' <summary>Only the rows of the grid's current page (ItemsPerPage rows each).</summary>
    Private Sub chkTodosDaPagina_CheckedChanged(sender As Object, e As EventArgs) Handles chkTodosDaPagina.CheckedChanged
        Dim primeira = If(DGPessoal.CurrentRow Is Nothing, 0, DGPessoal.CurrentRow.Index \ DGPessoal.ItemsPerPage * DGPessoal.ItemsPerPage)
        ' The upper bound is clipped to Rows.Count so that a short last page does not index past
        ' the grid, and read-only cells are skipped.
        For i = primeira To Math.Min(primeira + DGPessoal.ItemsPerPage, DGPessoal.Rows.Count) - 1
            If Not DGPessoal.Rows(i).Cells(dgtEnviar.Name).ReadOnly Then DGPessoal.Rows(i).Cells(dgtEnviar.Name).Value = chkTodosDaPagina.Checked
        Next
    End Sub

    ''' <summary>
    ''' Turning the payroll filter on or off reloads the grid with the current year and month.
    ''' </summary>
    Private Sub chkSoVencimentos_Click(sender As Object, e As EventArgs) Handles chkSoVencimentos.Click
        If Not Inicio Then FillDGListaPessoal()
    End Sub

    ''' <summary>
    ''' Clearing a combo raises this handler with no selected item, which is ignored; the grid
    ''' reloads only while the payroll filter is on.
    ''' </summary>
    Private Sub cmbAnoMes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAno.SelectedValueChanged, cmbMes.SelectedValueChanged
        If Not Inicio AndAlso chkSoVencimentos.Checked AndAlso CType(sender, ComboBox).SelectedItem IsNot Nothing Then FillDGListaPessoal()
    End Sub

    ''' <summary>
    ''' The file is read in the FileOk handler, not here.
    ''' </summary>
    Private Sub btNovoAnexoEmailNormal_Click(sender As Object, e As EventArgs) Handles btNovoAnexoEmailNormal.Click
        OpenFileDialog1.ShowDialog()
    End Sub

    ''' <summary>An attachment up to 10 MB joins the plain e-mail's list and grid.</summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The whole file is read into memory before the size check. lAnexosEmailNormal and
        ' DGEmailNormalAnexos stay parallel by index, which the delete button relies on.
        Dim nome = IO.Path.GetFileName(OpenFileDialog1.FileName)
        Dim bytes = IO.File.ReadAllBytes(OpenFileDialog1.FileName)
        If CheckFicheiroUltrapassaTamanhoMaximo(10, bytes.Length) Then
            MostraMessageBox("Anexo", "O ficheiro ultrapassa o tamanho máximo (10 MB).")
            Exit Sub
        End If
        lAnexosEmailNormal.Add(New DTOAnexoEmail(0, 0, nome, bytes))
        DGEmailNormalAnexos.Rows.Add(nome)
    End Sub

    Private Sub btApagarAnexoEmailNormal_Click(sender As Object, e As EventArgs) Handles btApagarAnexoEmailNormal.Click
        If DGEmailNormalAnexos.CurrentRow Is Nothing Then Exit Sub
        ' The list entry is removed first, using the current row's index, and then the grid row
        ' with the same index. Removing the grid row first would move CurrentRow and delete a
        ' different list entry.
        lAnexosEmailNormal.RemoveAt(DGEmailNormalAnexos.CurrentRow.Index)
        DGEmailNormalAnexos.Rows.RemoveAt(DGEmailNormalAnexos.CurrentRow.Index)
    End Sub

#End Region

#Region "Enviar Email com Mapas"

    ''' <summary>
    ''' When PE011 is ticked, the responsible type, name and declaration text are collected first.
    ''' The dialog's PodeImprimir event stores them for ConstroiMapaPDF and only then asks for
    ''' confirmation, so closing it without that event sends nothing.
    ''' </summary>
    Private Sub btEnviarEmailMapas_Click(sender As Object, e As EventArgs) Handles btEnviarEmailMapas.Click
        ErrosEnvioMapas = ""
        If BadDataOnEmailComMapas() Then Exit Sub
        Dim PE011Escolhido = DGMapas.Rows.Cast(Of DataGridViewRow).Any(Function(r) CBool(r.Cells(dgtEscolherMapa.Name).Value) AndAlso CStr(r.Cells(dgtCodigo.Name).Value) = "PE011")
        If PE011Escolhido Then
            Dim j As New JEscolherFuncionariosPE011_Email
            AddHandler j.PodeImprimir, Sub(tipo, nome, texto)
                                           _TipoResponsavel_PE011 = tipo : _NomeResponsavel_PE011 = nome : _TextoDeclaracao_PE011 = texto
                                           ConfirmaEnvioEmailMapas()
                                       End Sub
            j.PopulateForm()
            j.ShowDialog()
        Else
            ConfirmaEnvioEmailMapas()
        End If
    End Sub

    ''' <summary>
    ''' The Yes handler resets the exception text and the failure list, then runs EnviarEmailMapas
    ''' as the async task with MostraResultadoEmailMapas as its completion callback.
    ''' </summary>
    Private Sub ConfirmaEnvioEmailMapas()
        Dim MyMessageBox As New MyYesOrNoMessageBox With {.TituloMensagem = "Email", .ConteudoMensagem = "Confirma o envio do email com os relatórios para o(s) Funcionário(s)/Docente(s) indicados?"}
        AddHandler MyMessageBox.BotaoSimClicked, Sub()
                                                     _ErroBarraProgresso = ""
                                                     _LpksPessoalFalhouEmail.Clear()
                                                     StartAsyncTask(AddressOf EnviarEmailMapas, AddressOf MostraResultadoEmailMapas, 300, "", Nothing)
                                                 End Sub
        MyMessageBox.ShowDialog()
    End Sub

    ''' <summary>The PDF of one ticked report for one staff member (its row's code and designation pick the variant); Nothing when it has no data.</summary>
    Private Function ConstroiMapaPDF(codigo As String, designacao As String, p As DTOListaPessoal, ano As Integer, mes As Integer) As Byte()
        ' Each code goes to its report class, with the cached school data. An unmatched code falls
        ' through to Nothing.
        Select Case codigo
            Case "PE011"
                Return New PE011().ImprimeMapa_PorEmails(p.PK_Pessoal, _EscolaNomeEscolaImpressao, _LogotipoEscola, _EmailEscola, _MoradaEscola, _CodPostalEscola, _TelefoneEscola,
                                                         _NIFEscola, _FaxEscola, _NomeResponsavel_PE011, _TipoResponsavel_PE011, _TextoDeclaracao_PE011, _EscolaLocalidadeImpressaoEscola)
            ' The flags come from the code's letters: "PE030DF" has no A, has a D and ends with F,
            ' so it yields the detailed variant with FF. "PE030" has none of the three letters, so
            ' all three flags are false.
            Case "PE030", "PE030D", "PE030A", "PE030F", "PE030DF", "PE030AF"
                Return New PE30().GeraMapa(_IDEscola, p.PK_Pessoal, ano, mes, DaNomeMes(mes), _EscolaNomeEscolaImpressao, _MoradaEscola, _CodPostalEscola, _TelefoneEscola, _FaxEscola,
                                           _EmailEscola, _NIFEscola, _Logotipos, True, codigo.Contains("A"), _EscolaMultiMoeda, codigo.Contains("D"), codigo.EndsWith("F"),
                                           _CodEscolaMISI, _Angola, p.Docente = "S", _LogotipoEscola)
            Case "PE031"
                ' The two flags come from the designation text: "(Com Valores Globais)" sets the
                ' first and "(Dividir categoria A3 e A4)" sets the last, while the plain PE031 row
                ' sets neither.
                Return New PE31().GeraMapa(_IDEscola, ano, p.PK_Pessoal, _EscolaNomeEscolaImpressao, _MoradaEscola, _CodPostalEscola, _TelefoneEscola, _FaxEscola, _EmailEscola,
                                           _NIFEscola, _NomeEscola, _Logotipos, designacao.Contains("Globais"), _LogIP, designacao.Contains("A3"))
            Case "PE048"
                Return New PE048().ConstroiMapa(ano, mes, p.PK_Pessoal, _Logotipos, _EscolaNomeEscolaImpressao, _MoradaEscola, _CodPostalEscola, _TelefoneEscola, _FaxEscola, _EmailEscola)
            Case "PE077"
                Dim lista As New List(Of Integer) From {p.PK_Pessoal}
                ' Teachers (Docente "S") get the version keyed by the school-year text; other
                ' staff get the version keyed by the calendar year. Both return a stream, which is
                ' copied to a byte array.
                Dim s = If(p.Docente = "S", New PE077().GeraMapaPessoalDocente(lista, False, False, CStr(cmbAnoLetivo.Text), _Logotipos, _EscolaNomeEscolaImpressao, _MoradaEscola,
                                                                                _CodPostalEscola, _TelefoneEscola, _FaxEscola, _EmailEscola, False),
                                            New PE077().GeraMapaPessoalNaoDocente(lista, False, ano, _Logotipos, _EscolaNomeEscolaImpressao, _MoradaEscola, _CodPostalEscola,
                                                                                  _TelefoneEscola, _FaxEscola, _EmailEscola, False))
                If s Is Nothing Then Return Nothing
                Using ms As New IO.MemoryStream
                    s.CopyTo(ms)
                    Return ms.ToArray()
                End Using
            Case "PE085", "PE085A"
                ' Uses the selected school year when there is one and otherwise the calendar year;
                ' codigo "PE085A" selects the variant with remaining times/hours.
                Return New PE085().ConstroiMapa(If(cmbAnoLetivo.SelectedItem Is Nothing, ano, CInt(cmbAnoLetivo.SelectedValue)), cmbAnoLetivo.Text, p.PK_Pessoal, codigo = "PE085A",
                                                _Logotipos, _EscolaNomeEscolaImpressao, _MoradaEscola, _CodPostalEscola, _TelefoneEscola, _FaxEscola, _EmailEscola, _UsaGestaoProcessos, _EscolaMultiMoeda)
        End Select
        ' EnviarEmailMapas adds no attachment for a Nothing result, so a report without data is
        ' simply left out of that person's e-mail.
        Return Nothing
    End Function

    ''' <summary>
    ''' One e-mail per ticked person, from the payroll address, with a PDF of each ticked report;
    ''' each attempt is recorded like the plain e-mails.
    ''' </summary>
    Private Sub EnviarEmailMapas()
        Try
            Dim EmailService As New InovarServices.EMAIL.EmailService
            ' Read once for the whole run; a combo with no selection gives 0.
            Dim ano = If(cmbAno.SelectedItem Is Nothing, 0, CInt(cmbAno.SelectedValue)), mes = If(cmbMes.SelectedItem Is Nothing, 0, CInt(cmbMes.SelectedValue))
            For Each row As DataGridViewRow In DGPessoal.Rows
                If Not CBool(row.Cells(dgtEnviar.Name).Value) Then Continue For
                Dim p = CType(row.Tag, DTOListaPessoal)
                ' The attachment list is reused for each person and cleared first. The log record
                ' receives a ToList copy, so later clears do not empty logged attachments.
                lAnexosEmailMapas.Clear()
                For Each m As DataGridViewRow In DGMapas.Rows
                    If Not CBool(m.Cells(dgtEscolherMapa.Name).Value) Then Continue For
                    Dim pdf = ConstroiMapaPDF(CStr(m.Cells(dgtCodigo.Name).Value), CStr(m.Cells(dgtNomeMapa.Name).Value), p, ano, mes)
                    ' Attachment names are the code and the process number, e.g. PE030_123.pdf.
                    ' Two ticked rows that share a code (such as the PE031 variants) give the same
                    ' file name.
                    If pdf IsNot Nothing Then lAnexosEmailMapas.Add(New DTOAnexoEmail(0, 0, CStr(m.Cells(dgtCodigo.Name).Value) & "_" & p.NumProcesso & ".pdf", pdf))
                Next
                ' When none of the ticked reports produced a PDF, no e-mail is sent; the fixed
                ' message is recorded as the error, so this person counts as failed and stays
                ' ticked.
                Dim sErr = If(lAnexosEmailMapas.Count = 0, "Sem dados para os relatórios indicados.",
                              EmailService.SendEmailComAnexos_V2(_EscolaNomeEscolaImpressao, _EmailSMTP, _EmailLoginSMTP, _EmailPasswSMTP, _EmailPortaSMTP, _EmailSSL,
                                  txtAssuntoEmailMapas.Text, txtEmailParaVencimentos.Text, CStr(row.Cells(dgtEmail.Name).Value), txtTextoEmailMapas.Text, lAnexosEmailMapas,
                                  _EmailNomeAmigavel, txtEmailParaVencimentos.Text, Nothing))
                If sErr <> "" Then
                    ' Uses the same "number (name) » error" format and dashed separators as the
                    ' plain send, and records the PK so that LimpaCamposEmailMapas keeps this
                    ' person ticked.
                    ErrosEnvioMapas &= If(ErrosEnvioMapas = "", "", vbCrLf & "-----------------------------" & vbCrLf) & p.NumProcesso & " (" & p.Nome & ") » " & vbCrLf & sErr
                    _LpksPessoalFalhouEmail.Add(p.PK_Pessoal)
                End If
                ' The logged sender is the payroll address from the text box, and the sent flag is
                ' true only when sErr is empty.
                sPessoal.GravaEmailEnviado(New DTOEmailEnviado(0, _TipoUtilizadorProgramaNome, 0, p.PK_Pessoal, 0, Date.Now.Date, txtEmailParaVencimentos.Text, CStr(row.Cells(dgtEmail.Name).Value),
                                           txtAssuntoEmailMapas.Text, txtTextoEmailMapas.Text, p.Nome, sErr = "", sErr, lAnexosEmailMapas.ToList(), 0),
                                           Nothing, _TipoIDUtilizadorProgramaPKUtilizador, _TipoUtilizadorProgramaNome & " (" & _TipoTipoUtilizadorPrograma & ")", _EnderecoIP)
            Next
            ' Reached only when no exception ended the loop.
            LimpaCamposEmailMapas()
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        Finally
            SetAsyncTaskAsFinished()
        End Try
    End Sub

    ''' <summary>
    ''' Same order as the plain result: exception, then per-person failures, then success.
    ''' </summary>
    Private Sub MostraResultadoEmailMapas()
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        ElseIf Trim(ErrosEnvioMapas) <> "" Then
            OpenPopupErrosProgressBar(ErrosEnvioMapas, "EMAILS NÃO ENVIADOS")
        Else
            MostraMessageBox("Email", "Email(s) enviado(s) com sucesso.")
        End If
    End Sub

#End Region

End Class
