' Maintains the list of insurers or unions as deduction records, chosen by the public TipoDesconto
' field. PopulateForm loads the type combo, the titles and the grid, and each grid row carries its
' DTODescontos in Tag. Double-clicking a row or pressing add fills the edit panel
' PASeguroSindicato and sets IDDesconto, which cmdGravar_Click then passes to DescontosService
' when saving, before reloading the grid. Deleting asks for confirmation and removes the current
' row's record in ApagaSindicatoSeguro. TipoDesconto must be set before PopulateForm is called,
' and GravouDados becomes True after any save or delete.
Imports Gizmox.WebGUI.Forms
Public Class JSegurosSindicatos
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Selects the family handled: 1 gives the insurer titles, tooltips and category text, and any
    ''' other value gives the union ones. It is also passed to the list query, the duplicate check
    ''' and the saved record.
    ''' </summary>
    Public TipoDesconto As Integer
    ''' <summary>
    ''' Set to True after a save or a delete and never reset here, so it reports whether anything
    ''' changed during the form's life.
    ''' </summary>
    Public GravouDados As Boolean = False

    Private DSSegurosSindicatos As New DataSet
    ''' <summary>
    ''' True while PopulateForm runs; the postal-code Enter handlers do nothing while it is set.
    ''' </summary>
    Private Inicio As Boolean = True
    ''' <summary>
    ''' Key of the record being edited. The add and delete buttons set it to 0, and a double-click
    ''' replaces it with the row's key.
    ''' </summary>
    Private IDDesconto As Integer = 0

    Private ServicoComboBox As New InovarServices.GLOBAL_.ComboBoxService
    Private ServicoUtil As New InovarServices.GLOBAL_.UtilService
    Private ServicoDescontos As New InovarServices.Pessoal.DescontosService

    Private Sub CarregaComboTipo()

        cmbTipo.DataSource = InovarServices.Pessoal.DescontosService.GetTiposDesconto("ID", "Valor").DefaultView
        cmbTipo.DisplayMember = "Valor"
        cmbTipo.ValueMember = "ID"
        cmbTipo.SelectedItem = -1

    End Sub


    ''' <summary>
    ''' Rebuilds the grid from DaListaDescontos for the current TipoDesconto, clearing it first so
    ''' that repeated calls after a save or delete do not duplicate rows.
    ''' </summary>
    Private Sub CarregaTabela()

        Dim ListaSeguroSindicato As List(Of InovarServices.DALDTOs.DTODescontos)

        ' Pesquisa Tabela
        ListaSeguroSindicato = ServicoComboBox.DaListaDescontos(TipoDesconto, True, UserHelper.EscolaMultiMoeda, UserHelper.EscolaPortuguesaAngola)

        ' Limpa Tabela
        DGSegurosSindicatos.Clear()

        ' Carrega Tabela
        For Each oDesconto In ListaSeguroSindicato

            DGSegurosSindicatos.Rows.Add(oDesconto.PK_Desconto, oDesconto.Abreviatura, oDesconto.Desconto, oDesconto.Morada, oDesconto.Morada2, _
                                        oDesconto.FK_CodigoPostal, oDesconto.NumCF, oDesconto.NumConta, oDesconto.Email)

            ' The whole DTO is kept in the row Tag, and the double-click, delete and confirm
            ' handlers read their data from it rather than from the cells. This is how values with
            ' no column, such as the BIC and the value to deduct, still reach the edit panel.
            DGSegurosSindicatos.LastRow.Tag = oDesconto

        Next

    End Sub

    ''' <summary>
    ''' Must run after TipoDesconto is set; it hides the edit panel, fills the combo, sets texts and
    ''' validators, then loads the grid.
    ''' </summary>
    Sub PopulateForm()

        Me.Cursor = Cursors.WaitCursor

        PASeguroSindicato.Visible = False
        Inicio = True

        ' Carrega Combo Tipo
        CarregaComboTipo()

        If (TipoDesconto = 1) Then
            Me.Text = "INSERIR/EDITAR SEGURADORA"
            ToolTip1.SetToolTip(btnAdicionarSeguroSindicato, "Inserir um novo Seguro")
            ToolTip1.SetToolTip(btnApagarDGSeguroSindicato, "Apagar o Seguro seleccionado")
        Else
            Me.Text = "INSERIR/EDITAR SINDICATO"
            ToolTip1.SetToolTip(btnAdicionarSeguroSindicato, "Inserir um novo Sindicato")
            ToolTip1.SetToolTip(btnApagarDGSeguroSindicato, "Apagar o Sindicato seleccionado")
        End If

        ' Accepts only digits, and an empty box also matches, so the postal-code parts and the tax
        ' number may be left blank.
        txtCP4.Validator = New TextBoxValidation("String(value).match(/^[0-9]*$/)", "Valor inválido")
        txtCP3.Validator = New TextBoxValidation("String(value).match(/^[0-9]*$/)", "Valor inválido")
        txtNIF.Validator = New TextBoxValidation("String(value).match(/^[0-9]*$/)", "Valor inválido")
        txtValor.Validator = Utils.PositiveAndNegativeDecimal_V2()

        CarregaTabela()


        Inicio = False

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnAdicionarSeguroSindicato_Click(sender As Object, e As EventArgs) Handles btnAdicionarSeguroSindicato.Click

        txtAbreviatura.Text = ""
        txtDescricao.Text = ""
        txtMorada1.Text = ""
        txtMorada2.Text = ""
        txtCP4.Text = ""
        txtCP3.Text = ""
        txtCPLocalidade.Text = ""
        txtNIF.Text = ""
        txtNibIban.Text = ""
        txtSwift.Text = ""
        txtEMail.Text = ""
        ' With no selection, cmdGravar_Click falls back to the percentage type unless the user
        ' picks one.
        cmbTipo.SelectedItem = Nothing
        txtValor.Text = "0"
        PASeguroSindicato.Visible = True

        ' 0 is what the duplicate check and the saved DTO receive for a record started here.
        IDDesconto = 0

    End Sub

    Private Sub DGSegurosSindicatos_CellDoubleClick(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGSegurosSindicatos.CellDoubleClick

        Dim oDescontos As InovarServices.DALDTOs.DTODescontos
        Dim oCP4 As InovarServices.DALDTOs.DTOCodigoPostal

        ' Hidden first, so that when no row is current the panel stays closed instead of showing
        ' earlier data.
        PASeguroSindicato.Visible = False

        ' EDITAR
        If DGSegurosSindicatos.CurrentRow Is Nothing = False Then

            oDescontos = DGSegurosSindicatos.CurrentRow.Tag
            IDDesconto = oDescontos.PK_Desconto
            txtAbreviatura.Text = oDescontos.Abreviatura
            txtDescricao.Text = oDescontos.Desconto
            txtMorada1.Text = oDescontos.Morada
            txtMorada2.Text = oDescontos.Morada2
            ' The record stores only the postal-code key; this lookup supplies the four- and
            ' three-digit parts and the locality shown in the boxes.
            oCP4 = ServicoUtil.DaDadosCodigoPostal(oDescontos.FK_CodigoPostal)
            txtCP4.Text = oCP4.CP4
            txtCP3.Text = oCP4.CP3
            txtCPLocalidade.Text = oCP4.Localidade
            txtNIF.Text = oDescontos.NumCF
            txtNibIban.Text = oDescontos.NumConta
            txtSwift.Text = oDescontos._BICSwift
            txtEMail.Text = oDescontos.Email
            ' The combo is keyed by ID, so the stored type value selects the matching entry.
            cmbTipo.SelectedValue = oDescontos.Desconta_ValorPerc
            txtValor.Text = CStr(oDescontos.Valor_Descontar)
            PASeguroSindicato.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Enter in the four-digit box looks the code up with the other parts empty. When the list is
    ''' not empty, index 2 fills the three-digit part and index 3 the locality; both are cleared
    ''' first, so an empty result leaves them blank.
    ''' </summary>
    Private Sub txtCP4_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtCP4.EnterKeyDown

        Dim oListaCodigos As New List(Of String)

        If Inicio = False Then

            txtCP3.Text = ""
            txtCPLocalidade.Text = ""

            Me.Cursor = Cursors.WaitCursor

            oListaCodigos = ServicoUtil.ValidaCodigoPostal(txtCP4.Text, "", "")

            If oListaCodigos.Count <> 0 Then

                txtCP3.Text = oListaCodigos(2)
                txtCPLocalidade.Text = oListaCodigos(3)

            End If

            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Same lookup using both parts, refreshing only the locality.
    ''' </summary>
    Private Sub txtCP3_EnterKeyDown(ByVal objSender As Object, ByVal objArgs As Gizmox.WebGUI.Forms.KeyEventArgs) Handles txtCP3.EnterKeyDown

        Dim oListaCodigos As New List(Of String)

        If Inicio = False Then

            txtCPLocalidade.Text = ""

            Me.Cursor = Cursors.WaitCursor

            oListaCodigos = ServicoUtil.ValidaCodigoPostal(txtCP4.Text, txtCP3.Text, "")

            If oListaCodigos.Count <> 0 Then
                txtCPLocalidade.Text = oListaCodigos(3)
            End If

            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Validation collects every message into one box before returning, and the last failing check
    ''' decides which field keeps focus. The duplicate check receives IDDesconto together with the
    ''' abbreviation and TipoDesconto.
    ''' </summary>
    Private Sub cmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click

        Dim oDescontos As InovarServices.DALDTOs.DTODescontos
        Dim IDCodigoPostal As Integer = 0
        ' Default type used when no combo entry is selected.
        Dim strTipoValor As String = InovarServices.Pessoal.DescontosService.TipoDesconto.Percentagem.Id
        Dim Valor As Double = 0
        Dim Campos_REQ_Preenchidos As Boolean = False
        Dim msgAviso As New MyOKMessageBox()

        msgAviso.TituloMensagem = "Validação de Campos"

        ' validacao campos obrigatorios
        If Trim(txtAbreviatura.Text) = "" Then
            msgAviso.ConteudoMensagem &= "Não indicou a Abreviatura." & vbCrLf
            txtAbreviatura.Focus()
            Campos_REQ_Preenchidos = True
        End If

        If Trim(txtDescricao.Text) = "" Then
            msgAviso.ConteudoMensagem &= "Não indicou a Descrição." & vbCrLf
            txtDescricao.Focus()
            Campos_REQ_Preenchidos = True
        End If

        If ServicoDescontos.VerificaJaExisteDesconto(IDDesconto, txtAbreviatura.Text, TipoDesconto) Then
            msgAviso.ConteudoMensagem &= "Já existe esta Abreviatura." & vbCrLf
            txtAbreviatura.Focus()
            Campos_REQ_Preenchidos = True
        End If

        ' Se nao tiver os campos Obrigatorios
        If Campos_REQ_Preenchidos Then
            msgAviso.ShowDialog()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Validar o Codigo Postal
        Dim oListaCodigos As List(Of String) = ServicoUtil.ValidaCodigoPostal(txtCP4.Text, txtCP3.Text, txtCPLocalidade.Text)
        ' An empty lookup result leaves IDCodigoPostal at 0. Otherwise index 0 becomes the key;
        ' for example, a first item "125" saves key 125.
        If oListaCodigos.Count > 0 Then
            IDCodigoPostal = CInt(oListaCodigos(0))
        End If

        ' Verifica o Valor inserido
        If cmbTipo.SelectedItem Is Nothing = False Then
            strTipoValor = CStr(cmbTipo.SelectedValue)
        End If
        ' Non-numeric text leaves Valor at 0. CDbl parses using the current culture's decimal
        ' separator.
        If IsNumeric(txtValor.Text) Then
            Valor = CDbl(txtValor.Text)
        End If


        ' The category text and the number after the NIF follow TipoDesconto: 1 gives "SEGUROS"
        ' and 6, and any other value gives "SINDICATOS" and 7. IDDesconto is passed unchanged.
        oDescontos = New InovarServices.DALDTOs.DTODescontos(IDDesconto, txtAbreviatura.Text, txtDescricao.Text, txtNibIban.Text, _
                   txtMorada1.Text, txtMorada2.Text, IDCodigoPostal, "", TipoDesconto, If(TipoDesconto = 1, "SEGUROS", "SINDICATOS"), txtNIF.Text, _
                   If(TipoDesconto = 1, 6, 7), txtEMail.Text, strTipoValor, Valor, 2, "", "", txtSwift.Text)

        ServicoDescontos.GravaDesconto(oDescontos, UserHelper.LogUtilizadorIP)
        GravouDados = True

        ' Actualizar Grid
        CarregaTabela()

        ' Fecha Janela
        PASeguroSindicato.Visible = False

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Clears IDDesconto and hides the panel before any check, so an open edit is abandoned even
    ''' when nothing is deleted.
    ''' </summary>
    Private Sub btnApagarDGSeguroSindicato_Click(sender As Object, e As EventArgs) Handles btnApagarDGSeguroSindicato.Click

        Dim oDescontos As InovarServices.DALDTOs.DTODescontos

        ' Zerar Varíável
        IDDesconto = 0

        ' Invisivel
        PASeguroSindicato.Visible = False

        If DGSegurosSindicatos.CurrentRow Is Nothing = False Then

            oDescontos = DGSegurosSindicatos.CurrentRow.Tag

            ' A refused record shows a message and returns before any confirmation box is created.
            If ServicoDescontos.VerificaPodeApagarDesconto(oDescontos.PK_Desconto) = False Then
                Utils.MostraMessageBox("Validação", "Não é possível apagar " & If(TipoDesconto = 1, "esta Seguradora", "este Sindicato"))
                txtAbreviatura.Focus()
                Exit Sub
            End If

            Dim _msgpergunta As New MyYesOrNoMessageBox
            If TipoDesconto = 1 Then
                _msgpergunta.TituloMensagem = "Eliminar o seguro seleccionado"
                _msgpergunta.ConteudoMensagem = "Pretende eliminar o seguro seleccionado"
            Else
                _msgpergunta.TituloMensagem = "Eliminar o sindicato seleccionado"
                _msgpergunta.ConteudoMensagem = "Pretende eliminar o sindicato seleccionado"
            End If
            ' Deletion happens only in ApagaSindicatoSeguro, which is wired to this box's Sim
            ' event.
            AddHandler _msgpergunta.BotaoSimClicked, AddressOf ApagaSindicatoSeguro
            _msgpergunta.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Runs on confirmation: it deletes the record held in the grid's current row Tag, reloads the
    ''' grid and sets GravouDados.
    ''' </summary>
    Private Sub ApagaSindicatoSeguro()
        Me.Cursor = Cursors.WaitCursor
        Dim oDescontos As InovarServices.DALDTOs.DTODescontos = DGSegurosSindicatos.CurrentRow.Tag
        ServicoDescontos.ApagaDesconto(oDescontos.PK_Desconto, UserHelper.LogUtilizadorIP)
        CarregaTabela()
        GravouDados = True

        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub

End Class
