' Fills the time-of-service form from the Tempo record, or with zero defaults when there is none,
' and shows or enables fields depending on whether the person is teaching staff (Docente).
' PopulateForm sets validators and defaults and loads the combo boxes, with the year list coming
' from CarregaComboAnos. It then copies the record's values and applies the visibility and locking
' rules. Dirty warnings are off and Inicio is True for the whole fill, and both are restored at
' the end. RecurseDisable walks the control tree to lock the whole form for the municipal portal.
Imports System
Imports System.Collections.Generic
Imports System.Object
Imports System.String
Imports InovarDal
Imports libPessoal
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarMais.Core

Imports Gizmox.WebGUI
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Server
Imports System.Data.OleDb
Imports InovarMais.Core.Ext
Partial Public Class JTempoServico
    Inherits FormBase



    ''' <summary>
    ''' Bloqueia hides the save, recalculate and accumulated buttons and disables the edit groups,
    ''' leaving the form read-only.
    ''' </summary>
    Public Sub PopulateForm(Bloqueia As Boolean)

        Me.Cursor = Cursors.WaitCursor
        Inicio = True

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ' PodePreencherAvaliacao becomes True once a record is loaded, and again at the end of the
        ' fill in every case.
        PodePreencherAvaliacao = False

        txtDecorrido.Validator = Utils.PositiveInteger
        txtDescontar.Validator = Utils.PositiveInteger

        TxtAntiguidade.Validator = Utils.PositiveInteger
        TxtAposentacao.Validator = Utils.PositiveInteger
        TxtProgressao.Validator = Utils.PositiveInteger
        TxtAntesProfissionalizacao.Validator = Utils.PositiveInteger
        TxtDepoisProfissionalizacao.Validator = Utils.PositiveInteger

        txtHorario111.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtHorario242.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtHorario123.Validator = Utils.PositiveAndNegativeDecimal_V2
        txtHorarioCompleto.Validator = Utils.PositiveInteger

        txtFeriasConcedidas.Validator = Utils.PositiveInteger
        txtFeriasAcumuladas.Validator = Utils.PositiveInteger
        txtFeriasGozadas.Validator = Utils.PositiveInteger

        txtFeriasGozadas.Validator = Utils.PositiveInteger
        txtDiasDescontar.Validator = Utils.PositiveInteger
        txtTemposDescontar.Validator = Utils.PositiveInteger
        txtDiasFalta.Validator = Utils.PositiveInteger
        ' Teachers count absences in whole tempos, while other staff count hours, which take
        ' decimals; see the "Horas" label set further down.
        If Docente Then
            txtTemposFalta.Validator = Utils.PositiveInteger
        Else
            txtTemposFalta.Validator = Utils.PositiveAndNegativeDecimal_V2
        End If

        ' Zero defaults so a new record shows numbers rather than blanks; they are overwritten
        ' below when Tempo exists.
        txtDecorrido.Text = "0"
        txtDescontar.Text = "0"

        TxtAntiguidade.Text = "0"
        TxtAposentacao.Text = "0"
        TxtProgressao.Text = "0"
        TxtAntesProfissionalizacao.Text = "0"
        TxtDepoisProfissionalizacao.Text = "0"
        txtHorario111.Text = "0"
        txtHorario242.Text = "0"
        txtHorario123.Text = "0"
        txtHorarioCompleto.Text = "0"
        txtFeriasConcedidas.Text = "0"
        txtFeriasAcumuladas.Text = "0"
        txtFeriasGozadas.Text = "0"
        txtFeriasFaltas.Text = "0"

        ' The combos are filled before the record's values are assigned, because SelectedValue can
        ' only pick an item already in the data source.
        CarregaComboAnos()
        CarregaComboVinculos()
        CarregaComboCategoriasProf()
        CarregaComboGrupos()
        CarregaComboFaltas()

        ' The option is shown only in multi-currency schools.
        chkFaltasInjustFerias.Visible = UserHelper.EscolaMultiMoeda

        If Tempo IsNot Nothing Then
            _PK_PessoalTempoServico = Tempo.PK_PessoalTempoServico
            PodePreencherAvaliacao = True

            CmbAnoLectivo.SelectedValue = Tempo.Ano
            txtCodEscola.Text = Tempo._CodigoEscolaME
            TxtEscola.Text = Tempo.Escola
            ckbNestaEscola.Checked = Tempo.Esta_Escola

            txtDataInicio.Text = Tempo.DataInicio
            txtDataTermo.Text = Tempo.DataFim

            txtDecorrido.Text = Tempo.Tempo_Decorrido
            txtDescontar.Text = Tempo.Tempo_Descontar

            TxtAntiguidade.Text = Tempo.Antiguidade
            TxtAposentacao.Text = Tempo.Aposentacao
            TxtProgressao.Text = Tempo.Progressao
            TxtAntesProfissionalizacao.Text = Tempo.ConcursoAntes
            TxtDepoisProfissionalizacao.Text = Tempo.ConcursoDepois

            cmbVinculo.SelectedValue = Tempo.FK_Vinculo
            cmbCategoriaProfissional.SelectedValue = Tempo._FKCategoriaProfissional
            cmbGrupo.SelectedValue = Tempo.FK_Grupo

            msktxtDataDiarioRepublica.Text = Tempo.Data_DR

            txtHorario111.Text = Tempo.Horario_FF111
            txtHorario242.Text = Tempo.Horario_FF242
            txtHorario123.Text = Tempo.Horario_FF123

            txtHorarioCompleto.Text = Tempo.Horario_Completo

            cmbAvaliacao.SelectedValue = Tempo.FK_Avaliacao

            txtFeriasConcedidas.Text = Tempo.Ferias_Concedidas
            txtFeriasAcumuladas.Text = Tempo.Ferias_Acumuladas
            txtFeriasGozadas.Text = Tempo.Ferias_Gozadas
            txtFeriasFaltas.Text = Tempo.Ferias_Faltas

            txtObservacoes.Text = Tempo.Observacoes

            chkMeiaJornada.Checked = Tempo._MeiaJornada
            chkNovoPostoTrabalho.Checked = Tempo._NovoPostoTrabalho
            ' The absences grid is loaded by the record's key.
            PreencheFaltas(ServicoPessoal.DaListaPessoalTempoServicoFaltas(_PK_PessoalTempoServico))

            chkFaltasInjustFerias.Checked = Tempo._FaltasInjustDescFerias
        End If

        ' The year can only be chosen while the record is new (key 0); a saved record keeps its
        ' year.
        CmbAnoLectivo.Enabled = _PK_PessoalTempoServico = 0

        If Not Docente Then
            chkDocenteAEC.Visible = True
            ' For non-teachers, the AEC option is hidden when the record's year is 2026 or later;
            ' a new record, with no Tempo, keeps it visible.
            If Tempo IsNot Nothing AndAlso Tempo.Ano >= 2026 Then
                chkDocenteAEC.Visible = False
            End If


            lblAntesP.Visible = False
            TxtAntesProfissionalizacao.Visible = False
            lblDepoisP.Visible = False
            TxtDepoisProfissionalizacao.Visible = False

            If Tempo IsNot Nothing Then
                chkDocenteAEC.Checked = Tempo._DocenteAEC
            End If
            lblAno.Text = "Ano Civíl"
            lbGrupo.Visible = False
            cmbGrupo.Visible = False
            dgtTemposFalta.HeaderText = "H"
            lblTempos.Text = "Horas"
        Else
            lblAno.Text = "Ano Lectivo"
            chkDocenteAEC.Visible = False
            ' SelectedValue is Nothing on a new record, and CInt turns that into 0, so a new
            ' record takes the Else branch. The "Acumulado" year (-1) enables both
            ' professionalisation fields.
            If CInt(CmbAnoLectivo.SelectedValue) = -1 Then
                TxtAntesProfissionalizacao.Enabled = True
                TxtDepoisProfissionalizacao.Enabled = True
            Else
                ' In this school only one field is editable. For a saved record the service
                ' decides which; for a new one, ConcursoDepoisProf keeps its current value.
                ' Outside this school the enabled states are left as they are.
                If ckbNestaEscola.Checked = True Then
                    If _PK_PessoalTempoServico <> 0 Then
                        ConcursoDepoisProf = ServicoTempoServico.VerificaConcursoDepoisProfissionalizacao(_FK_Funcionario, CmbAnoLectivo.SelectedValue)
                    End If
                    TxtAntesProfissionalizacao.Enabled = Not ConcursoDepoisProf
                    TxtDepoisProfissionalizacao.Enabled = ConcursoDepoisProf
                End If
            End If
        End If
        ' Runs after every field is filled, before PodePreencherAvaliacao is set back to True.
        CalculaVencBaseHorario()
        PodePreencherAvaliacao = True

        btAcumulado.Visible = False
        ' The accumulated button is shown only for a saved teacher record whose year is -1.
        If Tempo IsNot Nothing Then
            If Docente AndAlso Tempo.PK_PessoalTempoServico > 0 Then
                If Tempo.Ano = -1 Then 'o acumulado é por ano e tem o ano a -1
                    btAcumulado.Visible = True
                End If
            End If
        End If

        ' Applied after the visibility rules above so that locking overrides them, including
        ' btAcumulado.
        If Bloqueia Then
            btAcumulado.Visible = False
            CmdGravar.Visible = False
            cmdRecalcular.Visible = False
            GBFerias.Enabled = False
            GBTempo.Enabled = False
            GroupBFerias.Enabled = False
            chkFaltasInjustFerias.Enabled = False
            txtObservacoes.Enabled = False
        End If
        dirtyWarning.SetWarningsToEnableTo(True)
        Inicio = False
        Me.Cursor = Cursors.Default

        ' On the municipal portal every input is locked and every button hidden, whatever Bloqueia
        ' was.
        If UserHelper.PortalMunicipio Then
            RecurseDisable(Me, False)
        End If

    End Sub

    ''' <summary>
    ''' Recurses into children first, then handles the control itself. Buttons are hidden as well as
    ''' disabled; types not listed are left untouched. Passing True reverses the lock.
    ''' </summary>
    Private Sub RecurseDisable(ByVal container As Control, ByVal state As Boolean)
        For Each c As Control In container.Controls
            If c.HasChildren Then
                RecurseDisable(c, state)
            End If
            If TypeOf c Is TextBox Then
                c.Enabled = state
            End If
            If TypeOf c Is ComboBox Then
                c.Enabled = state
            End If
            If TypeOf c Is Button Then
                c.Visible = state
                c.Enabled = state
            End If
            If TypeOf c Is CheckBox Then
                c.Enabled = state
            End If

            If TypeOf c Is DataGridView Then
                c.Enabled = state
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the year list: an "Acumulado" row with ID -1, then years from the session's active
    ''' civil year down to 1950, newest first.
    ''' </summary>
    Private Sub CarregaComboAnos()
        Dim dt As DataTable
        dt = New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Descricao", GetType(String))
        dt.AcceptChanges()

        'ADD MOTIVO ACUMULADO
        dt.Rows.Add(-1, "Acumulado")
        Dim ListaAnos As New List(Of Int32)
        Dim Ano As Integer = UserHelper.AnoCivilAtivoNaSessao
        Do While Ano >= 1950
            ListaAnos.Add(Ano)
            Ano = Ano - 1
        Loop
        Dim AnoAtivo As Integer
        If Tempo IsNot Nothing Then
            AnoAtivo = Tempo.Ano
            ' A saved year outside that range, for example before 1950, is appended so the
            ' record's year can still be selected. Year -1 is skipped because its row already
            ' exists.
            If AnoAtivo > 0 Then
                If ListaAnos.Contains(AnoAtivo) = False Then
                    ListaAnos.Add(AnoAtivo)
                End If
            End If
        End If


        ' Sorting descending puts an appended year in its proper place among the others.
        For Each AnoLista As Integer In ListaAnos.OrderByDescending(Function(x) x)
            Dim strAno As String = ""

            Dim AnoLectivo As Integer = 0

            ' Teachers see a school year built from the last two digits plus one. For example,
            ' 2023 gives "23", then 24, then "2023/24". 2008 gives 9, padded to "2008/09". 1999
            ' gives 100, shown as "1999/00".
            If Docente Then
                'atenção neste ponto é feita a conta do ano letivo para codificação do campo do docente

                AnoLectivo = CInt(Mid(AnoLista, 3, 2)) + 1
                strAno = AnoLista & "/" & If(AnoLectivo < 10, "0", "") & If(AnoLectivo > 99, "00", CStr(AnoLectivo))

            Else
                strAno = AnoLista
            End If

            dt.Rows.Add(AnoLista, strAno)
            dt.AcceptChanges()
        Next
        ' ValueMember is ID, so SelectedValue is the integer year or -1. Clearing SelectedItem
        ' leaves no selection until PopulateForm assigns Tempo.Ano.
        CmbAnoLectivo.DataSource = dt.DefaultView()
        CmbAnoLectivo.DisplayMember = "Descricao"
        CmbAnoLectivo.ValueMember = "ID"
        CmbAnoLectivo.SelectedItem = Nothing

    End Sub

End Class
