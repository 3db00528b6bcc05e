Imports InovarDal.DALPESSOAL
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctrAtualizaDados_Transf
    Inherits UserControlWithAnoLectivo

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any method of this partial class attach to the control's events with
    ''' a Handles clause, and every designer field here follows that pattern, so renaming a field
    ''' means renaming it in any Handles clause that names it too.
    ''' </summary>
    Friend WithEvents dgtTipoEstagio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesignacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtClassificacaoEstagio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtConclusao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataDRJO As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEntidade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtPk_EstagioProfissional As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtPk_TipoEstagio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GBAvalDesempenho As Gizmox.WebGUI.Forms.GroupBox
    ''' <summary>
    ''' The three acceptance check boxes, chkAceitarAvalDesempenho, chkAceitarAulasObservadas and
    ''' chkAceitarDocumentos, are each declared beside a group box and a DataGridView field
    ''' (DGAvaliacao, DGAulas, DGDocumentos).
    ''' </summary>
    Friend WithEvents chkAceitarAvalDesempenho As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DGAvaliacao As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtAnoLetAvaliacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAvaliacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataAvaliacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAvalMobiliza As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkAceitarAulasObservadas As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents GBAulasObservadas As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents DGAulas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDataAula As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIndiceAula As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' dgtCkDispensadoAula is the only DataGridViewCheckBoxColumn among these fields, so its cells
    ''' hold a check state rather than text, unlike every other grid column declared here.
    ''' </summary>
    Friend WithEvents dgtCkDispensadoAula As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtMobilizaAula As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtObservacoesAula As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox9 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtArt74 As Gizmox.WebGUI.Forms.TextBox
    ''' <summary>
    ''' CmbTS_Beneficia, CmbTS_Modulo and CmbTS_Formacao are the three ComboBox fields of the
    ''' control, each limiting input to the items it is given rather than free text.
    ''' </summary>
    Friend WithEvents CmbTS_Beneficia As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents GroupBox6 As Gizmox.WebGUI.Forms.GroupBox
    ''' <summary>
    ''' txtDataB18002577F is the only MaskedTextBox declared here, so its input is shaped by
    ''' whatever mask the control is given, while the other text fields accept free text.
    ''' </summary>
    Friend WithEvents txtDataB18002577F As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lbDataB18002577F As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents CmbTS_Modulo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbTS_Formacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents GroupBox7 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtTrans As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTS_DiasRemanescentes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTS_ListaProgressao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTS_Descongel As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox8 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents txtP1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtP2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GBAnexos As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents chkAceitarDocumentos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DGDocumentos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDoc_Data As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDoc_Entidade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDoc_Assunto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' RaiseEvent on this with no handler attached does nothing, so raising it needs no check for
    ''' subscribers.
    ''' </summary>
    Public Event GravouDados As ctrAtualizacaoDados.GravouDadosEventHandler

    ''' <summary>
    ''' These DTOs start as Nothing, just like _Pes below. Anything that reads their members has to
    ''' run after they are filled.
    ''' </summary>
    Dim _dtoImportacao As InovarServices.DALDTOs.DTOListaPessoalImportacaoInovar
    ''' <summary>
    ''' _dtoAtual is typed DTOLeFuncionario while _dtoImportacao is DTOListaPessoalImportacaoInovar,
    ''' so each field only takes a value of its own DTO type and the two cannot be swapped.
    ''' </summary>
    Dim _dtoAtual As InovarServices.DALDTOs.DTOLeFuncionario
    ''' <summary>
    ''' _Pes is written with its full namespace although InovarDal.DALPESSOAL is imported at the
    ''' top; if InovarServices.Pessoal, also imported, held a type named Pessoal, the short name
    ''' would be ambiguous, and the full name avoids that.
    ''' </summary>
    Dim _Pes As InovarDal.DALPESSOAL.Pessoal



End Class
