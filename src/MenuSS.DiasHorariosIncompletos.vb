' Checks day and schedule data for teaching staff on a background progress-bar task, then shows
' the findings, any error, or a message that nothing was found. DiasSS resets the shared error
' text and results dictionary, registers MostraResultados as the completion callback, and then
' starts CheckDiasHorariosIncompletos. That task fills the dictionary, keyed by index 1 to 4, and
' MostraResultados reads it. The rest of the control handles reference-month changes and the
' dialogs for monthly notes and the salary guide.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Server
Imports Gizmox.WebGUI.Forms.Themes
Imports Gizmox.WebGUI.Server.Handlers

Imports Pessoal.Utils
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web

Partial Public Class MenuSS
    Inherits InovarMais.Core.Web.UserControlBase

#Region "Variaveis"

    Public Delegate Sub PessoalSelecionadoChangedEventHandler(ByVal IDFuncionario As Integer)

#End Region

#Region "CheckDiasHorariosIncompletos"

    Private Sub DiasSS(ByVal sender As Object, ByVal e As System.EventArgs)

        _ErroBarraProgresso = ""
        ' Clearing is required because Add throws on a duplicate key if entries from an earlier
        ' run remain.
        _DictDiasHorIncompDoc.Clear()

        PBar = New TaskBarEx.FrmProgressBar("FichSS_DiasHorIncDocente" + UserHelper.LogUtilizadorIP, True)
        PBar.SetTitle("PE031")

        ' The callback is registered before the task starts. An exception from RunTask is stored
        ' so that MostraResultados shows it instead of the results.
        PBar.Terminou(AddressOf MostraResultados)

        Try
            PBar.RunTask(AddressOf CheckDiasHorariosIncompletos)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString
        End Try

    End Sub

    Private Sub CheckDiasHorariosIncompletos()

        If PBar IsNot Nothing Then
            PBar.SetMinMaxProgressBar(1, 5)
        End If

        Dim Progresso As Integer = 1

        'Docentes
        Dim ASaux As New AuxiliosServiceNew

        For i As Integer = 1 To 4

            ' The label shows progress as 1 to 4 of 4, one step per loop index.
            If PBar IsNot Nothing Then PBar.ReportProgress(Progresso, , "A verificar " & DaNomeMes(i, False) & " (" & Progresso & " de 4)")
            Progresso += 1

            Dim _res As Generic.List(Of DTOValidadorDadosFunc) = ASaux.CheckDiasSSFicheiroDocentes_2019(i)

            ' Only non-empty results are stored, so a non-zero count later means at least one
            ' index has findings.
            If _res.Count <> 0 Then
                _DictDiasHorIncompDoc.Add(i, _res)
            End If
        Next

    End Sub

    Private Sub MostraResultados()

        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
        Else
            If _DictDiasHorIncompDoc.Count > 0 Then

                Dim _Ob As New JDiasHorIncomp
                _Ob.PopulateForm(_DictDiasHorIncompDoc)
                _Ob.ShowDialog()

            Else
                MostraMessageBox("Validação", "Não existem incongruências")
            End If
        End If
    End Sub

#End Region

    Private Sub cmbMesRef_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbMesRef.SelectedValueChanged
        If Inicio Or (cmbMesRef.SelectedItem Is Nothing) Then Exit Sub

        ' Tag holds the last value handled, so selecting the same value again does not rebuild the
        ' grid.
        If CStr(cmbMesRef.Tag) = CStr(cmbMesRef.SelectedValue) Then
            Exit Sub
        Else
            cmbMesRef.Tag = cmbMesRef.SelectedValue
        End If

        Dim FF As Integer = 0
        Dim IDFuncionario As Integer = 0, Natureza As String

        Dim TaxaSS As Double = 0
        Natureza = ""

        ' Filters with no selection keep their default of zero, and Natureza is always passed
        ' empty.
        If cmbTaxa.SelectedItem IsNot Nothing Then
            TaxaSS = CDbl(cmbTaxa.SelectedValue)
        End If

        If cmbFF.SelectedItem IsNot Nothing Then
            FF = CInt(cmbFF.SelectedValue)
        End If

        If cmbNome.SelectedItem IsNot Nothing Then
            IDFuncionario = CInt(cmbNome.SelectedValue)
        End If

        PreencheGridFicheiro(TaxaSS, IDFuncionario, CStr(cmbMesRef.SelectedValue), Natureza, FF)

    End Sub

    Private Sub btNotasMensais_Click(sender As Object, e As System.EventArgs) Handles btNotasMensais.Click
        Dim jj As New JListarNotasMensais
        ' Lists only monthly notes of type SS whose state is Concluida.
        Dim filtros As New DTONotasMensais.FiltroDados("SS", Nothing, Nothing)
        filtros.Estado = DTONotasMensais.FiltroDados.EstadoAtual.Concluida
        jj.PopulateForm(filtros)
        jj.ShowDialog()
    End Sub

    Private Sub btnFolhaVencimentosGuia_Click(sender As Object, e As EventArgs) Handles btnFolhaVencimentosGuia.Click
        Using jj As New JFolhaVencimentosGuia
            jj.Populate(CInt(cmbAno.SelectedValue), CInt(cmbMes.SelectedValue), False, Nothing, FichSS.FicheiroSS_Valores)
            jj.ShowDialog()
        End Using
    End Sub

    Private Sub SetBtnFolhaVencimentosGuiaVisibility()
        ' The button shows only when a file with a positive key is loaded and the session's active
        ' year is 2025 or later.
        btnFolhaVencimentosGuia.Visible = FichSS IsNot Nothing AndAlso FichSS.PK_FicheiroSS > 0 AndAlso UserHelper.AnoCivilAtivoNaSessao >= 2025
    End Sub
End Class
