' Edits one staff position record held in Cargo. PopulateForm builds the year list and, when Cargo
' is set, copies its values into the controls. For a new record, picking a year refills the dates
' and the position list. The save button checks every field, writes the values back into the same
' Cargo object, closes the form and then raises CargoGuardado. Docente and Novo must be set before
' PopulateForm, and Cargo must be set before saving.
Imports InovarServices.DALDTOs

Public Class JCargo
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Passed unchanged as the Editado argument of CargoGuardado.
    ''' </summary>
    Public _EditadoAntesGuardado As Boolean = False

    Private _Cargo As DTOPessoalCargos
    Public Property Cargo() As DTOPessoalCargos
        Get
            Return _Cargo
        End Get
        Set(ByVal value As DTOPessoalCargos)
            _Cargo = value
        End Set
    End Property

    ''' <summary>
    ''' Raised after the form is closed and disposed, carrying the same DTO instance that the save
    ''' button filled in.
    ''' </summary>
    Public Event CargoGuardado(ByVal Cargo As DTOPessoalCargos, ByVal Editado As Boolean)

    ''' <summary>
    ''' Read only while CarregaComboAnos builds the year labels, so changing it after PopulateForm
    ''' has no effect.
    ''' </summary>
    Public Docente As Boolean
    ''' <summary>
    ''' Passed to the service that lists positions, and enables automatic date filling when the year
    ''' changes.
    ''' </summary>
    Public Novo As Boolean = True
    ''' <summary>
    ''' True while PopulateForm sets values in code, so the year-change handler ignores those
    ''' changes.
    ''' </summary>
    Private Inicio As Boolean = True

#Region "Eventos"

    Public Sub PopulateForm()

        Inicio = True
        TxtHoras.Validator = Utils.PositiveAndNegativeDecimal_V2()
        TxtReducaoCL.Validator = Utils.PositiveAndNegativeDecimal_V2()

        CarregaComboAnos()

        If Me.Cargo IsNot Nothing Then
            CmbAnoLectivo.SelectedValue = Me.Cargo.Ano_Civil
            ' The handler is suppressed while Inicio is True, so the position list is loaded here
            ' before its value is selected.
            PreencheComboCargos()
            CmbCargo.SelectedValue = Me.Cargo.FK_Cargo
            txtDataInicio.Text = Me.Cargo.Data_Inicio
            txtDataTermo.Text = Me.Cargo.Data_Termo
            TxtHoras.Text = CStr(Me.Cargo.Num_Horas)
            TxtReducaoCL.Text = CStr(Me.Cargo.Reducao_CL)
        End If

        Inicio = False

    End Sub

    Private Sub PreencheComboCargos()

        ' A ComboBox with a DataSource does not allow Items.Clear, so the binding is removed
        ' first.
        CmbCargo.DataSource = Nothing
        CmbCargo.Items.Clear()

        ' With no year selected, the position combo is left empty.
        If CmbAnoLectivo.SelectedItem IsNot Nothing Then

            Dim dtCargos As New DataTable
            dtCargos.Columns.Add("ID", GetType(Integer))
            dtCargos.Columns.Add("Descricao", GetType(String))
            dtCargos.AcceptChanges()

            Dim Novo As Boolean = Me.Novo

            For Each item In (New InovarServices.Pessoal.CargosService).GetListaCargosSituacaoDocente(CInt(CmbAnoLectivo.SelectedValue), Novo)
                ' The "(code) description" label is parsed again on save to get Nome_Cargo, so
                ' keep this format.
                dtCargos.Rows.Add(item.PKCargoSitucaoPD, String.Concat("(", item.CodCargo, ") ", item._DescricaoEscola))
                dtCargos.AcceptChanges()
            Next

            CmbCargo.DataSource = dtCargos.DefaultView
            CmbCargo.DisplayMember = "Descricao"
            CmbCargo.ValueMember = "ID"
            CmbCargo.SelectedItem = Nothing

        End If

    End Sub

    Private Sub CarregaComboAnos()

        Dim dtAnoLectivo As New DataTable
        dtAnoLectivo.Columns.Add("ID", GetType(Integer))
        dtAnoLectivo.Columns.Add("Descricao", GetType(String))
        dtAnoLectivo.AcceptChanges()

        ' Years run downwards from UserHelper.AnoCivilPrograma to 1970. If the start year is below
        ' 1970, the list is empty.
        For i As Integer = UserHelper.AnoCivilPrograma To 1970 Step -1

            Dim AnoLectivo As String = ""
            Dim proximoAno As Integer = 0

            If Docente Then

                ' For example, 2023 gives 23+1=24 and "2023/24", 2008 gives 9 and "2008/09", and
                ' 1999 gives 100 and "1999/00".
                proximoAno = CInt(Mid(CStr(i), 3, 2)) + 1
                AnoLectivo = CStr(i) & "/" & If(proximoAno < 10, "0", "") & If(proximoAno > 99, "00", CStr(proximoAno))
            Else
                AnoLectivo = CStr(i)
            End If

            dtAnoLectivo.Rows.Add(i, AnoLectivo)
            dtAnoLectivo.AcceptChanges()
        Next

        CmbAnoLectivo.DataSource = dtAnoLectivo.DefaultView
        CmbAnoLectivo.DisplayMember = "Descricao"
        CmbAnoLectivo.ValueMember = "ID"
        CmbAnoLectivo.SelectedItem = Nothing
        ' Holds the last year the handler acted on. -1000 matches no listed year, so the first
        ' real pick always counts as a change.
        CmbAnoLectivo.Tag = -1000

    End Sub


#End Region

#Region "Botões"

    Private Sub CmdGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGravar.Click

        Dim validacao As Boolean = False
        Dim msgbox As New MyOKMessageBox
        msgbox.TituloMensagem = "Validação de Campos"
        Dim InicioAno As Integer = 0, fimAno As Integer = 0

        If CmbAnoLectivo.SelectedItem Is Nothing Then
            msgbox.ConteudoMensagem &= "Não indicou o Ano Lectivo." & vbCrLf
            validacao = True
        Else
            ' The first four characters are the start year in both label formats. For example,
            ' "2023/24" gives 2023, so the allowed window is 01-09-2023 to 31-08-2024.
            InicioAno = CInt(Mid(CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem), 1, 4))
            fimAno = InicioAno + 1
        End If

        If CmbCargo.SelectedItem Is Nothing Then
            msgbox.ConteudoMensagem &= "Não indicou o Cargo." & vbCrLf
            validacao = True
        End If

        If Not IsDate(txtDataInicio.Text) Then
            msgbox.ConteudoMensagem &= "Data de Início inválida." & vbCrLf
            validacao = True
        Else
            ' A failure here leaves at once, and any messages gathered so far are not shown.
            If Not Utils.ValidaDatasCaixas("Data de Início do Cargo", Me.txtDataInicio, True) Then
                Me.txtDataInicio.Focus()
                Exit Sub
            End If

            ' Skipped once any earlier check failed, since InicioAno is still 0 when no year was
            ' chosen.
            If Not validacao Then
                If _
                    CDate(Me.txtDataInicio.Text) < CDate("01-09-" & InicioAno) _
                    Or CDate(Me.txtDataInicio.Text) > CDate("31-08-" & fimAno) _
                Then
                    msgbox.ConteudoMensagem &= "Data de Início inválida." & vbCrLf
                    validacao = True
                End If
            End If
        End If

        If Not IsDate(txtDataTermo.Text) Then
            msgbox.ConteudoMensagem &= "Data de Termo inválida." & vbCrLf
            validacao = True
        Else
            If Not Utils.ValidaDatasCaixas("Data de Termo do Cargo", Me.txtDataTermo, True) Then
                Me.txtDataTermo.Focus()
                Exit Sub
            End If

            If Not validacao Then
                If _
                    CDate(Me.txtDataTermo.Text) < CDate("01-09-" & InicioAno) _
                    Or CDate(Me.txtDataTermo.Text) > CDate("31-08-" & fimAno) _
                Then
                    msgbox.ConteudoMensagem &= "Data de Termo inválida." & vbCrLf
                    validacao = True
                End If
            End If
        End If

        ' Runs only when both dates passed every earlier check.
        If Not validacao Then
            If CDate(Me.txtDataInicio.Text) > CDate(Me.txtDataTermo.Text) Then
                msgbox.ConteudoMensagem &= "A data de Início do Cargo não pode ser maior do que a data de Termo." & vbCrLf
                validacao = True
            End If
        End If

        ' Only emptiness is checked here. The numeric format relies on the Validator set in
        ' PopulateForm.
        If Trim(TxtHoras.Text) = "" Then
            msgbox.ConteudoMensagem &= "Horas inválidas." & vbCrLf
            validacao = True
        End If

        If Trim(TxtReducaoCL.Text) = "" Then
            msgbox.ConteudoMensagem &= "Número de Horas de Redução da Componente Lectiva inválidas." & vbCrLf
            validacao = True
        End If

        ' All failed checks are shown together in one dialog.
        If validacao Then
            msgbox.ShowDialog()
        Else
            Dim AnoLectivoTxt As String = CmbAnoLectivo.GetItemText(CmbAnoLectivo.SelectedItem)
            Dim AnoLectivoID As Object = CmbAnoLectivo.SelectedValue
            Dim CargoId As Object = CmbCargo.SelectedValue
            ' The name is taken from the character after ") " in the "(code) description" label.
            Dim CargoNome As String = Mid(CmbCargo.GetItemText(CmbCargo.SelectedItem), _
                                          InStr(CmbCargo.GetItemText(CmbCargo.SelectedItem), ") ", CompareMethod.Text) + 2, _
                                          Len(CmbCargo.GetItemText(CmbCargo.SelectedItem)))
            Dim DataInicio As String = txtDataInicio.Text
            Dim DataTermo As String = txtDataTermo.Text
            Dim Horas As String = TxtHoras.Text
            Dim ReducaoCL As String = TxtReducaoCL.Text

            ' Fields are written into the existing Cargo object rather than a new one, so any
            ' caller holding it sees the changes.
            Me.Cargo.Ano_Civil = CInt(AnoLectivoID)
            Me.Cargo.Ano_Lectivo = AnoLectivoTxt
            Me.Cargo.FK_Cargo = CInt(CargoId)
            Me.Cargo.Nome_Cargo = CargoNome
            Me.Cargo.Data_Inicio = DataInicio
            Me.Cargo.Data_Termo = DataTermo
            Me.Cargo.Num_Horas = CDbl(Horas)
            Me.Cargo.Reducao_CL = CDbl(ReducaoCL)

            ' The event is raised after disposal, so handlers get only the DTO and not the form's
            ' controls.
            Me.Close()
            Me.Dispose()

            RaiseEvent CargoGuardado(Me.Cargo, _EditadoAntesGuardado)
        End If


    End Sub

    Private Sub CmbAnoLectivo_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbAnoLectivo.SelectedValueChanged
        ' Acts only for new records, after the initial load, and when a year is selected.
        If Me.Novo And Not Inicio And CmbAnoLectivo.SelectedItem IsNot Nothing Then
            If CInt(CmbAnoLectivo.Tag) <> CInt(CmbAnoLectivo.SelectedValue) Then
                CmbAnoLectivo.Tag = CmbAnoLectivo.SelectedValue
                ' For example, 2023 fills 01-09-2023 and 31-08-2024. The position list is then
                ' reloaded for that year.
                txtDataInicio.Text = "01-09-" & CStr(CInt(CmbAnoLectivo.SelectedValue))
                txtDataTermo.Text = "31-08-" & CStr(CInt(CmbAnoLectivo.SelectedValue) + 1)
                PreencheComboCargos()
            End If
        End If
    End Sub

#End Region

End Class
