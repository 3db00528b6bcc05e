Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.Pessoal

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TabFiscal
    Inherits UserControlWithAnoLectivo
    Implements IConfigureAccess

    'Required by the Gizmox system software Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every field here is declared WithEvents. A Handles clause naming one of them stops compiling
    ''' if the field is renamed. Assigning another control to a field moves its Handles-bound
    ''' handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    ''' <summary>
    ''' ckbAbonadoPorEstaEscola is Friend, so any type in the same assembly can read or replace it,
    ''' not only the other parts of this partial class.
    ''' </summary>
    Friend WithEvents ckbAbonadoPorEstaEscola As Gizmox.WebGUI.Forms.CheckBox
    ''' <summary>
    ''' CmdRemoverDescendente and CmdAdicionarDescendente are separate fields. One handler can serve
    ''' both if a single Handles clause lists both events, separated by a comma. Otherwise each
    ''' button needs its own handler.
    ''' </summary>
    Friend WithEvents CmdRemoverDescendente As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CmdAdicionarDescendente As Gizmox.WebGUI.Forms.Button
    ''' <summary>
    ''' DGDescendentes is a Gizmox DataGridView. The three column fields after it are also Gizmox
    ''' types, so they come from the same library as this grid.
    ''' </summary>
    Friend WithEvents DGDescendentes As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNomeDescendente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataNascimento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Despite its txt prefix, txtPK_PessoalDescente has a grid column type,
    ''' DataGridViewTextBoxColumn, like the two fields above it. It is not a text box control.
    ''' </summary>
    Friend WithEvents txtPK_PessoalDescente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdAdicionarDesconto As Gizmox.WebGUI.Forms.Button
    ''' <summary>
    ''' TxtNIB and TxtNIF are plain Gizmox TextBox fields, so their declared type puts no limit on
    ''' the text they hold. Any parsing or format rule has to live in the code that reads them.
    ''' </summary>
    Friend WithEvents TxtNIB As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmdRemoverDesconto As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TxtNIF As Gizmox.WebGUI.Forms.TextBox
    ''' <summary>
    ''' DGDescontos and the three Gizmox column fields after it have the same layout as
    ''' DGDescendentes: two text box columns, then a third column whose name has a txtPK_ prefix.
    ''' </summary>
    Friend WithEvents DGDescontos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDescontoVencimento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumeroBeneficiario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtPK_PessoalDesconto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    ''' <summary>
    ''' CmbDeclaranteDeficiente is a Gizmox ComboBox, a different library from the
    ''' System.Windows.Forms ComboBox fields further down. Code written for one cannot be reused on
    ''' the other without a type change.
    ''' </summary>
    Friend WithEvents CmbDeclaranteDeficiente As Gizmox.WebGUI.Forms.ComboBox
    ''' <summary>
    ''' TxtNumeroTitulares and the two text boxes after it expose their Text as a String. Any code
    ''' that treats these values as counts must convert them, and must decide what to do with empty
    ''' or non-numeric text.
    ''' </summary>
    Friend WithEvents TxtNumeroTitulares As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtNumeroDependentes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtNumeroDependentesDeficientes As Gizmox.WebGUI.Forms.TextBox
    ''' <summary>
    ''' TextBox3 is the last plain Gizmox TextBox before TxtTaxaIRS, which has the TextBoxComVirgula
    ''' type.
    ''' </summary>
    Friend WithEvents TextBox3 As Gizmox.WebGUI.Forms.TextBox
    ''' <summary>
    ''' This field is declared as TextBoxComVirgula, not as a Gizmox TextBox. Only a
    ''' TextBoxComVirgula can be assigned to it. Members of that type are reachable through it only
    ''' while the declaration stays. The same holds for txtCGA, txtSS, txtRendimento,
    ''' txtRendimento_Escalao, txtValorSubRefMT and txtVencBasePT.
    ''' </summary>
    Friend WithEvents TxtTaxaIRS As TextBoxComVirgula
    ''' <summary>
    ''' From here to Label22, apart from the Gizmox grid columns, the fields are declared with
    ''' System.Windows.Forms types. A Gizmox.WebGUI.Forms control cannot be assigned to them unless
    ''' the declared type changes too.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label1 is declared WithEvents. That changes nothing at run time unless some Handles clause
    ''' names one of the label's events.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' DataGridView2 is a System.Windows.Forms grid, and DataGridViewTextBoxColumn6 to 8 after it
    ''' are System.Windows.Forms columns too, so the columns match this grid's library.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' GroupBox2 is a System.Windows.Forms group box. GroupBox1 above and GBSFN below are Gizmox
    ''' group boxes, so the same name pattern does not mean the same control type.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' These five columns are Gizmox types, while the columns that follow are System.Windows.Forms
    ''' types. A column is assignable only to a field of its own library.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' DataGridViewCheckBoxColumn1 is the only check box column among the five Gizmox columns; the
    ''' other four are text box columns.
    ''' </summary>
    Friend WithEvents DataGridViewCheckBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' DataGridViewCheckBoxColumn2 holds the same position in the System.Windows.Forms run that
    ''' DataGridViewCheckBoxColumn1 holds in the Gizmox run. Both runs have the same shape: one text
    ''' column, one check box column, then three text columns (2, check 1, 3, 4, 5 against 9, check
    ''' 2, 10, 11, 12).
    ''' </summary>
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox1 and CheckBox2 are System.Windows.Forms check boxes, not Gizmox ones. A handler
    ''' with Gizmox event argument types will not match their events.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' DataGridView3 is followed by seven System.Windows.Forms columns. Columns 17, 18 and 19 are
    ''' text, check box columns 3 and 4 come next, and columns 20 and 21 are text again: five text
    ''' and two check box columns.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' GroupBox8 and the text boxes and labels after it are System.Windows.Forms types, so only a
    ''' System.Windows.Forms control of the matching class can be assigned to each of these fields.
    ''' </summary>
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    ''' <summary>
    ''' DataGridView4 is followed by six System.Windows.Forms text box columns, numbered 22 to 27,
    ''' and no check box column.
    ''' </summary>
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' GroupBox9 is the last System.Windows.Forms container field before the run switches back to
    ''' Gizmox at GBSFN.
    ''' </summary>
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on the fields are Gizmox.WebGUI.Forms types again.
    ''' </summary>
    Friend WithEvents GBSFN As Gizmox.WebGUI.Forms.GroupBox
    ''' <summary>
    ''' chkSFNDuodecimos is a Gizmox CheckBox declared WithEvents, so a method can subscribe to its
    ''' events with a Handles clause instead of AddHandler.
    ''' </summary>
    Friend WithEvents chkSFNDuodecimos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblPerct1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblPerct2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblEx As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblEx1 As Gizmox.WebGUI.Forms.Label
    ''' <summary>
    ''' LLLog is the only LinkLabel among these fields, so it is also the only one that offers
    ''' link-click events.
    ''' </summary>
    Friend WithEvents LLLog As Gizmox.WebGUI.Forms.LinkLabel
    ''' <summary>
    ''' pnlSFNemSTD is a Gizmox Panel like Panel1. chkNatalSTD and chkFeriasSTD follow it as Gizmox
    ''' check boxes.
    ''' </summary>
    Friend WithEvents pnlSFNemSTD As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents chkNatalSTD As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkFeriasSTD As Gizmox.WebGUI.Forms.CheckBox
    ''' <summary>
    ''' chkIRSArt12A, chkIRSCreditoHabit and chkIRSJovem are each separate Gizmox CheckBox fields,
    ''' so each has its own checked state.
    ''' </summary>
    Friend WithEvents chkIRSArt12A As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkIRSCreditoHabit As Gizmox.WebGUI.Forms.CheckBox
    ''' <summary>
    ''' cmbReducaoIRSJovem, cmbAdicionalParcelaAbat and cmbConjugueDef are Gizmox ComboBoxes. Until
    ''' the designer code assigns them they hold Nothing, like every other control field here.
    ''' </summary>
    Friend WithEvents cmbReducaoIRSJovem As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents chkIRSJovem As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbAdicionalParcelaAbat As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbConjugueDef As Gizmox.WebGUI.Forms.ComboBox
    ''' <summary>
    ''' GBTipoVencimentoMultimoeda is a Gizmox GroupBox. cmbTipoVencimento, lblVencPT and
    ''' txtVencBasePT follow it in the declarations.
    ''' </summary>
    Friend WithEvents GBTipoVencimentoMultimoeda As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents cmbTipoVencimento As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblVencPT As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtVencBasePT As TextBoxComVirgula
    Friend WithEvents lblValorFixoSubRef As Gizmox.WebGUI.Forms.Label
    ''' <summary>
    ''' txtGrauIncapacidade is a plain Gizmox TextBox, not a TextBoxComVirgula, so members added by
    ''' TextBoxComVirgula cannot be reached through it.
    ''' </summary>
    Friend WithEvents txtGrauIncapacidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblGrauIncapacidade As Gizmox.WebGUI.Forms.Label
    ''' <summary>
    ''' cmbOrigemIRS is the last control field. The private fields after it are plain data, and none
    ''' of them is declared WithEvents.
    ''' </summary>
    Friend WithEvents cmbOrigemIRS As Gizmox.WebGUI.Forms.ComboBox

    ''' <summary>
    ''' Integer fields start at 0 and _Nome starts as Nothing. Reading them before they are set
    ''' gives those values, not an error.
    ''' </summary>
    Private _IdFuncionario As Integer
    ''' <summary>
    ''' The reference fields from here to _dadosBancarios hold Nothing until assigned. Calling a
    ''' member through one of them before that throws NullReferenceException.
    ''' </summary>
    Private dtoDiasSubRef As DTOPessoalDiasSemanaSubRef
    ''' <summary>
    ''' _dadosSubsidioFamiliar is Private, unlike the Friend control fields. Only code inside
    ''' TabFiscal, in any of its partial parts, can read or replace it.
    ''' </summary>
    Private _dadosSubsidioFamiliar As DTOPessoalSubsidioFamiliar
    ''' <summary>
    ''' DTODadosFuncFiscaisBancarios is written without a namespace, so it must resolve through the
    ''' Imports at the top of this file or through the enclosing namespace. If that resolution goes
    ''' away, this declaration stops compiling.
    ''' </summary>
    Private _dadosBancarios As DTODadosFuncFiscaisBancarios
End Class
