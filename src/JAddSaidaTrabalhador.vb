' Records a worker's exit for one month on a modal web form. Populate must run first: it fixes the
' year and month, builds the caller identity string used when saving, and loads the motive list.
' Entering a process number looks the worker up and stores their key. Choosing a motive reloads
' the sub-motives. Saving checks every field through GetErros, writes one exit record, fires
' GravouDados and closes the form.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarMais.Core.Extensions
Imports Gizmox.WebGUI.Common

Public Class JAddSaidaTrabalhador
    Inherits InovarMais.Core.Web.FormBase

#Region " Properties "
    ''' <summary>
    ''' Period set by Populate; it bounds the accepted exit date in GetErros and is stored with the
    ''' record.
    ''' </summary>
    Dim _ano As Integer
    Dim _mes As Integer
    ''' <summary>
    ''' Zero means no worker has been found yet; GetErros rejects a save in that state.
    ''' </summary>
    Dim _idPessoal As Integer
    Dim _sPessoal As New InovarServices.Pessoal.PessoalService
    Dim _userIp As String
#End Region

#Region " Events "
    ''' <summary>
    ''' Optional callback, invoked only after a successful save.
    ''' </summary>
    Public GravouDados As Action
#End Region

#Region " Methods "
    ''' <summary>
    ''' For month 2 of a leap year, DaysInMonth gives 29, so the caption and the valid range run
    ''' from day 1 to day 29.
    ''' </summary>
    Public Overloads Sub Populate(ano As Integer, mes As Integer)
        Me.Text = String.Format("NOVA SAÍDA DO TRABALHADOR ({0} - {1})", New DateTime(ano, mes, 1).To_ddmmyyyy_ZeroPadded(), New DateTime(ano, mes, DateTime.DaysInMonth(ano, mes)).To_ddmmyyyy_ZeroPadded())

        _ano = ano
        _mes = mes

        _userIp = InovarServices.GLOBAL_.UtilService.BuildBySubSonic(ConstroiNomeUtilizadorParaLOGS(), UserHelper.GetCallerIp(Context), 50)

        FillComboMotivos()
    End Sub
    Private Sub FillComboMotivos()
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' The placeholder row with ID 0 stands for "nothing chosen"; GetErros treats a value of 0
        ' as missing.
        dt.Rows.Add(0, "« Selecionar motivo »")
        SaidaTrabalhadorService.MotivoCessacao.GetMotivos.ForEach(Sub(x) dt.Rows.Add(x.Id, x.Descricao))

        Gui.FillCombo(Me.cmbMotivoSaida, dt, "Value", "ID")
        Me.cmbMotivoSaida.SelectedValue = 0
        Me.cmbMotivoSaida.TrySetAutoDropDownWidthAccurate(0)
    End Sub
    Private Sub FillComboSubMotivos(idMotivo As Integer)
        Dim dt As New DataTable
        dt.Columns.Add("ID", GetType(Integer))
        dt.Columns.Add("Value", GetType(String))
        dt.AcceptChanges()

        ' Rebuilt on every motive change, so any earlier sub-motive choice falls back to this
        ' placeholder.
        dt.Rows.Add(0, "« Selecionar sub-motivo »")
        SaidaTrabalhadorService.SubMotivoCessacao.GetSubMotivos(idMotivo).ForEach(Sub(x) dt.Rows.Add(x.Id, x.Descricao))

        Gui.FillCombo(Me.cmbSubMotivoSaida, dt, "Value", "ID")
        Me.cmbSubMotivoSaida.SelectedValue = 0
        Me.cmbSubMotivoSaida.TrySetAutoDropDownWidthAccurate(0)
    End Sub
#End Region

#Region " Form "
    Private Sub JAddSaidaTrabalhador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.txtProcesso.Focus()
    End Sub
#End Region

#Region " Controls "
    Private Sub txtProcesso_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtProcesso.EnterKeyDown
        ' IsNumeric can accept text such as "99999999999" that is too large for Integer, so CInt
        ' below may still overflow.
        If Trim(txtProcesso.Text) = "" OrElse Not IsNumeric(txtProcesso.Text) Then Exit Sub

        Dim processo As Integer
        Try
            processo = CInt(txtProcesso.Text)
        Catch ex As OverflowException
            ' Clears the worker so a stale lookup from an earlier entry can't be saved.
            _idPessoal = 0
            Me.txtNome.Text = ""
            MostraMessageBox("Erro", "Processo inválido")
            Exit Sub
        End Try

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim dto As DALDTOs.DTODadosFuncIdentificacao = _sPessoal.GetDadosIdentificacaoPessoal(processo)

        ' A PK_Pessoal of 0 means the lookup found no worker.
        If dto.PK_Pessoal <> 0 Then
            _idPessoal = dto.PK_Pessoal
            Me.txtNome.Text = dto.Nome
            Me.txtDataSaida.Focus()
        Else
            _idPessoal = 0
            Me.txtNome.Text = ""
            MostraMessageBox("Erro", "Processo inválido")
        End If

        ' Reached on both branches, so the wait cursor is always reset after a lookup.
        Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub
    Private Sub txtDataSaida_LostFocus(sender As Object, e As EventArgs) Handles txtDataSaida.LostFocus
        ValidaDatasCaixas("Data de saída", Me.txtDataSaida, True)
    End Sub
    ''' <summary>
    ''' Collects every problem, one per line, rather than stopping at the first; an empty result
    ''' means the form is valid.
    ''' </summary>
    Private Function GetErros() As String
        Dim erros As String = ""

        If _idPessoal = 0 Then
            erros &= "Trabalhador inválido." & vbNewLine
        End If
        If Not IsDate(txtDataSaida.Text) Then
            erros &= "Não indicou a Data de saída." & vbNewLine
        Else
            Dim dta As DateTime = CDateMinha(txtDataSaida.Text)

            Dim dtaP1 As New DateTime(_ano, _mes, 1)
            Dim dtaP2 As New DateTime(_ano, _mes, DateTime.DaysInMonth(_ano, _mes))

            If Not dta.IsBetween(dtaP1, dtaP2) Then
                erros &= String.Format("A data de saída deve estar compreendida entre {0} e {1}.", dtaP1.To_ddmmyyyy_ZeroPadded, dtaP2.To_ddmmyyyy_ZeroPadded) & vbNewLine
            End If

            ' The entry date is optional and is compared only when it parses as a date.
            If IsDate(txtDataEntrada.Text) Then
                If CDateMinha(txtDataEntrada.Text) > dta Then
                    erros &= "A Data de entrada não pode ser superior à Data de saída." & vbNewLine
                End If
            End If
        End If

        If cmbMotivoSaida.SelectedItem Is Nothing OrElse CInteger(cmbMotivoSaida.SelectedValue, 0) = 0 Then
            erros &= "Não indicou o Motivo de saída." & vbNewLine
        End If
        If cmbSubMotivoSaida.SelectedItem Is Nothing OrElse CInteger(cmbSubMotivoSaida.SelectedValue, 0) = 0 Then
            erros &= "Não indicou o Sub-motivo de saída." & vbNewLine
        End If

        Return erros
    End Function
    Private Sub btnGravar_Click(sender As Object, e As EventArgs) Handles btnGravar.Click
        Dim erros As String = GetErros()
        If Trim(erros) <> "" Then
            MostraMessageBox("Saída do trabalhador", erros)
            Exit Sub
        Else
            ' Stays Nothing when the entry date box doesn't hold a date, so the record is saved
            ' with no entry date.
            Dim dataEntrada As Nullable(Of Date) = Nothing
            If IsDate(txtDataEntrada.Text) Then
                dataEntrada = CDateMinha(txtDataEntrada.Text)
            End If
            ' The NIF is fetched from the stored worker key at save time; the motive and
            ' sub-motive are saved as their combo IDs.
            SaidaTrabalhadorService.Save(
                New InovarDal.PessoalOrmModel.SaidaTrabalhadorSIOE With {
                    .Ano = _ano,
                    .Mes = _mes,
                    .NIF = _sPessoal.GetNIFPessoal(_idPessoal),
                    .DataSaida = CDateMinha(txtDataSaida.Text),
                    .MotivoSaida = CInteger(cmbMotivoSaida.SelectedValue, 0),
                    .SubMotivoSaida = CInteger(cmbSubMotivoSaida.SelectedValue, 0),
                    .DataEntrada = dataEntrada,
                    .CodigoSIOE = Me.txtCodigoSIOE.Text,
                    .Designacao = Me.txtDesignacao.Text},
                _userIp
            )
            ' Runs only after Save returns and before the form closes.
            If GravouDados IsNot Nothing Then
                GravouDados.Invoke()
            End If
            Me.Close()
            Me.Dispose()
        End If
    End Sub
    Private Sub cmbMotivoSaida_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMotivoSaida.SelectedIndexChanged
        If cmbMotivoSaida.SelectedItem Is Nothing Then Exit Sub
        ' Fires on any selection change, including a return to the placeholder, which passes 0 as
        ' the motive ID.
        FillComboSubMotivos(CInteger(cmbMotivoSaida.SelectedValue, 0))
    End Sub
#End Region
End Class
