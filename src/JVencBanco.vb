' Edits one employee's line in a bank payment file for a given salary year and month, split across
' three funding sources (111, 123, 242), each with allowances, deductions and net amount, plus
' overall totals. The caller sets linhaFicheiro and pkFicheiroBanco and then calls PopulateForm,
' which stores the year and month that every later funding-source lookup depends on. Pressing
' Enter in a per-source box recalculates that source and the totals. The save button checks the
' line, updates the employee's bank data if it changed, writes the line through BancosService,
' then closes the form and raises GravouDados. WarningOnDirty is wired at Load and is switched off
' while PopulateForm fills the controls.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal
Imports InovarMais.Core.Web
Public Class JVencBanco
   Inherits FormBase
   Implements IConfigureAccess

   ''' <summary>
   ''' Grupo and NomeDescritivo are the menu-parent and submenu descriptions DefineAcesso matches
   ''' against the user's access profiles.
   ''' </summary>
   ReadOnly Property Grupo As String Implements IConfigureAccess.Grupo
       Get
           Return "Vencimentos"
       End Get
   End Property

   ReadOnly Property NomeDescritivo As String Implements IConfigureAccess.NomeDescritivo
       Get
           Return "Banco"
       End Get
   End Property

   Private ServicoPessoal As PessoalService = New PessoalService()
   Private ServicoBanco As BancosService = New BancosService()

   ''' <summary>
   ''' True when the line arrived with PK_LinhaFicheiro = 0. It is reported back through GravouDados
   ''' so the caller can tell an insert from an edit.
   ''' </summary>
   Private NovoRegisto As Boolean = False
   Private dirtyWarning As New WarningOnDirty
   ''' <summary>
   ''' Year and month stay 0 until PopulateForm runs. They feed every FFService and
   ''' UtilVencimentosService lookup, so the handlers below depend on PopulateForm having run first.
   ''' </summary>
   Private _AnoVencimento As Integer = 0
   Private _MesVencimento As Integer = 0
   ''' <summary>
   ''' Must be set before PopulateForm, which reads it immediately. BtGravar_Click writes the edited
   ''' values back into this same object before saving it.
   ''' </summary>
   Private _linhaFicheiro As DTOLinhaFicheiroBanco
   ''' <summary>
   ''' Key of the parent bank file, passed as-is to GravaLinhaFicheiroBanco.
   ''' </summary>
   Private _pkFicheiroBanco As Integer
   <BrowsableAttribute(False)>
   Public Property linhaFicheiro() As DTOLinhaFicheiroBanco
       Get
           Return _linhaFicheiro
       End Get

       Set
           _linhaFicheiro = Value
       End Set
   End Property
   <BrowsableAttribute(False)>
   Public Property pkFicheiroBanco() As Integer
       Get
           Return _pkFicheiroBanco
       End Get

       Set
           _pkFicheiroBanco = Value
       End Set
   End Property
   Public Sub PopulateForm(ByVal Ano As Integer, ByVal Mes As Integer)
       Me.Cursor = Cursors.WaitCursor

       ' Warnings are off while the boxes are filled and are re-enabled only at the end of this
       ' method.
       dirtyWarning.SetWarningsToEnableTo(False)
       dirtyWarning.SetOriginalWarningControlTemplate()
       ' Parsed as NovoRegisto = (PK_LinhaFicheiro = 0), so a line without a key counts as new.
       NovoRegisto = linhaFicheiro.PK_LinhaFicheiro = 0

       _AnoVencimento = Ano
       _MesVencimento = Mes

       ' The captions use the same lookups that CalculaTotais uses as its Select Case values, so
       ' the code shown matches the branch that updates that group.
       GBFF111.Text = " Fonte Financiamento " & FFService.GetFF_111(Ano, "")
       GBFF123.Text = " Fonte Financiamento " & FFService.GetFF_123(Ano, Mes, "")
       GBFF242.Text = " Fonte Financiamento " & UtilVencimentosService.GetFF242(Ano)

       txtProcesso.Validator = Utils.PositiveInteger
       txtAbonos111.Validator = Utils.PositiveAndNegativeDecimal_V2
       txtDescontos111.Validator = Utils.PositiveAndNegativeDecimal_V2
       txtReceber111.Validator = Utils.PositiveAndNegativeDecimal_V2

       txtAbonos123.Validator = Utils.PositiveAndNegativeDecimal_V2
       txtDescontos123.Validator = Utils.PositiveAndNegativeDecimal_V2
       txtReceber123.Validator = Utils.PositiveAndNegativeDecimal_V2

       txtAbonos242.Validator = Utils.PositiveAndNegativeDecimal_V2
       txtDescontos242.Validator = Utils.PositiveAndNegativeDecimal_V2
       txtReceber242.Validator = Utils.PositiveAndNegativeDecimal_V2

       txtAbonos.Validator = Utils.PositiveAndNegativeDecimal_V2
       txtDescontos.Validator = Utils.PositiveAndNegativeDecimal_V2
       txtReceber.Validator = Utils.PositiveAndNegativeDecimal_V2


       '-- INICIO - preenche dados --
       txtProcesso.Text = linhaFicheiro.Numero_Processo
       txtNome.Text = linhaFicheiro.Nome_Funcionario
       txtNIB.Text = linhaFicheiro.NIB_Funcionario
       txtIban.Text = linhaFicheiro._IBANFuncionario
       txtSwift.Text = linhaFicheiro._BICSWIFTFuncionario

       txtAbonos111.Text = linhaFicheiro.Valor_111Abonos
       txtDescontos111.Text = linhaFicheiro.Valor_111Descontos
       txtReceber111.Text = linhaFicheiro.Valor_111Receber

       txtAbonos123.Text = linhaFicheiro.Valor_123Abonos
       txtDescontos123.Text = linhaFicheiro.Valor_123Descontos
       txtReceber123.Text = linhaFicheiro.Valor_123Receber

       txtAbonos242.Text = linhaFicheiro.Valor_242Abonos
       txtDescontos242.Text = linhaFicheiro.Valor_242Descontos
       txtReceber242.Text = linhaFicheiro.Valor_242Receber

       txtAbonos.Text = linhaFicheiro.Valor_Abonos
       txtDescontos.Text = linhaFicheiro.Valor_Descontos
       txtReceber.Text = linhaFicheiro.Valor_Receber
       '-- FIM - preenche dados --

       DefineAcesso()
       ' Warnings come back on only after all boxes are filled and access is applied.
       dirtyWarning.SetWarningsToEnableTo(True)
       Me.Cursor = Cursors.Default
   End Sub

   ''' <summary>
   ''' Recomputes the net of one funding source as allowances minus deductions, rounded to 2 places,
   ''' then refreshes the totals. Any non-numeric box counts as 0. For example, 1000.50 minus 200.25
   ''' gives 800.25. FF is compared with the three lookup results in order and only the first match
   ''' runs. If nothing matches, no source changes but the totals are still recalculated.
   ''' </summary>
   Private Sub CalculaTotais(FF As Integer)

       Dim VlAbonos As Double = 0
       Dim VlDescontos As Double = 0
       Dim VlReceber As Double = 0

       Select Case FF
           Case FFService.GetFF_111(_AnoVencimento, "")

               '-- INICIO - cálcula FF 111 --
               If IsNumeric(txtAbonos111.Text) Then
                   VlAbonos = CType(txtAbonos111.Text, Double)
               End If

               If IsNumeric(txtDescontos111.Text) Then
                   VlDescontos = CType(txtDescontos111.Text, Double)
               End If
               txtReceber111.Text = UtilService.Arredonda(VlAbonos - VlDescontos, 2)
               '-- FIM - cálcula FF 111 --

           Case FFService.GetFF_123(_AnoVencimento, _MesVencimento, "")

               '-- INICIO - cálcula FF 123 --
               If IsNumeric(txtAbonos123.Text) Then
                   VlAbonos = CType(txtAbonos123.Text, Double)
               End If

               If IsNumeric(txtDescontos123.Text) Then
                   VlDescontos = CType(txtDescontos123.Text, Double)
               End If
               txtReceber123.Text = UtilService.Arredonda(VlAbonos - VlDescontos, 2)
               '-- FIM - cálcula FF 123 --

           Case UtilVencimentosService.GetFF242(_AnoVencimento)

               '-- INICIO - cálcula FF 242 --
               If IsNumeric(txtAbonos242.Text) Then
                   VlAbonos = CType(txtAbonos242.Text, Double)
               End If

               If IsNumeric(txtDescontos242.Text) Then
                   VlDescontos = CType(txtDescontos242.Text, Double)
               End If
               txtReceber242.Text = UtilService.Arredonda(VlAbonos - VlDescontos, 2)
               '-- FIM - cálcula FF 242 --

       End Select

       CalculaTotaisFinais()
   End Sub
   ''' <summary>
   ''' Sums each column across the three sources from the current box text, with non-numeric boxes
   ''' counting as 0. The total net is the sum of the net boxes as they stand and is not recomputed
   ''' from allowances minus deductions. For example, nets of 800.25, 100 and an empty box give
   ''' 900.25.
   ''' </summary>
   Private Sub CalculaTotaisFinais()

       Dim VlAbonos111 As Double = 0
       Dim VlDescontos111 As Double = 0
       Dim VlReceber111 As Double = 0
       Dim VlAbonos123 As Double = 0
       Dim VlDescontos123 As Double = 0
       Dim VlReceber123 As Double = 0
       Dim VlAbonos242 As Double = 0
       Dim VlDescontos242 As Double = 0
       Dim VlReceber242 As Double = 0

       '-- INICIO - total abonos --
       If IsNumeric(txtAbonos111.Text) Then
           VlAbonos111 = CType(txtAbonos111.Text, Double)
       End If
       If IsNumeric(txtDescontos111.Text) Then
           VlDescontos111 = CType(txtDescontos111.Text, Double)
       End If
       If IsNumeric(txtReceber111.Text) Then
           VlReceber111 = CType(txtReceber111.Text, Double)
       End If

       If IsNumeric(txtAbonos123.Text) Then
           VlAbonos123 = CType(txtAbonos123.Text, Double)
       End If
       If IsNumeric(txtDescontos123.Text) Then
           VlDescontos123 = CType(txtDescontos123.Text, Double)
       End If
       If IsNumeric(txtReceber123.Text) Then
           VlReceber123 = CType(txtReceber123.Text, Double)
       End If

       If IsNumeric(txtAbonos242.Text) Then
           VlAbonos242 = CType(txtAbonos242.Text, Double)
       End If
       If IsNumeric(txtDescontos242.Text) Then
           VlDescontos242 = CType(txtDescontos242.Text, Double)
       End If
       If IsNumeric(txtReceber242.Text) Then
           VlReceber242 = CType(txtReceber242.Text, Double)
       End If

       txtAbonos.Text = UtilService.Arredonda(VlAbonos111 + VlAbonos123 + VlAbonos242, 2)
       txtDescontos.Text = UtilService.Arredonda(VlDescontos111 + VlDescontos123 + VlDescontos242, 2)
       txtReceber.Text = UtilService.Arredonda(VlReceber111 + VlReceber123 + VlReceber242, 2)
       '-- FIM - total abonos --
   End Sub

   ''' <summary>
   ''' Enter in an allowance box recalculates only the source it belongs to.
   ''' </summary>
   Private Sub txtAbonos111_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtAbonos111.EnterKeyDown
       CalculaTotais(FFService.GetFF_111(_AnoVencimento, ""))
   End Sub
   Private Sub txtAbonos123_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtAbonos123.EnterKeyDown
       CalculaTotais(FFService.GetFF_123(_AnoVencimento, _MesVencimento, ""))
   End Sub
   Private Sub txtAbonos242_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtAbonos242.EnterKeyDown
       CalculaTotais(UtilVencimentosService.GetFF242(_AnoVencimento))
   End Sub

   Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
       ' The checks run in this order and each one stops the save. Nothing is written until all of
       ' them pass.
       If Trim(txtProcesso.Text) = "" Or Trim(txtNome.Text) = "" Then
           Utils.MostraMessageBox("Validação de Campos", "Não existe informação sobre o(a) Funcionário(a)")
           Exit Sub
       End If

       ' Length is measured after removing dots and trimming. For example,
       ' "0001.0000.12345678901.54" becomes 21 characters and passes. Any inner spaces would still
       ' count toward the length.
       If Len(Trim(Replace(txtNIB.Text, ".", ""))) < 21 Then
           Utils.MostraMessageBox("Validação de Campos", "NIB inválido")
           Exit Sub
       End If
       If Len(Trim(Replace(txtIban.Text, ".", ""))) < 25 Then
           Utils.MostraMessageBox("Validação de Campos", "IBAN inválido")
           Exit Sub
       End If

       ' All boxes are read again here instead of trusting earlier Enter recalculations, because
       ' the user may have typed without pressing Enter.
       Dim VlAbonos As Double = 0
       Dim VlDescontos As Double = 0
       Dim VlReceber As Double = 0
       Dim VlAbonos111 As Double = 0
       Dim VlDescontos111 As Double = 0
       Dim VlReceber111 As Double = 0
       Dim VlAbonos123 As Double = 0
       Dim VlDescontos123 As Double = 0
       Dim VlReceber123 As Double = 0
       Dim VlAbonos242 As Double = 0
       Dim VlDescontos242 As Double = 0
       Dim VlReceber242 As Double = 0
       '-- INICIO - total abonos --
       If IsNumeric(txtAbonos111.Text) Then
           VlAbonos111 = CType(txtAbonos111.Text, Double)
       End If
       If IsNumeric(txtDescontos111.Text) Then
           VlDescontos111 = CType(txtDescontos111.Text, Double)
       End If
       If IsNumeric(txtReceber111.Text) Then
           VlReceber111 = CType(txtReceber111.Text, Double)
       End If

       If IsNumeric(txtAbonos123.Text) Then
           VlAbonos123 = CType(txtAbonos123.Text, Double)
       End If
       If IsNumeric(txtDescontos123.Text) Then
           VlDescontos123 = CType(txtDescontos123.Text, Double)
       End If
       If IsNumeric(txtReceber123.Text) Then
           VlReceber123 = CType(txtReceber123.Text, Double)
       End If

       If IsNumeric(txtAbonos242.Text) Then
           VlAbonos242 = CType(txtAbonos242.Text, Double)
       End If
       If IsNumeric(txtDescontos242.Text) Then
           VlDescontos242 = CType(txtDescontos242.Text, Double)
       End If
       If IsNumeric(txtReceber242.Text) Then
           VlReceber242 = CType(txtReceber242.Text, Double)
       End If

       If IsNumeric(txtAbonos.Text) Then
           VlAbonos = CType(txtAbonos.Text, Double)
       End If
       If IsNumeric(txtDescontos.Text) Then
           VlDescontos = CType(txtDescontos.Text, Double)
       End If
       If IsNumeric(txtReceber.Text) Then
           VlReceber = CType(txtReceber.Text, Double)
       End If


       ' Each total box must equal the rounded sum of its three per-source boxes. For example,
       ' allowances of 1000.5, 200 and 0 require a total of 1200.5. Editing a per-source value
       ' without pressing Enter therefore blocks the save.
       If Not VlAbonos = UtilService.Arredonda(VlAbonos111 + VlAbonos123 + VlAbonos242, 2) Then
           Utils.MostraMessageBox("Validação de Campos", "Existem Diferenças nos Totais de Abonos")
           Exit Sub
       End If
       If Not VlDescontos = UtilService.Arredonda(VlDescontos111 + VlDescontos123 + VlDescontos242, 2) Then
           Utils.MostraMessageBox("Validação de Campos", "Existem Diferenças nos Totais de Descontos")
           Exit Sub
       End If
       If Not VlReceber = UtilService.Arredonda(VlReceber111 + VlReceber123 + VlReceber242, 2) Then
           Utils.MostraMessageBox("Validação de Campos", "Existem Diferenças nos Totais a Receber")
           Exit Sub
       End If
       '-- FIM - total abonos --

       '-- FFs - Faz verificação das Fontes de Financiamento --
       Dim StrFF As String = ""
       ' Lists the funding codes whose net is non-zero, in the order 111, 123, 242, joined with
       ' "/". If only 111 and 242 are non-zero, the result is the 111 code, "/", then the 242
       ' code.
       If Not VlReceber111 = 0 Then
           StrFF = FFService.GetFF_111(_AnoVencimento, "")
       End If
       If Not VlReceber123 = 0 Then
           If Trim(StrFF) = "" Then
               StrFF = FFService.GetFF_123(_AnoVencimento, _MesVencimento, "")
           Else
               StrFF = StrFF & "/" & FFService.GetFF_123(_AnoVencimento, _MesVencimento, "")
           End If
       End If
       If Not VlReceber242 = 0 Then
           If Trim(StrFF) = "" Then
               StrFF = UtilVencimentosService.GetFF242(_AnoVencimento)
           Else
               StrFF = StrFF & "/" & UtilVencimentosService.GetFF242(_AnoVencimento)
           End If
       End If
       If Trim(StrFF) = "" Then 'Caso não seja atribuido nenhum valor, gravar FF 111 por defeito
           StrFF = FFService.GetFF_111(_AnoVencimento, "")
       End If

       ' Each field is compared with the value loaded into the line, and the employee record is
       ' updated only when it differs. The raw box text is sent here, while the line itself stores
       ' the normalised form set below.
       If linhaFicheiro.NIB_Funcionario <> txtNIB.Text Then
           ServicoPessoal.ActualizaNIBFuncionario(linhaFicheiro.FK_Pessoal, txtNIB.Text, UserHelper.LogUtilizadorIP)
       End If
       If linhaFicheiro._IBANFuncionario <> txtIban.Text Then
           ServicoPessoal.ActualizaIBANFuncionario(linhaFicheiro.FK_Pessoal, txtIban.Text, UserHelper.LogUtilizadorIP)
       End If
       If linhaFicheiro._BICSWIFTFuncionario <> txtSwift.Text Then
           ServicoPessoal.ActualizaBICSWIFTFuncionario(linhaFicheiro.FK_Pessoal, txtSwift.Text, UserHelper.LogUtilizadorIP)
       End If

       '-- Actualiza Linha Ficheiro --
       linhaFicheiro.Fonte_Financiamento = StrFF
       ' Relies on the earlier non-empty check and the PositiveInteger validator, since CType
       ' throws on text that is not an integer.
       linhaFicheiro.Numero_Processo = CType(txtProcesso.Text, Integer)
       linhaFicheiro.Nome_Funcionario = txtNome.Text
       ' Commas in the NIB become dots, while IBAN and SWIFT have both commas and dots removed.
       linhaFicheiro.NIB_Funcionario = Replace(txtNIB.Text, ",", ".")
       linhaFicheiro._IBANFuncionario = Replace(Replace(txtIban.Text, ",", ""), ".", "")
       linhaFicheiro._BICSWIFTFuncionario = Replace(Replace(txtSwift.Text, ",", ""), ".", "")

       linhaFicheiro.Valor_111Abonos = VlAbonos111
       linhaFicheiro.Valor_111Descontos = VlDescontos111
       linhaFicheiro.Valor_111Receber = VlReceber111
       linhaFicheiro.Valor_123Abonos = VlAbonos123
       linhaFicheiro.Valor_123Descontos = VlDescontos123
       linhaFicheiro.Valor_123Receber = VlReceber123
       linhaFicheiro.Valor_242Abonos = VlAbonos242
       linhaFicheiro.Valor_242Descontos = VlDescontos242
       linhaFicheiro.Valor_242Receber = VlReceber242
       ' The stored totals are the box values just checked against the per-source sums.
       linhaFicheiro.Valor_Abonos = VlAbonos
       linhaFicheiro.Valor_Descontos = VlDescontos
       linhaFicheiro.Valor_Receber = VlReceber

       '-- Grava --
       Dim _PK As Integer = ServicoBanco.GravaLinhaFicheiroBanco(pkFicheiroBanco, linhaFicheiro, True, Utils.ConstroiNomeUtilizadorMexeuVencimentos(UserHelper.GetCallerIp(Me.Context)), UserHelper.LogUtilizadorIP)

       linhaFicheiro.PK_LinhaFicheiro = _PK

       ' The form is closed and disposed before the event is raised. NovoRegisto still reflects
       ' the line's state from when PopulateForm ran.
       Me.Close()
       Me.Dispose()

       RaiseEvent GravouDados(NovoRegisto, linhaFicheiro)
   End Sub

   ''' <summary>
   ''' Enter in a deduction box triggers the same single-source recalculation as its allowance box.
   ''' </summary>
   Private Sub txtDescontos111_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtDescontos111.EnterKeyDown
       CalculaTotais(FFService.GetFF_111(_AnoVencimento, ""))
   End Sub
   Private Sub txtDescontos123_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtDescontos123.EnterKeyDown
       CalculaTotais(FFService.GetFF_123(_AnoVencimento, _MesVencimento, ""))
   End Sub
   Private Sub txtDescontos242_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtDescontos242.EnterKeyDown
       CalculaTotais(UtilVencimentosService.GetFF242(_AnoVencimento))
   End Sub

   ''' <summary>
   ''' Also handles txtReceber123. Enter in a net box only refreshes the totals and leaves that net
   ''' as typed.
   ''' </summary>
   Private Sub txtReceber111_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtReceber111.EnterKeyDown, txtReceber123.EnterKeyDown
       CalculaTotaisFinais()
   End Sub
   Private Sub txtReceber123_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtReceber123.EnterKeyDown
       CalculaTotaisFinais()
   End Sub
   Private Sub txtReceber242_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtReceber242.EnterKeyDown
       CalculaTotaisFinais()
   End Sub

   ''' <summary>
   ''' Puts the form into view-only mode by disabling the identity fields, the three source groups,
   ''' the totals group and the save button.
   ''' </summary>
   Public Sub BloquearDados()
       txtProcesso.Enabled = False
       txtNome.Enabled = False
       txtNIB.Enabled = False
       GBFF111.Enabled = False
       GBFF123.Enabled = False
       GBFF242.Enabled = False
       gbFinal.Enabled = False
       BtGravar.Enabled = False
   End Sub

   ''' <summary>
   ''' Raised once after a successful save, with the new-record flag and the updated line.
   ''' </summary>
   Public Event GravouDados(NovoRegisto As Boolean, L As DTOLinhaFicheiroBanco)

   ''' <summary>
   ''' Users for whom TipoUtilizadorProgramaInovar is true skip this check and keep the save button
   ''' as designed. For everyone else, the profile for "Vencimentos"/"Banco" must exist, and the
   ''' button is shown only with create or edit rights.
   ''' </summary>
   Private Sub DefineAcesso()
       If Not UserHelper.TipoUtilizadorProgramaInovar Then
           Dim p As configuracaodeAcesso = UserHelper.LPerfis_Acesso_.Find(Function(x) (x.DescMenuPai = Grupo AndAlso _
                   x.DescSubMenu = NomeDescritivo))
           BtGravar.Visible = p.PCriar OrElse p.PEditar
       End If
   End Sub

   ''' <summary>
   ''' Fills IBAN and SWIFT only when they are empty, so values already typed are kept. The
   ''' 21-character test here counts dots, unlike the save check. GetIBAN gets the NIB without dots,
   ''' while GetSwift gets the raw text.
   ''' </summary>
   Private Sub txtNIB_EnterKeyDown(objSender As Object, objArgs As KeyEventArgs) Handles txtNIB.EnterKeyDown
       If Trim(txtNIB.Text) <> "" Then
           If Len(txtNIB.Text) >= 21 Then
               Dim Servico As BancosService = New BancosService()
               If Trim(txtIban.Text) = "" Then
                   txtIban.Text = Servico.GetIBAN(Replace(Replace(txtNIB.Text, ".", ""), ".", ""))
               End If
               If Trim(txtSwift.Text) = "" Then
                   txtSwift.Text = Servico.GetSwift(txtNIB.Text)
               End If
           End If
       End If
   End Sub


   ''' <summary>
   ''' Links the dirty warning to the save button and to the form's controls, which PopulateForm
   ''' later switches off and on around its fill.
   ''' </summary>
   Private Sub JVencBanco_Load(sender As Object, e As EventArgs) Handles MyBase.Load
       dirtyWarning.SetWarningControl(BtGravar)
       dirtyWarning.SetControlsToHandlerWhenDirty(Me)
   End Sub
End Class
