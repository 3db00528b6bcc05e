' Backs the fiscal tab of an employee record: it turns the tab's fields into the fiscal/banking
' DTO and the family-subsidy DTO, and manages two grids, one of descontos and one of descendentes.
' In both grids each row's Tag holds its DTO, and SaveDesconto and SaveDescendente read the lists
' back from those Tags. Adding or editing a row opens a modal dialog whose saved event calls
' RefreshDesconto or RefreshDescendente, which update the current row or append one and then raise
' ColocaBotaoGravarVermelho. Deleting a row asks for confirmation first, then calls the service
' and rebuilds the grid from it. The methods share _IdFuncionario, dtoDiasSubRef,
' _dadosSubsidioFamiliar and the Inicio flag.
Partial Class TabFiscal

    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    ''' <summary>
    ''' Builds the DTO from the form, or returns Nothing after showing a message when one of three
    ''' checks fails: the NIF, the IRS Jovem reduction, or the grau de incapacidade. Callers must
    ''' treat Nothing as "abort the save". As a side effect it creates dtoDiasSubRef if needed and
    ''' overwrites that field, and the same object is then passed into the DTO.
    ''' </summary>
    Public Function DevolveDadosBancarios() As InovarServices.DALDTOs.DTODadosFuncFiscaisBancarios

        Dim NumeroDepententes As Integer = 0
        Dim NumeroDepententesDeficientes As Integer = 0
        Dim NumeroTitulares As Integer = 0
        Dim AbonadoEscola As Boolean = True
        Dim NIF As String = ""
        Dim NIB As String = ""
        Dim Iban As String = ""
        Dim Swift As String = ""
        Dim Escalao As Integer = 0
        Dim ReceberSS As Boolean = False
        Dim CGA As Double = 0
        Dim SS As Double = 0
        Dim TaxaIRS As Double = 0
        Dim NumeroSS As String = ""
        Dim IBAN_MT As String = ""
        Dim SWIFT_MT As String = ""
        Dim ValorSubreferencia_MT As Double = 0

        'Numero Dependentes
        If IsNumeric(Me.TxtNumeroDependentes.Text) AndAlso Me.TxtNumeroDependentes.Text <> "0" Then
            ' Relies on implicit String-to-Integer conversion, which IsNumeric guards. Any text
            ' that fails the test leaves the count at 0.
            NumeroDepententes = TxtNumeroDependentes.Text
        End If
        'Numero Dependentes Deficientes
        If IsNumeric(Me.TxtNumeroDependentesDeficientes.Text) AndAlso Me.TxtNumeroDependentesDeficientes.Text <> "0" Then
            NumeroDepententesDeficientes = TxtNumeroDependentesDeficientes.Text
        End If
        'Numero de Titulares
        If IsNumeric(Me.TxtNumeroTitulares.Text) AndAlso Me.TxtNumeroTitulares.Text <> "0" Then
            NumeroTitulares = TxtNumeroTitulares.Text
        End If
        'Taxa IRS
        If IsNumeric(Me.TxtTaxaIRS.Text) Then TaxaIRS = Me.TxtTaxaIRS.Text
        'NIB
        If Trim(TxtNIB.Text) <> "" Then NIB = TxtNIB.Text
        'IBAN
        Iban = Trim(Me.txtIban.Text)
        'SWIFT
        Swift = Trim(Me.txtSwift.Text)
        'IBAN MT
        IBAN_MT = Trim(Me.txtIban_MT.Text)
        'SWIFT MT
        SWIFT_MT = Trim(Me.txtSwift_MT.Text)
        'NIF
        If Trim(TxtNIF.Text) <> "" Then NIF = TxtNIF.Text

        'Verifica NIF válido
        If Not UserHelper.EscolaMultiMoeda AndAlso Not UserHelper.EscolaPortuguesaSaoTomePrincipe AndAlso IsNumeric(NIF) AndAlso Not InovarServices.GLOBAL_.UtilService.ValidaNIF(CInt(TxtNIF.Text)) Then
            Utils.MostraMessageBox("Validação de Campos", "NIF inválido.")
            Return Nothing
        End If

        Dim ReducaoIRSJovem As Double = 0
        If chkIRSJovem.Checked Then
            ' With IRS Jovem ticked, the reduction is required: no selection, or a selected value
            ' of 0, aborts the whole method.
            If cmbReducaoIRSJovem.SelectedItem Is Nothing OrElse CDbl(cmbReducaoIRSJovem.SelectedValue) = 0 Then
                Utils.MostraMessageBox("Validação de Campos", "Não indicou a redução do IRS Jovem.")
                Return Nothing
            Else
                ReducaoIRSJovem = cmbReducaoIRSJovem.SelectedValue
            End If
        End If

        'Tem Subsidio de Segurança Social
        ReceberSS = chkSS.Checked

        If Trim(Me.txtCGA.Text) <> "" AndAlso IsNumeric(Me.txtCGA.Text) Then CGA = Me.txtCGA.Text
        If Trim(Me.txtSS.Text) <> "" AndAlso IsNumeric(Me.txtSS.Text) Then SS = Me.txtSS.Text
        'Numero de Seguro Social
        NumeroSS = Trim(Me.txtNumeroSS.Text)

        If (UserHelper.EscolaPortuguesaAngola) Then
            ' Angola schools always take the sub-reference value. Other schools take it only when
            ' chkRecebeMT is ticked, so it stays 0 when the box is unticked.
            If Trim(Me.txtValorSubRefMT.Text) <> "" AndAlso IsNumeric(Me.txtValorSubRefMT.Text) Then ValorSubreferencia_MT = Me.txtValorSubRefMT.Text
        ElseIf (chkRecebeMT.Checked) Then
            If Trim(Me.txtValorSubRefMT.Text) <> "" AndAlso IsNumeric(Me.txtValorSubRefMT.Text) Then ValorSubreferencia_MT = Me.txtValorSubRefMT.Text
        End If

        ' The selected value here doubles as Escalao, and only the value 1 marks the declarant as
        ' Deficiente below.
        If Me.CmbDeclaranteDeficiente.SelectedItem IsNot Nothing Then Escalao = CmbDeclaranteDeficiente.SelectedValue
        'Abonado nesta escola
        AbonadoEscola = ckbAbonadoPorEstaEscola.Checked
        Dim Deficiente As Boolean = False
        If Escalao = 1 Then
            Deficiente = True
        End If
        ' The spouse is marked deficient only when a combo item is selected and its value converts
        ' to 1.
        Dim ConjugueDeficiente As Boolean = (cmbConjugueDef.SelectedItem IsNot Nothing AndAlso CInt(cmbConjugueDef.SelectedValue) = 1)

        ' Lazily creates the shared weekday DTO so the assignments below never hit Nothing. An
        ' existing instance keeps its other values, and only the fields set below are overwritten.
        If (dtoDiasSubRef Is Nothing) Then
            dtoDiasSubRef = New InovarServices.DALDTOs.DTOPessoalDiasSemanaSubRef(0, False, False, False, False, False, False, 0)
        End If

        ' The checkbox suffixes 2 to 6 map to Monday through Friday in that order.
        dtoDiasSubRef.Recebe_Segunda = Me.chkSubRef2.Checked
        dtoDiasSubRef.Recebe_Terca = Me.chkSubRef3.Checked
        dtoDiasSubRef.Recebe_Quarta = Me.chkSubRef4.Checked
        dtoDiasSubRef.Recebe_Quinta = Me.chkSubRef5.Checked
        dtoDiasSubRef.Recebe_Sexta = Me.chkSubRef6.Checked
        dtoDiasSubRef._RecebeMultiMoeda = Me.chkRecebeMT.Checked
        dtoDiasSubRef._ValorMultiMoeda = CDbl(ValorSubreferencia_MT)

        Dim TipoRendimento As String = ""
        If Me.cmbTipoRendimentoIRS.SelectedItem IsNot Nothing Then
            TipoRendimento = Me.cmbTipoRendimentoIRS.SelectedValue
        End If

        Dim AdicionalParcelaAbat As Integer = 0
        If Me.cmbAdicionalParcelaAbat.SelectedItem IsNot Nothing Then
            AdicionalParcelaAbat = Me.cmbAdicionalParcelaAbat.SelectedValue
        End If

        Dim TipoVencimento As String = ""
        Dim VencimentoBasePT As Double = 0
        If Me.cmbTipoVencimento.SelectedItem IsNot Nothing Then

            TipoVencimento = Me.cmbTipoVencimento.SelectedValue

        End If
        If Trim(txtVencBasePT.Text) <> "" AndAlso IsNumeric(Me.txtVencBasePT.Text) Then VencimentoBasePT = Me.txtVencBasePT.Text

        ' The degree of incapacity is read only for deficient declarants, with a default of 0.
        ' Otherwise it is forced to 0, so a stale value in the textbox is ignored.
        Dim GrauIncapacidade As Integer = If(Deficiente, Utils.CInteger(Me.txtGrauIncapacidade.Text, 0), 0)
        ' A deficient declarant must give a non-zero degree. For example, Escalao 1 with a blank
        ' textbox gives 0 and aborts.
        If Deficiente AndAlso GrauIncapacidade = 0 Then
            Utils.MostraMessageBox("Validação de Campos", "Não indicou o grau de incapacidade.")
            Return Nothing
        End If

        Dim OrigemIRS As Integer = 1 'Saldos
        If Me.cmbOrigemIRS.SelectedItem IsNot Nothing Then
            OrigemIRS = Me.cmbOrigemIRS.SelectedValue
        End If

        ' The argument order must match the DTO constructor's parameter list exactly, because many
        ' of the parameters share the same type and a swap would not fail to compile.
        Dim DtoDadosBloco = New InovarServices.DALDTOs.DTODadosFuncFiscaisBancarios(
            NIF,
            NIB,
            Iban,
            Swift,
            AbonadoEscola,
            Deficiente,
            NumeroDepententes,
            NumeroDepententesDeficientes,
            NumeroTitulares,
            TaxaIRS,
            Me.chkIsentoIRS.Checked,
            TipoRendimento,
            ReceberSS,
            CGA,
            SS,
            NumeroSS,
            dtoDiasSubRef,
            IBAN_MT,
            SWIFT_MT,
            Me.txtNIFMT.Text,
            chkSFNDuodecimos.Checked,
            chkFeriasSTD.Checked,
            chkNatalSTD.Checked,
            chkIRSArt12A.Checked,
            chkIRSCreditoHabit.Checked,
            chkIRSJovem.Checked,
            ReducaoIRSJovem,
            AdicionalParcelaAbat,
            ConjugueDeficiente,
            TipoVencimento,
            VencimentoBasePT,
            GrauIncapacidade,
            OrigemIRS)

        Return (DtoDadosBloco)

    End Function

    ''' <summary>
    ''' Updates the shared _dadosSubsidioFamiliar in place and returns that same instance. The
    ''' numeric fields and the escalão are overwritten only when their textbox holds a usable value,
    ''' so a blank field keeps the previous value instead of clearing it.
    ''' </summary>
    Public Function DevolveDadosSubsidoFamiliar() As InovarServices.DALDTOs.DTOPessoalSubsidioFamiliar

        If Trim(txtRendimento.Text) <> "" AndAlso (IsNumeric(txtRendimento.Text)) Then _dadosSubsidioFamiliar.Rendimento_Agregado = CDbl(txtRendimento.Text)
        If Trim(txtRendimento_Escalao.Text) <> "" AndAlso (IsNumeric(txtRendimento_Escalao.Text)) Then _dadosSubsidioFamiliar.Rendimento_Escalao = CDbl(txtRendimento_Escalao.Text)
        If Trim(txtEscalao.Text) <> "" Then _dadosSubsidioFamiliar.Escalao_Subsidio = txtEscalao.Text
        _dadosSubsidioFamiliar.Regime_Monoparental = ckbRegimeMonoparental.Checked
        _dadosSubsidioFamiliar.Situacao_Gravidez = ckbGravidez.Checked

        DevolveDadosSubsidoFamiliar = _dadosSubsidioFamiliar

    End Function

    ''' <summary>
    ''' Opens the editor that matches the row's desconto. Type 9 uses the penhora dialogs, with a
    ''' separate one for Angola schools, and every other type uses JDescontoVencimento. Each dialog
    ''' is a new instance, so its DescontosGuardados handler is attached exactly once.
    ''' </summary>
    Private Sub DGDescontos_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGDescontos.CellDoubleClick
        Dim MyRow As Gizmox.WebGUI.Forms.DataGridViewRow = DGDescontos.CurrentRow
        Dim Desconto As InovarServices.DALDTOs.DTOPessoalDescontos = DirectCast(MyRow.Tag, InovarServices.DALDTOs.DTOPessoalDescontos)

        If Desconto.Tipo_Desconto = 9 Then

            If UserHelper.EscolaPortuguesaAngola Then
                Dim JDescontoPenhoraAngola As New JDescontoPenhoraAngola()
                JDescontoPenhoraAngola.PopulateForm(_IdFuncionario, Desconto, True)
                AddHandler JDescontoPenhoraAngola.DescontosGuardados, AddressOf RefreshDesconto
                JDescontoPenhoraAngola.ShowDialog()
            Else
                Dim DialogoDescontoPenhora As New JDescontoPenhora
                DialogoDescontoPenhora.PopulateForm(_IdFuncionario, Desconto, True)
                AddHandler DialogoDescontoPenhora.DescontosGuardados, AddressOf RefreshDesconto
                DialogoDescontoPenhora.ShowDialog()
            End If

        Else
            Dim DialogoDescontoVencimento As New JDescontoVencimento
            ' An unsaved row has PK 0. Without this flag, RefreshDesconto would see PK 0 and
            ' append a duplicate row instead of updating the current one.
            If Desconto.PK_PessoalDesconto = 0 Then DialogoDescontoVencimento._EditarAntesdeGuardado = True
            DialogoDescontoVencimento.Descontos = Desconto
            DialogoDescontoVencimento.IDFuncionario = _IdFuncionario
            DialogoDescontoVencimento.Novo = False
            DialogoDescontoVencimento.PopulateForm()
            AddHandler DialogoDescontoVencimento.DescontosGuardados, AddressOf RefreshDesconto
            DialogoDescontoVencimento.ShowDialog()
        End If

    End Sub
    Private Sub DGDescendentes_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGDescendentes.CellDoubleClick
        Dim MyRow As Gizmox.WebGUI.Forms.DataGridViewRow = DGDescendentes.CurrentRow
        Dim DialogoDescendente As New JDescendente
        Dim Descendente As InovarServices.DALDTOs.DTOPessoalDescendentes = DirectCast(MyRow.Tag, InovarServices.DALDTOs.DTOPessoalDescendentes)
        If Descendente.PK_PessoalDescendentes = 0 Then DialogoDescendente._EditarAntesdeGuardado = True
        DialogoDescendente.Descendentes = Descendente
        DialogoDescendente.PopulateForm()
        AddHandler DialogoDescendente.DescendenteGuardado, AddressOf RefreshDescendente
        DialogoDescendente.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only shows the confirmation. The actual deletion runs in ApagaDesconto when the Yes button
    ''' is clicked, and a grid with no current row does nothing.
    ''' </summary>
    Private Sub CmdRemoverDesconto_Click(sender As Object, e As System.EventArgs) Handles CmdRemoverDesconto.Click
        If DGDescontos.CurrentRow Is Nothing Then Exit Sub
        Dim Dialogo As New MyYesOrNoMessageBox With {.TituloMensagem = "Eliminar o Desconto",
                                                    .ConteudoMensagem = "Eliminar o Desconto seleccionado?"}
        AddHandler Dialogo.BotaoSimClicked, AddressOf ApagaDesconto
        Dialogo.ShowDialog()
    End Sub
    ''' <summary>
    ''' Deletes the desconto in the current row and then rebuilds the grid from the service. Rows
    ''' with PK 0 skip the penhora guard and the audit log, but they are still passed to
    ''' ApagaDescontoPessoal.
    ''' </summary>
    Private Sub ApagaDesconto()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim MyRow As Gizmox.WebGUI.Forms.DataGridViewRow = DGDescontos.CurrentRow
        Dim Descontos As InovarServices.DALDTOs.DTOPessoalDescontos = DirectCast(MyRow.Tag, InovarServices.DALDTOs.DTOPessoalDescontos)
        Dim EhPenhora As Boolean = (Descontos.Tipo_Desconto = 9)


        If Not Descontos.PK_PessoalDesconto = 0 Then

            If EhPenhora Then
                Dim PenhoraService As New InovarServices.Pessoal.PenhorasService
                ' A stored penhora that already has vencimentos linked to it cannot be removed.
                ' The cursor is reset before the early exit because the normal reset at the end is
                ' skipped.
                If PenhoraService.GetVencimentosPessoalPenhoras(Descontos.PK_PessoalDesconto).Count > 0 Then
                    Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
                    Utils.MostraMessageBox("Aviso", "Não é possivel eliminar o desconto porque existem vencimentos associados")
                    Exit Sub
                End If
            End If

            Dim PessoalS As New InovarServices.Pessoal.PessoalServiceNew()
            ' Writes an audit entry under "DESCONTOS", keyed by the desconto's abbreviation. This
            ' happens before the delete call.
            Call PessoalS.SaveAlteracaoIdentificacao(_IdFuncionario, "DESCONTOS", Descontos.AbreviaturaDesconto, "Apagou Desconto", UserHelper.LogUtilizadorIP)
        End If

        Call ServicoPessoal.ApagaDescontoPessoal(Descontos.PK_PessoalDesconto, EhPenhora, UserHelper.LogUtilizadorIP)

        CarregaDescontos()

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Passes the FK_Desconto of every row already in the grid to the dialog, so it knows which
    ''' desconto codes the employee already has. The handler is attached before PopulateForm and
    ''' ShowDialog so that the save event is not missed.
    ''' </summary>
    Private Sub CmdAdicionarDesconto_Click(sender As Object, e As System.EventArgs) Handles CmdAdicionarDesconto.Click

        Dim ListaCodigosDescontos As New List(Of Integer)
        For Each linha As Gizmox.WebGUI.Forms.DataGridViewRow In DGDescontos.Rows
            Dim tipoDesconto = DirectCast(linha.Tag, InovarServices.DALDTOs.DTOPessoalDescontos)
            ListaCodigosDescontos.Add(tipoDesconto.FK_Desconto)
        Next

        Dim DialogoDescontoVencimento As New JDescontoVencimento With {
                         .IDFuncionario = _IdFuncionario,
                         ._ListaDescontos = ListaCodigosDescontos,
                         .Novo = True
                        }

        AddHandler DialogoDescontoVencimento.DescontosGuardados, AddressOf RefreshDesconto
        DialogoDescontoVencimento.PopulateForm()
        DialogoDescontoVencimento.ShowDialog()

    End Sub
    ''' <summary>
    ''' Handles a saved desconto from any of the dialogs. If PK is non-zero or the row was edited
    ''' before being saved, it updates the current row; otherwise it appends a new row. The
    ''' description cell gets only DescricaoDesconto, without the "(abbreviation) " prefix that
    ''' CarregaDescontos adds.
    ''' </summary>
    Private Sub RefreshDesconto(ByVal desconto As InovarServices.DALDTOs.DTOPessoalDescontos, ByVal EditadoAntesGuardado As Boolean)

        ' The value column shows the percentage, except when the school is multi-moeda and the
        ' desconto carries a positive foreign amount. For example, 150 becomes "150 (" plus the
        ' currency sigla plus ")".
        Dim Valor As String = desconto.Valor_Percentagem
        If UserHelper.EscolaMultiMoeda Then
            If desconto._RecebeMultiMoeda AndAlso desconto._ValorMultiMoeda > 0 Then
                Valor = desconto._ValorMultiMoeda & " (" & UserHelper.EscolaMultiMoedaSiglaMoeda & ")"
            End If
        End If

        Dim row As Gizmox.WebGUI.Forms.DataGridViewRow = Nothing
        If Not desconto.PK_PessoalDesconto = 0 Or EditadoAntesGuardado Then
            DGDescontos.CurrentRow.Cells(0).Value = desconto.NumBeneficiario
            DGDescontos.CurrentRow.Cells(1).Value = desconto.DescricaoDesconto
            DGDescontos.CurrentRow.Cells(2).Value = Valor
            DGDescontos.CurrentRow.Cells(3).Value = desconto.Data_Limite
            DGDescontos.CurrentRow.Cells(4).Value = desconto.PK_PessoalDesconto
            DGDescontos.CurrentRow.Tag = desconto
            row = DGDescontos.CurrentRow
        Else
            DGDescontos.Rows.Add(desconto.NumBeneficiario, desconto.DescricaoDesconto, Valor, desconto.Data_Limite, desconto.PK_PessoalDesconto)
            row = DGDescontos.LastRow()
            row.Tag = desconto
        End If

        ' Only the first row with FK_Desconto 21 is examined, and only while txtSS is blank or
        ' "0", because both branches exit the loop. If that row has a valid Data_Limite on or
        ' before today, nothing changes. Otherwise txtSS is set to "23,75" and chkSS is ticked.
        For Each linha As Gizmox.WebGUI.Forms.DataGridViewRow In DGDescontos.Rows
            Dim LinhaTag As InovarServices.DALDTOs.DTOPessoalDescontos = DirectCast(linha.Tag, InovarServices.DALDTOs.DTOPessoalDescontos)
            If LinhaTag.FK_Desconto = 21 And (Trim(txtSS.Text) = "" Or txtSS.Text = "0") Then
                If LinhaTag.Data_Limite <> "" AndAlso IsDate(LinhaTag.Data_Limite) Then
                    Dim DataLimite As DateTime = InovarServices.GLOBAL_.UtilService.CDateMinha(LinhaTag.Data_Limite)
                    If DataLimite.Date <= DateTime.Now.Date Then
                        Exit For
                    End If
                End If
                txtSS.Text = "23,75"
                Me.chkSS.Checked = True
                Exit For
            End If
        Next

        ' Re-appends the penhora period text. Because the description cell was just reset above,
        ' repeated refreshes do not stack the suffix.
        If desconto.Tipo_Desconto = 9 Then CheckDescontoPenhoras(row, desconto)

        RaiseEvent ColocaBotaoGravarVermelho()

    End Sub
    ''' <summary>
    ''' Despite the name, nothing is persisted here. It returns the Tag DTOs in grid order,
    ''' including unsaved rows with PK 0, for the caller to save.
    ''' </summary>
    Public Function SaveDesconto() As List(Of InovarServices.DALDTOs.DTOPessoalDescontos)
        Dim DescontosLista As New List(Of InovarServices.DALDTOs.DTOPessoalDescontos)
        For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGDescontos.Rows
            Dim Desconto As InovarServices.DALDTOs.DTOPessoalDescontos = DirectCast(Row.Tag, InovarServices.DALDTOs.DTOPessoalDescontos)
            DescontosLista.Add(Desconto)
        Next
        Return DescontosLista
    End Function
    ''' <summary>
    ''' Rebuilds the descendentes grid from the service. The column order must stay in line with the
    ''' cell indexes 0 to 5 used in RefreshDescendente.
    ''' </summary>
    Public Sub CarregaDescendentes()
        Dim Lista As List(Of InovarServices.DALDTOs.DTOPessoalDescendentes) = ServicoPessoal.DaListaPessoalDescendentes(_IdFuncionario)
        DGDescendentes.Clear()

        For Each Descendentes As InovarServices.DALDTOs.DTOPessoalDescendentes In Lista
            DGDescendentes.Rows.Add(Descendentes.Data_Nascimento, Descendentes.Idade_Filho, Descendentes.Nome_Descendente, Descendentes.Filho_Deficiente, Descendentes.Abono_Familia, Descendentes.PK_PessoalDescendentes)
            Dim MyRow = DGDescendentes.LastRow
            MyRow.Tag = Descendentes
        Next

    End Sub
    ''' <summary>
    ''' Rebuilds the descontos grid from the service, tagging each row with its DTO and adding the
    ''' penhora period to type 9 rows.
    ''' </summary>
    Public Sub CarregaDescontos()

        Dim Lista As List(Of InovarServices.DALDTOs.DTOPessoalDescontos) = ServicoPessoal.DaListaPessoalDescontos(_IdFuncionario, False)
        DGDescontos.Clear()

        For Each Descontos As InovarServices.DALDTOs.DTOPessoalDescontos In Lista

            Dim Valor As String = Descontos.Valor_Percentagem
            If UserHelper.EscolaMultiMoeda Then
                If Descontos._RecebeMultiMoeda AndAlso Descontos._ValorMultiMoeda > 0 Then
                    Valor = Descontos._ValorMultiMoeda & " (" & UserHelper.EscolaMultiMoedaSiglaMoeda & ")"
                End If
            End If

            ' The description is shown as "(abbreviation observations) description". For example,
            ' abbreviation X with observations Y gives "(X Y) Desc", and blank observations give
            ' "(X) Desc".
            Dim Aux As String = Descontos.AbreviaturaDesconto
            If Trim(Descontos._ObservacoesDesconto) <> "" Then
                Aux = Aux & " " & Descontos._ObservacoesDesconto
            End If
            DGDescontos.Rows.Add(Descontos.NumBeneficiario, "(" & Aux & ") " & Descontos.DescricaoDesconto, Valor, Descontos.Data_Limite, Descontos.PK_PessoalDesconto)
            Dim MyRow = DGDescontos.LastRow
            MyRow.Tag = Descontos

            If Descontos.Tipo_Desconto = 9 Then CheckDescontoPenhoras(MyRow, Descontos)

        Next

    End Sub

    ''' <summary>
    ''' Adds the penhora start and end to the dgtDescontoVencimento cell, and does nothing when
    ''' there are no details or both dates are blank. For example, start A and end B give " (Inicio:
    ''' A Fim: B)", while only end B gives " ( Fim: B)" with a leading space.
    ''' </summary>
    Private Sub CheckDescontoPenhoras(ByVal row As Gizmox.WebGUI.Forms.DataGridViewRow, ByVal r As InovarServices.DALDTOs.DTOPessoalDescontos)

        If r._DescontoPenhoraDetalhes IsNot Nothing Then
            Dim Dtos As String = ""
            If r._DescontoPenhoraDetalhes._DataInicio <> "" Then
                Dtos = "Inicio: " & r._DescontoPenhoraDetalhes._DataInicio
            End If
            If r._DescontoPenhoraDetalhes._DataFim <> "" Then
                Dtos &= " Fim: " & r._DescontoPenhoraDetalhes._DataFim
            End If

            If Dtos <> "" Then
                row.Cells(dgtDescontoVencimento.Name).Value = row.Cells(dgtDescontoVencimento.Name).Value & " (" & Dtos & ")"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Only asks for confirmation. ApagaDescendente does the work when Yes is clicked.
    ''' </summary>
    Private Sub CmdRemoverDescendente_Click(sender As Object, e As System.EventArgs) Handles CmdRemoverDescendente.Click
        If DGDescendentes.CurrentRow Is Nothing Then Exit Sub
        Dim Dialogo As New MyYesOrNoMessageBox With {.TituloMensagem = "Eliminar Descendente",
                                                    .ConteudoMensagem = "Eliminar Descendente seleccionado?"}
        AddHandler Dialogo.BotaoSimClicked, AddressOf ApagaDescendente
        Dialogo.ShowDialog()
    End Sub
    ''' <summary>
    ''' Deletes the current descendente, logs it under "DEPENDENTES" when it was already stored,
    ''' reloads the grid and recalculates the abono escalão from the refreshed state.
    ''' </summary>
    Private Sub ApagaDescendente()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim MyRow As Gizmox.WebGUI.Forms.DataGridViewRow = DGDescendentes.CurrentRow
        Dim Descendentes As InovarServices.DALDTOs.DTOPessoalDescendentes = DirectCast(MyRow.Tag, InovarServices.DALDTOs.DTOPessoalDescendentes)

        If Not (Descendentes.PK_PessoalDescendentes = 0) Then
            Dim PessoalS As New InovarServices.Pessoal.PessoalServiceNew()
            Call PessoalS.SaveAlteracaoIdentificacao(_IdFuncionario, "DEPENDENTES", Descendentes.Nome_Descendente, "Apagou Dependente", UserHelper.LogUtilizadorIP)
        End If

        Call ServicoPessoal.ApagaPessoalDescendentes(Descendentes.PK_PessoalDescendentes)
        CarregaDescendentes()
        CalculaEscalaoAbono()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' A new descendente comes back with PK 0 and, in this path, no edit flag is set, so
    ''' RefreshDescendente appends a row for it.
    ''' </summary>
    Private Sub CmdAdicionarDescendente_Click(sender As Object, e As System.EventArgs) Handles CmdAdicionarDescendente.Click

        Dim DialogoDescendente As New JDescendente
        AddHandler DialogoDescendente.DescendenteGuardado, AddressOf RefreshDescendente
        DialogoDescendente.PopulateForm()
        DialogoDescendente.ShowDialog()
    End Sub

    ''' <summary>
    ''' Mirrors RefreshDesconto: it updates the current row when the descendente is stored or was
    ''' edited before saving, and appends a row otherwise. Either way it recalculates the abono
    ''' escalão and flags the save button.
    ''' </summary>
    Public Sub RefreshDescendente(ByVal Descendente As InovarServices.DALDTOs.DTOPessoalDescendentes, ByVal EditadoAntesGuardado As Boolean)
        If Not Descendente.PK_PessoalDescendentes = 0 Or EditadoAntesGuardado Then
            DGDescendentes.CurrentRow.Cells(0).Value = Descendente.Data_Nascimento
            DGDescendentes.CurrentRow.Cells(1).Value = Descendente.Idade_Filho
            DGDescendentes.CurrentRow.Cells(2).Value = Descendente.Nome_Descendente
            DGDescendentes.CurrentRow.Cells(3).Value = Descendente.Filho_Deficiente
            DGDescendentes.CurrentRow.Cells(4).Value = Descendente.Abono_Familia
            DGDescendentes.CurrentRow.Cells(5).Value = Descendente.PK_PessoalDescendentes
            DGDescendentes.CurrentRow.Tag = Descendente
        Else
            DGDescendentes.Rows.Add(Descendente.Data_Nascimento, Descendente.Idade_Filho, Descendente.Nome_Descendente, Descendente.Filho_Deficiente, Descendente.Abono_Familia, Descendente.PK_PessoalDescendentes)
            Dim MyRow = DGDescendentes.LastRow
            MyRow.Tag = Descendente
        End If
        CalculaEscalaoAbono()
        RaiseEvent ColocaBotaoGravarVermelho()
    End Sub
    ''' <summary>
    ''' Returns the descendente DTOs from the row Tags in grid order. Nothing is written here.
    ''' </summary>
    Public Function SaveDescendente() As List(Of InovarServices.DALDTOs.DTOPessoalDescendentes)
        Dim DescendentesLista As New List(Of InovarServices.DALDTOs.DTOPessoalDescendentes)
        For Each Row As Gizmox.WebGUI.Forms.DataGridViewRow In DGDescendentes.Rows
            Dim Desc As InovarServices.DALDTOs.DTOPessoalDescendentes = DirectCast(Row.Tag, InovarServices.DALDTOs.DTOPessoalDescendentes)
            DescendentesLista.Add(Desc)
        Next
        Return DescendentesLista
    End Function
    ''' <summary>
    ''' The CGA and SS textboxes are disabled after the recursive pass, which may have just enabled
    ''' them, so they stay locked unless their checkbox is ticked.
    ''' </summary>
    Public Sub SetEnabledTo(state As Boolean)
        RecurseDisable(Me, state)

        If Not chkCGA.Checked Then txtCGA.Enabled = False
        If Not chkSS.Checked Then txtSS.Enabled = False
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, handling children before the container itself. Only
    ''' textboxes, combos, buttons, grids and checkboxes are toggled, so labels and panels keep
    ''' their state.
    ''' </summary>
    Private Sub RecurseDisable(ByVal container As Gizmox.WebGUI.Forms.Control, ByVal state As Boolean)
        For Each Ctrl As Gizmox.WebGUI.Forms.Control In container.Controls
            If Ctrl.HasChildren Then
                RecurseDisable(Ctrl, state)
            End If
            If TypeOf Ctrl Is Gizmox.WebGUI.Forms.TextBox Then Ctrl.Enabled = state
            If TypeOf Ctrl Is Gizmox.WebGUI.Forms.ComboBox Then Ctrl.Enabled = state
            If TypeOf Ctrl Is Gizmox.WebGUI.Forms.Button Then Ctrl.Enabled = state
            If TypeOf Ctrl Is Gizmox.WebGUI.Forms.DataGridView Then Ctrl.Enabled = state
            If TypeOf Ctrl Is Gizmox.WebGUI.Forms.CheckBox Then
                Ctrl.Enabled = state
            End If
        Next
    End Sub

    ''' <summary>
    ''' Pressing Enter and leaving the field both recalculate the abono escalão, so a typed income
    ''' takes effect even without a focus change.
    ''' </summary>
    Private Sub txtRendimento_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtRendimento.EnterKeyDown
        CalculaEscalaoAbono()
    End Sub

    Private Sub txtRendimento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRendimento.LostFocus
        CalculaEscalaoAbono()
    End Sub

    ''' <summary>
    ''' Does nothing while Inicio is True, so changing the box from code at that time leaves the CGA
    ''' textbox and txtNumeroSS as they are. Ticking the box enables the textbox with "23,75" and
    ''' shows txtNumeroSS; unticking it sets "0", disables the textbox and hides txtNumeroSS.
    ''' </summary>
    Private Sub chkCGA_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkCGA.CheckedChanged
        If Not Inicio Then

            If chkCGA.Checked Then
                txtCGA.Enabled = True
                txtNumeroSS.Visible = True
                txtCGA.Text = "23,75"

            Else
                txtCGA.Text = "0"
                txtCGA.Enabled = False
                txtNumeroSS.Visible = False
            End If
        End If

    End Sub

End Class
