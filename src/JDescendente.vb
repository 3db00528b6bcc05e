' Enters or edits one descendant of an employee and hands the result back through an event. The
' caller sets PK_Funcionario, optionally Descendentes and _EditarAntesdeGuardado, then calls
' PopulateForm, which binds the sex combo before copying any values in. Pressing the save button
' checks the name and sex, works out the age from the birth date, builds a new DTO, closes the
' form and raises DescendenteGuardado with it.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Public Class JDescendente
    Inherits FormBase

    Private ServicoUtil As New UtilService
    ''' <summary>
    ''' Stays 0 for a new record. PopulateForm replaces it with the key of the record being edited,
    ''' and save passes it as the DTO key.
    ''' </summary>
    Private _PKPessoalDescendente As Integer = 0
    Public PK_Funcionario As Integer = 0
    ''' <summary>
    ''' Passed unchanged as the Editado argument of DescendenteGuardado.
    ''' </summary>
    Public _EditarAntesdeGuardado As Boolean = False

#Region "Eventos"

    Public Event DescendenteGuardado(Descendente As DTOPessoalDescendentes, Editado As Boolean)

#End Region

#Region "Propriedades"

    Private _Descendentes As DTOPessoalDescendentes
    Public Property Descendentes As DTOPessoalDescendentes
        Get
            Return _Descendentes
        End Get
        Set(value As DTOPessoalDescendentes)
            _Descendentes = value
        End Set
    End Property

#End Region

#Region "Funções"

    Public Sub PopulateForm()
        ''Inicializa Combos
        Me.populateCmbSexoDescendente()

        If Not Me.Descendentes Is Nothing Then
            _PKPessoalDescendente = Descendentes.PK_PessoalDescendentes
            txtDataNascDesc.Text = Descendentes.Data_Nascimento
            TxtNomeDescendente.Text = Descendentes.Nome_Descendente

            ' Any sex value other than "M", including Nothing, selects the F row (ID 2).
            Dim Item As Integer = 2
            If Descendentes.Sexo_Descendente = "M" Then
                Item = 1
            End If
            Me.CmbSexoDescendente.SelectedValue = Item
            chkAbonoFamilia.Checked = Descendentes.Abono_Familia
            chkDeficiente.Checked = Descendentes.Filho_Deficiente
        End If
    End Sub


    Private Sub populateCmbSexoDescendente()
        Dim dtmSexo As New DataTable
        dtmSexo.Columns.Add("ID", GetType(Integer))
        dtmSexo.Columns.Add("Descricao", GetType(String))
        dtmSexo.AcceptChanges()
        ' PopulateForm selects by IDs 1 and 2, and save reads back the descriptions through
        ' GetItemText.
        dtmSexo.Rows.Add(New Object() {1, "M"})
        dtmSexo.Rows.Add(New Object() {2, "F"})

        dtmSexo.AcceptChanges()
        CmbSexoDescendente.DataSource = dtmSexo.Copy.DefaultView
        CmbSexoDescendente.DisplayMember = "Descricao"
        CmbSexoDescendente.ValueMember = "ID"

        ' Leaves no sex selected, so the save check rejects a form where none was picked.
        CmbSexoDescendente.SelectedItem = Nothing
    End Sub

#End Region

#Region "Eventos"
    Private Sub CmdGravar_Click(sender As Object, e As EventArgs) Handles CmdGravar.Click
        Dim val As Boolean = False
        Dim msg As New MyOKMessageBox With {.TituloMensagem = "Validação de Campos"}

        ' Both checks add to one message, so every missing field is reported at once.
        If Trim(TxtNomeDescendente.Text) = "" Then
            msg.ConteudoMensagem &= "Não indicou o Nome do Descendente." & vbCr
            val = True
        End If

        ''sexo 
        If CmbSexoDescendente.SelectedItem Is Nothing Then
            msg.ConteudoMensagem &= "Não indicou o Sexo do Descendente." & vbCr
            val = True
        End If

        If val = True Then
            msg.ShowDialog()
            Exit Sub
        End If

        Dim dataNasc As String = ""
        Dim idade As Integer = 0
        ' The birth date is optional: empty or unparseable text saves an empty date and age 0.
        If IsDate(txtDataNascDesc.Text) Then
            dataNasc = txtDataNascDesc.Text
            idade = ServicoUtil.CalculaIdade(CDate(dataNasc).Date, Date.Now.Date)
        End If

        Dim Descendente As New DTOPessoalDescendentes(_PKPessoalDescendente, PK_Funcionario,
                                                      TxtNomeDescendente.Text,
                                                      CmbSexoDescendente.GetItemText(CmbSexoDescendente.SelectedItem),
                                                      dataNasc,
                                                      idade,
                                                      chkAbonoFamilia.Checked,
                                                      chkDeficiente.Checked)
        Me.Close()
        Me.Dispose()

        ' Raised after Close and Dispose. The handler gets the new DTO, not the Descendentes
        ' object that was loaded.
        RaiseEvent DescendenteGuardado(Descendente, _EditarAntesdeGuardado)
    End Sub

#End Region

End Class
