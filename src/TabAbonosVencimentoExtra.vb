#Region "Imports"

Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarMais.Core.Ext
#End Region

''' <summary>
''' A user control that shows one salary record: the employee's pay data, the non-zero allowances
''' and deductions in two grids, the totals and the observations. PopulateForm is the entry point.
''' It stores the DTO in Venc, clears every control, fills them from Venc and then makes the
''' editable parts read-only for users without full access. Venc must be assigned before
''' PreencheVencimento runs, because that method reads it through a With block. Grupo and
''' NomeDescritivo serve IConfigureAccess and are also the keys DefineAcesso matches against the
''' user's access profiles.
''' </summary>
Public Class TabAbonosVencimentoExtra
    Inherits UserControlBase
    Implements IConfigureAccess

#Region "Campos"

    ''' <summary>
    ''' Holds the record being shown. It stays Nothing until PopulateForm assigns it, so
    ''' PreencheVencimento cannot run before that.
    ''' </summary>
    Dim Venc As InovarServices.DALDTOs.DTOVencimento = Nothing

#End Region

#Region "Construtor"

    Public Sub New()

        ' Este método é requerido para o Webgui Form Designer.
        InitializeComponent()

        ' Adicionar qualquer inicialização após a chamada de InitializeComponent().

    End Sub

#End Region

#Region "Interface de Acesso"

    ''' <summary>
    ''' Matched against DescMenuPai in DefineAcesso.
    ''' </summary>
    ReadOnly Property Grupo() As String Implements IConfigureAccess.Grupo
        Get
            Return "Pessoal"
        End Get
    End Property

    ''' <summary>
    ''' Matched against DescSubMenu in DefineAcesso.
    ''' </summary>
    ReadOnly Property NomeDescritivo() As String Implements IConfigureAccess.NomeDescritivo
        Get
            Return "Abonos"
        End Get
    End Property

#End Region

#Region "Metodos"

#Region "Privados"

    Public Sub PopulateForm(ByVal DtoVenc As InovarServices.DALDTOs.DTOVencimento)

        Me.Cursor = Cursors.WaitCursor

        ' This must come before PreencheVencimento, which reads every value from this field.
        Venc = DtoVenc

        LimpaRegistos()

        PreencheVencimento()

        DefineAcesso()

        ' Only the single-currency total panel is shown here. The Euro and MT total boxes are
        ' cleared but never filled.
        pnlTotalReceber.Visible = True
        pnlTotalReceberMultiMoeda.Visible = False

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Resets every text box and both grids so that no values from a previously shown record
    ''' remain.
    ''' </summary>
    Private Sub LimpaRegistos()
        txtVinculo.Text = ""
        txtIndice.Text = ""
        txtActividade.Text = ""
        txtVencimentoBase.Text = ""
        txtHorario.Text = ""
        txtHorarioCompleto.Text = ""
        txtVencimento.Text = ""
        DGAbonos.Clear()
        DGDescontos.Clear()
        txtValorTotal_Abonos.Text = ""
        txtValorTotal_Descontos.Text = ""
        txtTotalReceber.Text = ""
        txtObservacoes.Text = ""
        txtTotalReceberEuro.Text = ""
        txtTotalReceberMT.Text = ""
    End Sub

    Private Sub PreencheVencimento()


        Me.Cursor = Cursors.WaitCursor

        LimpaRegistos()

        With Venc

            txtVinculo.Text = .Vencimentos_DadosFunc.Nome_Vinculo

            txtIndice.Text = .Vencimentos_DadosFunc.Indice_Vencimento
            txtActividade.Text = .Vencimentos_DadosFunc.Actividade_Vencimentos

            txtVencimentoBase.Text = .Vencimentos_DadosFunc.Vencimentos_Base

            txtHorario.Text = .Vencimentos_DadosFunc.Horario_Semanal
            txtHorarioCompleto.Text = .Vencimentos_DadosFunc.Horario_Completo

            txtVencimento.Text = .Vencimentos_DadosFunc.Vencimento_Horario

            txtValorTotal_Abonos.Text = .Vencimentos_DadosFunc.Total_Abonos
            txtValorTotal_Descontos.Text = .Vencimentos_DadosFunc.Total_Descontos
            txtTotalReceber.Text = .Vencimentos_DadosFunc.Total_Receber

            txtObservacoes.Text = .Vencimentos_DadosFunc.Observacoes_Vencimento

            For Each Abo As InovarServices.DALDTOs.DTOVencimentoAbono In .Vencimentos_Abonos
                ' Allowances whose value is zero are skipped, so the grid lists only the amounts
                ' that apply.
                If Abo.Valor_Abono <> 0 Then
                    DGAbonos.Rows.Add(Abo.Classificacao_Economica, Abo.Nome_Abono, Abo.Valor_Abono, " ")
                End If
            Next

            For Each Desc As InovarServices.DALDTOs.DTOVencimentoDesconto In .Vencimentos_Descontos
                If Desc.Valor_Desconto <> 0 Then
                    Dim Abr As String = Desc.Abreviatura_Desconto
                    ' Trim means a blank or whitespace-only observation is ignored. Otherwise it
                    ' is appended after a space, so an abbreviation "A" with observation "B" shows
                    ' as "A B".
                    If Trim(Desc._ObservacoesVencDesconto) <> "" Then
                        Abr += " " + Desc._ObservacoesVencDesconto
                    End If
                    DGDescontos.Rows.Add(Abr, Desc.Valor_Desconto, " ")
                    ' The cell shows only the abbreviation, so the deduction's full name is placed
                    ' in the tooltip of the row just added.
                    DGDescontos.LastRow.Cells(0).ToolTipText = Desc.Nome_Desconto
                End If
            Next

        End With
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub DefineAcesso()

        ' The restriction applies only to users who are neither of the program type nor portal
        ' users. They lose editing unless a profile entry with menu "Pessoal", submenu "Abonos"
        ' and AcessoTotal exists.
        If Not UserHelper.TipoUtilizadorProgramaInovar Then
            If Not UserHelper.PortalMunicipio Then
                If Not UserHelper.LPerfis_Acesso_.Exists(Function(x) x.DescMenuPai = Me.Grupo AndAlso x.DescSubMenu = Me.NomeDescritivo AndAlso x.AcessoTotal) Then
                    txtObservacoes.ReadOnly = True
                    DGAbonos.ReadOnly = True
                    DGDescontos.ReadOnly = True
                End If
            End If
        End If
    End Sub

#End Region

#End Region

End Class
