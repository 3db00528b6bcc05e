' Fetches SIGE access records for a supplied staff list over a chosen date range and shows them in
' a grid that can be filtered by employee. PopulateForm must run first to store the staff list and
' set both date pickers to today. The search button checks the range, clears old results and runs
' the fetch as a progress-bar task; when the task ends, MostraResultados shows any collected error
' text or fills the grid and rebuilds the employee combo. While Inicio is True, the combo's change
' handler ignores value changes made by the code.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.API.SIGEWeb.Models
Imports InovarServices.DALDTOs
Imports TaskBarEx
Imports InovarMais.Core.Shared
Imports InovarServices.Pessoal
Imports System.Linq

Public Class JControloAcessosSIGE
    Inherits InovarMais.Core.Web.FormBase

#Region "- Variables -"

    Dim Inicio As Boolean = True

    Dim _DataInicio As Date = Date.MinValue
    Dim _DataFim As Date = Date.MinValue

    Dim _LogUtilizadorIP As String = ""
    Dim _ListaPessoal As New List(Of DTOListaPessoal)
    ''' <summary>
    ''' Maps each staff DTO to its attendance records. The fetch in PreencheDTO replaces this map.
    ''' </summary>
    Dim _ListaAcessos As New Dictionary(Of DTOListaPessoal, List(Of ApiSigeAssiduidade))

    ''' <summary>
    ''' Holds exception text from starting the task or from the fetch. If it is not blank,
    ''' MostraResultados shows the error instead of the grid.
    ''' </summary>
    Dim _ErroBarraProgresso As String = ""
    Dim PBar As FrmProgressBar
#End Region

    Public Sub PopulateForm(ListaPessoal As List(Of DTOListaPessoal))
        Cursor = Cursors.WaitCursor

        Inicio = True

        _ListaPessoal = ListaPessoal
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP

        dtpDataInicioFalta.Value = Date.Now.Date
        dtpDataFimFalta.Value = Date.Now.Date

        Inicio = False
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' An FKPessoal of 0 shows every employee; any other value keeps only keys with that
    ''' PK_Pessoal. Each employee's rows are listed newest first, and each row's Tag holds its
    ''' employee DTO.
    ''' </summary>
    Private Sub FillGridAcessos(FKPessoal As Integer, AtualizaComboFuncionarios As Boolean)
        DGAcessos.Clear()

        For Each Funcionario As DTOListaPessoal In _ListaAcessos.Keys

            If FKPessoal <> 0 AndAlso Funcionario.PK_Pessoal <> FKPessoal Then Continue For

            For Each Assiduidade In _ListaAcessos(Funcionario).OrderByDescending(Function(x) x.Data)
                Dim DiaSemana = Utils.DaDiaSemana(Assiduidade.Data, True)
                ' The time is the text after the first space of the formatted date and time. If
                ' there is no space, HoraEntrada stays empty.
                Dim Hora = Split(InovarMais.Core.Extensions.Dates.To_ddmmyyyyhhmmss(Assiduidade.Data), " ")
                Dim HoraEntrada = ""

                If Hora.Length > 1 Then
                    HoraEntrada = Hora(1)
                End If

                DGAcessos.Rows.Add({Funcionario.NumProcesso, Funcionario.Nome, Funcionario.Docente, InovarMais.Core.Extensions.Dates.To_ddmmyyyy_ZeroPadded(Assiduidade.Data), DiaSemana, HoraEntrada, Assiduidade.PontoAcesso, Assiduidade.Sentido})
                DGAcessos.LastRow.Tag = Funcionario

            Next
        Next

        DGAcessos.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGAcessos.AutoResizeRows()

        If AtualizaComboFuncionarios Then FillComboFuncionarios()

        pnlFaltas.Visible = True
    End Sub

    Private Sub FillComboFuncionarios()
        Inicio = True

        cmbFuncionarios.DataSource = Nothing
        cmbFuncionarios.Items.Clear()
        Dim DT As New DataTable

        DT.Columns.Add("ID", GetType(Int32))
        DT.Columns.Add("Nome", GetType(String))
        DT.AcceptChanges()

        DT.Rows.Add("0", "<Todos>")

        ' Keys are DTO objects, so more than one key can carry the same PK_Pessoal. This list
        ' stops the combo from showing duplicates.
        Dim ListaJaAdicionados As New List(Of Integer)
        For Each Docente In _ListaAcessos.Keys.OrderBy(Function(x) x.Nome)
            If Not ListaJaAdicionados.Contains(Docente.PK_Pessoal) Then
                DT.Rows.Add(Docente.PK_Pessoal, Docente.Nome)
                ListaJaAdicionados.Add(Docente.PK_Pessoal)
            End If
        Next

        DT.AcceptChanges()

        Gui.FillCombo(cmbFuncionarios, DT, "Nome", "ID")
        cmbFuncionarios.Tag = -100
        cmbFuncionarios.SelectedValue = 0

        Inicio = False
    End Sub

    Private Sub btProcurar_Click(sender As Object, e As EventArgs) Handles btProcurar.Click
        ' Only the date parts are compared, so a start and end on the same day pass.
        If dtpDataFimFalta.Value.Date < dtpDataInicioFalta.Value.Date Then
            Utils.MostraMessageBox("Validação", "Datas inválidas")
            Exit Sub
        End If

        _DataInicio = dtpDataInicioFalta.Value.Date
        _DataFim = dtpDataFimFalta.Value.Date

        _ListaAcessos.Clear()
        _ErroBarraProgresso = ""
        PBar = New FrmProgressBar("CHECK_ACESSOS_SIGE" & _LogUtilizadorIP, True)

        PBar.SetTitle("Controlo de acessos SIGE")
        ' The completion callback is registered before RunTask so it is in place when the task
        ' ends.
        PBar.Terminou(AddressOf MostraResultados)

        Try
            PBar.RunTask(AddressOf PreencheDTO)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try
    End Sub

    Private Sub PreencheDTO()
        Dim BarraProgresso As New ProgressReporter

        BarraProgresso.OnReportProgress = Sub(x, y, z) PBar.ReportProgress(x, y, z)
        BarraProgresso.OnSetMinMax = Sub(x, y) PBar.SetMinMaxProgressBar(x, y)

        ' The exception is stored rather than rethrown, so SetAsyncTaskAsFinished still runs on
        ' failure.
        Try
            Dim PMService As New PessoalMunicipiosService
            _ListaAcessos = PMService.GetControloAcessosSIGE_PortalMunicipio(_DataInicio, _DataFim, BarraProgresso, _ListaPessoal)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

        SetAsyncTaskAsFinished()
    End Sub

    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            Utils.OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Return
        End If

        FillGridAcessos(0, True)
    End Sub

    Private Sub cmbFuncionarios_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbFuncionarios.SelectedValueChanged
        If Inicio Then Exit Sub
        If cmbFuncionarios.SelectedItem Is Nothing Then Exit Sub
        ' Skips reloading when the selection equals the last value applied, for example when the
        ' same employee is picked again.
        If CType(cmbFuncionarios.Tag, Int32) = CType(cmbFuncionarios.SelectedValue, Int32) Then Exit Sub

        cmbFuncionarios.Tag = cmbFuncionarios.SelectedValue
        FillGridAcessos(cmbFuncionarios.SelectedValue, False)
    End Sub
End Class
