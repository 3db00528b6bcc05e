' Edits or creates one guia row of type DTOGuiaDescontoVencimento, whose amount is split over
' three funding sources (111, 123, 242), each with a D and an ND part. The caller sets AnoGuia,
' MesGuia, FonteFinanc, NovaGuia, LinhaGuiaVencimento and listaGuias and then calls PopulateForm,
' which copies the row into the controls and locks fields by state and year. Pressing Enter in any
' amount box recomputes the totals. BtGravar_Click validates and may ask for confirmation before
' GravaDados writes the controls back into LinhaGuiaVencimento and saves it through
' UtilVencimentosFolhas. If the number of an existing row changed, later open guias in listaGuias
' may be renumbered, and FechaJanela closes the form and raises GravouDados.
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Imports Pessoal.Utils

Public Class JGuias
    Inherits InovarMais.Core.Web.FormBase


    ''' <summary>
    ''' Raised only by FechaJanela, after the form is closed and disposed, with the year, month and
    ''' fonte the guia was saved under.
    ''' </summary>
    Public Event GravouDados(Ano As Integer, Mes As Integer, FF As Integer)

    Dim ServicoFolha As New UtilVencimentosFolhas
    Dim ServicoDescontos As New DescontosService
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Holds the row's number as it was before GravaDados overwrites it; the renumbering check and
    ''' AlteraNumeracaoGuias compare against it.
    ''' </summary>
    Dim NumeroGuiaInicial As Integer = 0


    <System.ComponentModel.Browsable(False)>
    Public Property AnoGuia As Integer
    <System.ComponentModel.Browsable(False)>
    Public Property MesGuia As Integer
    <System.ComponentModel.Browsable(False)>
    Public Property FonteFinanc As Integer
    ''' <summary>
    ''' Must be set before PopulateForm: it picks the window title and is the only thing that makes
    ''' the guia date and the desconto combo editable.
    ''' </summary>
    Public NovaGuia As Boolean


    ''' <summary>
    ''' The row shown and edited; GravaDados writes every edited field into this same object before
    ''' passing it to the save service.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property LinhaGuiaVencimento As DTOGuiaDescontoVencimento
    ''' <summary>
    ''' The other guias of the period; read only when an existing row's number changes, to decide
    ''' whether and how to renumber.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property listaGuias As List(Of DTOGuiaDescontoVencimento)

    ''' <summary>
    ''' Builds an ID/Valor table of descontos sorted by Abreviatura, leaves out those with
    ''' TipoDesconto 55, binds it to the combo and clears the selection, so nothing is chosen until
    ''' PopulateForm assigns SelectedValue.
    ''' </summary>
    Private Sub PreencheComboDescontos()

        Dim table = New DataTable()
        table.Columns.Add("ID", GetType(Integer))
        table.Columns.Add("Valor", GetType(String))
        table.AcceptChanges()


        For Each item In ServicoDescontos.DaListaDescontos.OrderBy(Function(x) x.Abreviatura)
            If item.TipoDesconto <> 55 Then
                table.Rows.Add(item.PK_Desconto, item.Abreviatura)
            End If
        Next

        Gui.FillCombo(Me.cmbDescontos, table, "Valor", "ID")
        Me.cmbDescontos.SelectedItem = Nothing

    End Sub

    ''' <summary>
    ''' Each fonte total is the sum of its D and ND boxes rounded to 2 places, with non-numeric text
    ''' counted as 0, and the guia total is the rounded sum of the three. Example: 111D 100.5, 111ND
    ''' empty, 123D 20, 123ND 5, 242 both empty gives totals 100.5, 25 and 0 and a guia total of
    ''' 125.5. It overwrites any total typed by hand.
    ''' </summary>
    Private Sub CalculaTotalGuia()
        Dim TotalFF111 As Double = 0
        Dim TotalFF242 As Double = 0
        Dim TotalFF123 As Double = 0
        Dim ValorFF242D As Double = 0
        Dim ValorFF242ND As Double = 0
        Dim ValorFF111D As Double = 0
        Dim ValorFF111ND As Double = 0
        Dim ValorFF123D As Double = 0
        Dim ValorFF123ND As Double = 0

        If IsNumeric(txt111D.Text) Then ValorFF111D = CDbl(txt111D.Text)
        If IsNumeric(txt111ND.Text) Then ValorFF111ND = CDbl(txt111ND.Text)
        TotalFF111 = UtilService.Arredonda(ValorFF111D + ValorFF111ND, 2)
        Me.txtValorFF111.Text = TotalFF111

        If IsNumeric(txt123D.Text) Then ValorFF123D = CDbl(txt123D.Text)
        If IsNumeric(txt123ND.Text) Then ValorFF123ND = CDbl(txt123ND.Text)
        TotalFF123 = UtilService.Arredonda(ValorFF123D + ValorFF123ND, 2)
        Me.txtValorFF123.Text = TotalFF123


        If IsNumeric(Me.txt242D.Text) Then ValorFF242D = CDbl(Me.txt242D.Text)
        If IsNumeric(txt242ND.Text) Then ValorFF242ND = CDbl(txt242ND.Text)
        TotalFF242 = UtilService.Arredonda(ValorFF242D + ValorFF242ND, 2)
        Me.txtValorFF242.Text = TotalFF242

        Me.txtValor.Text = UtilService.Arredonda((TotalFF111 + TotalFF123 + TotalFF242), 2)
    End Sub


    ''' <summary>
    ''' Fills the controls from LinhaGuiaVencimento, so that row and AnoGuia/MesGuia must be set
    ''' first. Dirty warnings are switched off while the form is filled, so the programmatic text
    ''' changes do not count as user edits, and switched back on at the end.
    ''' </summary>
    Public Sub PopulateForm(BloquearJanela As Boolean)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        ' Any non-empty payment date counts as closed here and locks the number and amount boxes
        ' below.
        Dim GuiaFechada As Boolean = (LinhaGuiaVencimento.Data_Pagamento <> "")

        Me.txtNumeroGuia.Validator = Utils.PositiveInteger
        Me.txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txt111D.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txt111ND.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtValorFF111.Validator = Utils.PositiveAndNegativeDecimal_V2

        Me.txt123D.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txt123ND.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtValorFF123.Validator = Utils.PositiveAndNegativeDecimal_V2

        Me.txt242D.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txt242ND.Validator = Utils.PositiveAndNegativeDecimal_V2
        Me.txtValorFF242.Validator = Utils.PositiveAndNegativeDecimal_V2

        If NovaGuia Then
            Me.Text = "Criar Nova Guia"
        Else
            Me.Text = "Editar Guia"
        End If

        ' The combo is filled before SelectedValue is assigned, so the row's FK_Desconto has an
        ' item to match.
        PreencheComboDescontos()

        If LinhaGuiaVencimento._TipoRendimentoIRS = "H" Then
            chkIRSPensoes.Checked = True
        End If

        Me.msktxtDataGuia.Text = LinhaGuiaVencimento.Data_Guia
        Me.txtNumeroGuia.Text = LinhaGuiaVencimento.Numero_Guia
        Me.cmbDescontos.SelectedValue = LinhaGuiaVencimento.FK_Desconto

        Me.txt111D.Text = LinhaGuiaVencimento._FF111ValorD
        Me.txt111ND.Text = LinhaGuiaVencimento._FF111ValorND
        Me.txtValorFF111.Text = LinhaGuiaVencimento._FF111Valor

        Me.txt123D.Text = LinhaGuiaVencimento._FF123ValorD
        Me.txt123ND.Text = LinhaGuiaVencimento._FF123ValorND
        Me.txtValorFF123.Text = LinhaGuiaVencimento._FF123Valor

        Me.txt242D.Text = LinhaGuiaVencimento._FF242ValorD
        Me.txt242ND.Text = LinhaGuiaVencimento._FF242ValorND
        Me.txtValorFF242.Text = LinhaGuiaVencimento._FF242Valor

        Me.txtValor.Text = LinhaGuiaVencimento.Valor_Guia
        Me.msktxtDataPagamento.Text = LinhaGuiaVencimento.Data_Pagamento


        ' The guia date is editable only for a new guia; an existing one keeps its date.
        Me.msktxtDataGuia.Enabled = NovaGuia
        Me.txtNumeroGuia.Enabled = Not GuiaFechada

        Me.txt111D.Enabled = Not GuiaFechada
        Me.txt111ND.Enabled = Not GuiaFechada
        Me.txt123D.Enabled = Not GuiaFechada
        Me.txt123ND.Enabled = Not GuiaFechada
        Me.txt242D.Enabled = Not GuiaFechada
        Me.txt242ND.Enabled = Not GuiaFechada

        ' The group captions show the fonte code for the guia's year; FF 123 also depends on the
        ' month.
        Me.GBFF111.Text = " Valor FF " & FFService.GetFF_111(AnoGuia, "")

        Me.GBFF123.Text = " Valor FF " & FFService.GetFF_123(AnoGuia, MesGuia, "")
        Me.GBFF242.Text = " Valor FF " & UtilVencimentosService.GetFF242(AnoGuia)


        Me.txtValor.Enabled = Not GuiaFechada

        Me.cmbDescontos.Enabled = NovaGuia

        ' A guia with a nonzero _GuiaExportadaIGEFENoMes keeps its number even when not closed,
        ' which overrides the earlier setting from GuiaFechada.
        If (LinhaGuiaVencimento._GuiaExportadaIGEFENoMes <> 0) Then
            Me.txtNumeroGuia.Enabled = False
        End If


        'IRS
        'Mantém até 2016
        Me.msktxtDataPagamento.ReadOnly = (AnoGuia >= 2017)
        ' From 2017 on, the payment date is read-only. A payment date of 8 or more characters also
        ' disables the checkbox and the three fonte groups and hides the save button, so the form
        ' can only be viewed.
        If AnoGuia >= 2017 Then
            If LinhaGuiaVencimento.Data_Pagamento.Length >= 8 Then
                chkIRSPensoes.Enabled = False
                GBFF111.Enabled = False
                GBFF123.Enabled = False
                GBFF242.Enabled = False
                BtGravar.Visible = False

            End If
        End If

        ' Disables the whole form after it is filled, so the caller can show a guia without
        ' allowing any change.
        If BloquearJanela Then
            Me.Enabled = False
        End If

        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' The checks run in order, and the first failure shows a message and leaves without saving. An
    ''' empty total is set to 0 before the checks, so it is then judged against the sum of the
    ''' fontes.
    ''' </summary>
    Private Sub BtGravar_Click(sender As Object, e As System.EventArgs) Handles BtGravar.Click

        'Valida Fundos
        Dim ValorTotalFF111 As Double = 0
        Dim ValorFF111D As Double = 0
        Dim ValorFF111ND As Double = 0
        Dim ValorFF123D As Double = 0
        Dim ValorFF123ND As Double = 0
        Dim ValorFF123 As Double = 0
        Dim ValorFF242 As Double = 0
        Dim ValorFF242D As Double = 0
        Dim ValorFF242ND As Double = 0
        Dim ValorTotalGuia As Double = 0


        ' validacao dos inputs:
        If Trim(txtValor.Text) = "" Then txtValor.Text = 0
        If Trim(txtNumeroGuia.Text) = "" Then
            MostraMessageBox("Validação de Dados", "Número de Guia inválido")
            Exit Sub
        End If


        ' Uniqueness of the number is checked only for a new row (PK zero or less) or when the
        ' typed number differs from the stored one. The row's own PK, the school, the year and the
        ' fonte go to the service along with the number.
        If LinhaGuiaVencimento.PK_GuiaDescontoVencimento <= 0 OrElse LinhaGuiaVencimento.Numero_Guia <> CInt(txtNumeroGuia.Text) Then
            Dim ExisteGuia As Boolean = ServicoFolha.VerificaNumeroGuiaJaExiste(LinhaGuiaVencimento.PK_GuiaDescontoVencimento,
                           UserHelper.IDDaEscola, AnoGuia, FonteFinanc, txtNumeroGuia.Text)
            If ExisteGuia Then
                MostraMessageBox("Validação de Dados", "Já existe uma Guia com este número")
                Exit Sub
            End If
        End If

        If cmbDescontos.SelectedItem Is Nothing Then
            MostraMessageBox("Validação de Dados", "Descrição inválida")
            Exit Sub
        End If

        ' The date must parse and fall in AnoGuia; a valid date in the next year is still
        ' rejected.
        If IsDate(msktxtDataGuia.Text) Then
            If Microsoft.VisualBasic.DateAndTime.Year(CDateMinha(msktxtDataGuia.Text)) <> AnoGuia Then
                MostraMessageBox("Validação de Dados", "Data da Guia inválida (Ano)")
                Exit Sub
            End If
        Else
            MostraMessageBox("Validação de Dados", "Data da Guia inválida")
            Exit Sub
        End If


        'valida FF111
        If IsNumeric(Me.txt111D.Text) Then
            ValorFF111D = CDbl(txt111D.Text)
        End If
        If IsNumeric(txt111ND.Text) Then
            ValorFF111ND = CDbl(txt111ND.Text)
        End If
        If IsNumeric(txtValorFF111.Text) Then
            ValorTotalFF111 = CDbl(txtValorFF111.Text)
        End If

        'Fonte 123
        If IsNumeric(Me.txt123D.Text) Then ValorFF123D = CDbl(txt123D.Text)
        If IsNumeric(Me.txt123ND.Text) Then ValorFF123ND = CDbl(txt123ND.Text)
        If IsNumeric(Me.txtValorFF123.Text) Then ValorFF123 = CDbl(Me.txtValorFF123.Text)


        'Fonte 242
        If IsNumeric(Me.txt242D.Text) Then ValorFF242D = CDbl(Me.txt242D.Text)
        If IsNumeric(Me.txt242ND.Text) Then ValorFF242ND = CDbl(Me.txt242ND.Text)
        If IsNumeric(Me.txtValorFF242.Text) Then ValorFF242 = CDbl(Me.txtValorFF242.Text)


        If IsNumeric(Me.txtValor.Text) Then ValorTotalGuia = CDbl(Me.txtValor.Text)

        ' Each fonte total must equal its rounded D+ND sum. Totals are recomputed only on Enter,
        ' so editing a part without pressing Enter fails here; for example D 30, ND 20 and a shown
        ' total of 45 is rejected.
        If UtilService.Arredonda(ValorFF111D + ValorFF111ND, 2) <> ValorTotalFF111 Then
            MostraMessageBox("Validação de Dados", "Valor Total da FF " & GLOBAL_.FFService.GetFF_111(AnoGuia, "") & " é inválido (não corresponde á soma dos valores)")
            Exit Sub
        End If

        If UtilService.Arredonda((ValorFF123D + ValorFF123ND), 2) <> ValorFF123 Then
            MostraMessageBox("Validação de Dados", "Valor Total da FF " & GLOBAL_.FFService.GetFF_123(AnoGuia, MesGuia, "") & " é inválido (não corresponde á soma dos valores)")
            Exit Sub
        End If

        If UtilService.Arredonda(ValorFF242D + ValorFF242ND, 2) <> ValorFF242 Then
            MostraMessageBox("Validação de Dados", "Valor Total da FF " & UtilVencimentosService.GetFF242(AnoGuia) & " é inválido (não corresponde á soma dos valores)")
            Exit Sub
        End If

        ' The guia total must equal the rounded sum of the three fonte totals as shown in their
        ' boxes.
        If UtilService.Arredonda(ValorTotalFF111 + ValorFF123 + ValorFF242, 2) <> ValorTotalGuia Then
            MostraMessageBox("Validação de Dados", "Valor Total da Guia inválido (não corresponde á soma das Fontes de Financiamento)")
            Exit Sub
        End If

        'Verifica discrepancia de Data
        Dim mes As Integer = MesGuia
        ' Months above 12 are mapped to a normal month through GetMesNormalDoMesAdicional before
        ' they are compared with the month of the guia date.
        If MesGuia > 12 Then
            mes = UtilVencimentosService.GetMesNormalDoMesAdicional(MesGuia)
        End If

        ' When the months differ, saving happens only through the Yes handler; no handler is
        ' attached for the other answer, so that path saves nothing.
        If Microsoft.VisualBasic.DateAndTime.Month(CDateMinha(msktxtDataGuia.Text)) <> mes Then
            Dim msgBox As New MyYesOrNoMessageBox

            msgBox.TituloMensagem = "Guia"
            msgBox.ConteudoMensagem = "O mês da data da Guia é diferente do mês das Folhas." & vbNewLine & vbNewLine & " - Pretende continuar?"
            AddHandler msgBox.BotaoSimClicked, AddressOf GravaDados
            msgBox.ShowDialog()

        Else
            GravaDados()
        End If


    End Sub

    ''' <summary>
    ''' Re-reads the amount boxes, which BtGravar_Click has already checked, stores them and the
    ''' other fields in LinhaGuiaVencimento, saves it, and then chooses between closing and
    ''' renumbering.
    ''' </summary>
    Private Sub GravaDados()
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        ' Must run before Numero_Guia is overwritten a few lines below, or the change could not be
        ' detected.
        NumeroGuiaInicial = LinhaGuiaVencimento.Numero_Guia
        Dim ValorTotalFF111 As Double = 0
        Dim ValorFF111D As Double = 0
        Dim ValorFF111ND As Double = 0
        Dim ValorFF123D As Double = 0
        Dim ValorFF123ND As Double = 0
        Dim ValorFF123 As Double = 0
        Dim ValorFF242 As Double = 0
        Dim ValorFF242D As Double = 0
        Dim ValorFF242ND As Double = 0


        'valida FF111
        If IsNumeric(Me.txt111D.Text) Then
            ValorFF111D = CDbl(txt111D.Text)
        End If
        If IsNumeric(txt111ND.Text) Then
            ValorFF111ND = CDbl(txt111ND.Text)
        End If
        If IsNumeric(txtValorFF111.Text) Then
            ValorTotalFF111 = CDbl(txtValorFF111.Text)
        End If


        'Fonte 123
        If IsNumeric(Me.txt123D.Text) Then ValorFF123D = CDbl(txt123D.Text)
        If IsNumeric(Me.txt123ND.Text) Then ValorFF123ND = CDbl(txt123ND.Text)
        If IsNumeric(Me.txtValorFF123.Text) Then ValorFF123 = CDbl(Me.txtValorFF123.Text)


        'Fonte 242
        If IsNumeric(Me.txt242D.Text) Then ValorFF242D = CDbl(Me.txt242D.Text)
        If IsNumeric(Me.txt242ND.Text) Then ValorFF242ND = CDbl(Me.txt242ND.Text)
        If IsNumeric(Me.txtValorFF242.Text) Then ValorFF242 = CDbl(Me.txtValorFF242.Text)

        ' The stored description is kept, except for a new row (PK 0) or a row whose Tipo_Desconto
        ' is not 9 and whose _FKPessoalDesconto is 0; those take the combo's display text.
        Dim DescricaoDesconto As String = LinhaGuiaVencimento.Descricao_Guia
        If LinhaGuiaVencimento.PK_GuiaDescontoVencimento = 0 Then
            DescricaoDesconto = Me.cmbDescontos.GetItemText(Me.cmbDescontos.SelectedItem)
        ElseIf (LinhaGuiaVencimento.Tipo_Desconto <> 9 AndAlso LinhaGuiaVencimento._FKPessoalDesconto = 0) Then
            DescricaoDesconto = Me.cmbDescontos.GetItemText(Me.cmbDescontos.SelectedItem)
        End If


        'Grava Dados
        LinhaGuiaVencimento.Data_Guia = msktxtDataGuia.Text
        LinhaGuiaVencimento.Numero_Guia = Me.txtNumeroGuia.Text
        LinhaGuiaVencimento.FK_Desconto = Me.cmbDescontos.SelectedValue

        LinhaGuiaVencimento.Descricao_Guia = DescricaoDesconto

        LinhaGuiaVencimento._FF111ValorD = ValorFF111D
        LinhaGuiaVencimento._FF111ValorND = ValorFF111ND
        LinhaGuiaVencimento._FF123Valor = ValorFF123
        LinhaGuiaVencimento._FF123ValorD = ValorFF123D
        LinhaGuiaVencimento._FF123ValorND = ValorFF123ND
        LinhaGuiaVencimento._FF111Valor = ValorTotalFF111

        LinhaGuiaVencimento._FF242ValorD = ValorFF242D
        LinhaGuiaVencimento._FF242ValorND = ValorFF242ND
        LinhaGuiaVencimento._FF242Valor = ValorFF242

        LinhaGuiaVencimento.Valor_Guia = CDbl(Me.txtValor.Text)

        ' Text that does not parse as a date is stored as empty, which PopulateForm later treats
        ' as an open guia.
        If (IsDate(Me.msktxtDataPagamento.Text)) Then
            LinhaGuiaVencimento.Data_Pagamento = msktxtDataPagamento.Text
        Else
            LinhaGuiaVencimento.Data_Pagamento = ""
        End If

        ' The "H" type is kept only while the checkbox is visible and checked, and then the
        ' description becomes "IRS-H", replacing the one set above; in every other case the type
        ' is cleared.
        If chkIRSPensoes.Visible Then
            If chkIRSPensoes.Checked Then
                LinhaGuiaVencimento._TipoRendimentoIRS = "H"
                LinhaGuiaVencimento.Descricao_Guia = "IRS-H"
            Else
                LinhaGuiaVencimento._TipoRendimentoIRS = ""
            End If
        Else
            LinhaGuiaVencimento._TipoRendimentoIRS = ""
        End If

        ' The user name for the save is built from the caller's IP in the current context.
        ServicoFolha.GravaGuiaDescontoVencimento(UserHelper.IDDaEscola, CInt(Me.AnoGuia), Me.MesGuia, Me.FonteFinanc,
                                                 LinhaGuiaVencimento,
                                                 ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)),
                                                 UserHelper.LogUtilizadorIP)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default

        ' Renumbering is considered only for a row with a nonzero PK whose number differs from the
        ' one captured at the start.
        If (LinhaGuiaVencimento.PK_GuiaDescontoVencimento <> 0) And CInt(Me.txtNumeroGuia.Text) <> NumeroGuiaInicial Then
            'verifica se as guias podem ter numeros alterado
            ' sef guias baixadas deste mes nao podem ter o seu numero alterado para nao desalinhar com o numero do pagamento
            Dim ListaGuiasFechadas = listaGuias.Where(Function(x) x.Data_Pagamento.Length > 5)

            If ListaGuiasFechadas IsNot Nothing AndAlso ListaGuiasFechadas.Count > 0 Then
                FechaJanela()
            Else
                Dim msgBox As New MyYesOrNoMessageBox
                msgBox.TituloMensagem = "Guias"
                msgBox.ConteudoMensagem = "Corrigir a numeração das restantes Guias deste mês?"
                AddHandler msgBox.BotaoSimClicked, AddressOf AlteraNumeracaoGuias
                AddHandler msgBox.BotaoNaoClicked, AddressOf FechaJanela
                msgBox.ShowDialog()
            End If

        Else
            FechaJanela()
        End If

    End Sub

    ''' <summary>
    ''' Gives consecutive numbers, starting after the new number, to each other row that had a
    ''' higher number than the original and a payment date shorter than 5 characters. It follows the
    ''' list's order and saves each row separately. Example: the original 4 becomes 7, and open rows
    ''' 5 and 6, listed in that order, become 8 and 9.
    ''' </summary>
    Private Sub AlteraNumeracaoGuias()

        Dim NovaNGuiaAux = CInt(Me.txtNumeroGuia.Text)
        For Each Linha As DTOGuiaDescontoVencimento In Me.listaGuias
            If Linha.Numero_Guia > Me.NumeroGuiaInicial And Linha.Data_Pagamento.Length < 5 And Linha.PK_GuiaDescontoVencimento <> Me.LinhaGuiaVencimento.PK_GuiaDescontoVencimento Then
                NovaNGuiaAux += 1

                Linha.Numero_Guia = NovaNGuiaAux
                ServicoFolha.GravaGuiaDescontoVencimento(UserHelper.IDDaEscola, CInt(Me.AnoGuia), Me.MesGuia, Me.FonteFinanc,
                                                         Linha,
                                                         ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)),
                                                         UserHelper.LogUtilizadorIP)
            End If
        Next
        FechaJanela()
    End Sub


    ''' <summary>
    ''' Close and Dispose run before the event is raised, so handlers get only the year, month and
    ''' fonte passed to them.
    ''' </summary>
    Private Sub FechaJanela()
        Me.Close()
        Me.Dispose()
        RaiseEvent GravouDados(CInt(Me.AnoGuia), Me.MesGuia, Me.FonteFinanc)
    End Sub

    ''' <summary>
    ''' Each of the nine amount boxes recomputes the totals when Enter is pressed in it.
    ''' </summary>
    Private Sub txtValorFF111_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorFF111.EnterKeyDown
        CalculaTotalGuia()
    End Sub

    Private Sub txtValorFF123_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorFF123.EnterKeyDown
        CalculaTotalGuia()
    End Sub

    Private Sub txtValorFF242_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtValorFF242.EnterKeyDown
        CalculaTotalGuia()
    End Sub

    ''' <summary>
    ''' Registers the save button as the warning control and the whole form for dirty tracking;
    ''' PopulateForm enables the warnings once filling is done.
    ''' </summary>
    Private Sub JGuias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty({Me})
    End Sub

    Private Sub txt111D_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txt111D.EnterKeyDown
        CalculaTotalGuia()
    End Sub

    Private Sub txt111ND_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txt111ND.EnterKeyDown
        CalculaTotalGuia()
    End Sub

    Private Sub txt123D_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txt123D.EnterKeyDown
        CalculaTotalGuia()
    End Sub

    Private Sub txt123ND_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txt123ND.EnterKeyDown
        CalculaTotalGuia()
    End Sub

    Private Sub txt242D_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txt242D.EnterKeyDown
        CalculaTotalGuia()
    End Sub

    Private Sub txt242ND_EnterKeyDown(objSender As Object, objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txt242ND.EnterKeyDown
        CalculaTotalGuia()
    End Sub

    ''' <summary>
    ''' From 2019 on, the IRS checkbox is shown only while the selected desconto ID is 3. When the
    ''' selection is cleared, visibility stays as it was. The handler also fires when PopulateForm
    ''' sets SelectedValue.
    ''' </summary>
    Private Sub cmbDescontos_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDescontos.SelectedValueChanged
        If AnoGuia >= 2019 Then
            If Not cmbDescontos.SelectedItem Is Nothing Then
                If CInt(cmbDescontos.SelectedValue) = 3 Then
                    Me.chkIRSPensoes.Visible = True
                Else
                    Me.chkIRSPensoes.Visible = False
                End If
            End If
        End If

    End Sub
End Class
