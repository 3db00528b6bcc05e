' Lets the user pick one desconto to add to a vencimento. PopulateForm asks UtilVencimentosService
' for every desconto for UserHelper.EscolaMultiMoeda and sorts them by Nome_Desconto. It lists in
' LboxDescontos those not already in ListaDescontosEmUso, with extra exclusions by Tipo_Desconto.
' A double-click loads the chosen Desconto, builds a DTOVencimentoDesconto tied to FKVencimento,
' closes and disposes the form, and raises AdicionouDesconto with it. ListaDescontosEmUso must be
' set before PopulateForm, which reads it without a null check.
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal

Public Class JListaDescontos
    Inherits InovarMais.Core.Web.FormBase

#Region "EVENTOS"

    Event AdicionouDesconto(ByVal DTOVencDesc As InovarServices.DALDTOs.DTOVencimentoDesconto)

#End Region 'EVENTOS

#Region "VARIÁVEIS PRIVADAS"

    ''' <summary>
    ''' Created with the form and used only by PopulateForm to fetch the full desconto list.
    ''' </summary>
    Private ServicoUtilVenc As New UtilVencimentosService

#End Region 'VARIÁVEIS PRIVADAS

#Region " PROPRIEDADES "

    Private _FKVencimento As Integer
    <System.ComponentModel.Browsable(False)>
    Public Property FKVencimento() As Integer
        Get
            Return _FKVencimento
        End Get
        Set(ByVal value As Integer)
            _FKVencimento = value
        End Set
    End Property

    ''' <summary>
    ''' Holds FK_Desconto values already in use. It is also checked for the IDs 23 and 1, which
    ''' block types 3 and 33.
    ''' </summary>
    Private _ListaDescontosEmUso As List(Of Integer)
    <System.ComponentModel.Browsable(False)>
    Public Property ListaDescontosEmUso() As List(Of Integer)
        Get
            Return _ListaDescontosEmUso
        End Get
        Set(ByVal value As List(Of Integer))
            _ListaDescontosEmUso = value
        End Set
    End Property

#End Region 'PROPRIEDADES

#Region " MÉTODOS "

    ' Preenche o form
    Public Sub PopulateForm()


        Me.Cursor = Cursors.WaitCursor

        ' 1)
        Dim DT As New DataTable

        ' Declarar Colunas
        DT.Columns.Add("ID", GetType(System.Int32))
        DT.Columns.Add("Valor", GetType(System.String))
        DT.AcceptChanges()

        ' Lista Todos os Descontos
        Dim ListaDTOVD As List(Of InovarServices.DALDTOs.DTOVencimentoDesconto) = _
                            ServicoUtilVenc.DaListaTodosDescontos(UserHelper.EscolaMultiMoeda)

        ' 2) Carregar Lista de Descontos
        For Each DTOVD As InovarServices.DALDTOs.DTOVencimentoDesconto In ListaDTOVD.OrderBy(Function(x) x.Nome_Desconto)

            ' Type 55 is dropped before any other test, so it never appears even when its ID is
            ' not in ListaDescontosEmUso.
            If DTOVD.Tipo_Desconto = 55 Then Continue For

            ' S/ ESTAR NA LISTA DE DESCONTOS EM USO AGREGADOS P/ CÁLCULO
            If Me.ListaDescontosEmUso.Contains(DTOVD.FK_Desconto) = False Then

                ' An entry reaches here only if its own FK_Desconto is not in use; the cases below
                ' add conditions on other in-use IDs.
                Select Case DTOVD.Tipo_Desconto

                    Case 3

                        ' Type 3 depends on ID 23. With ListaDescontosEmUso = {23}, every type 3
                        ' desconto is skipped; with {5}, it is listed.
                        If Me.ListaDescontosEmUso.Contains(23) = True Then Continue For
                        DT.Rows.Add(DTOVD.FK_Desconto, DTOVD.Abreviatura_Desconto + " » " + DTOVD.Nome_Desconto)

                    Case 33

                        ' Same rule for type 33, keyed on ID 1 being in use.
                        If Me.ListaDescontosEmUso.Contains(1) = True Then Continue For
                        DT.Rows.Add(DTOVD.FK_Desconto, DTOVD.Abreviatura_Desconto + " » " + DTOVD.Nome_Desconto)

                    Case Else

                        ' Every other type is listed as soon as its own ID is not in use.
                        DT.Rows.Add(DTOVD.FK_Desconto, DTOVD.Abreviatura_Desconto + " » " + DTOVD.Nome_Desconto)

                End Select

            End If


        Next

        ' 3)
        DT.AcceptChanges()

        ' ID holds FK_Desconto, which the double-click handler reads back as SelectedValue.
        Me.LboxDescontos.DataSource = DT.DefaultView
        Me.LboxDescontos.DisplayMember = "Valor"
        Me.LboxDescontos.ValueMember = "ID"

        Me.Cursor = Cursors.Default

    End Sub

#End Region ' MÉTODOS

#Region "EVENTOS DO CONTROLO"

    Private Sub LboxDescontos_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles LboxDescontos.DoubleClick

        If Me.LboxDescontos.SelectedItem IsNot Nothing Then

            ' The selected FK_Desconto is used both to load DALPESSOAL.Desconto and as the DTO's
            ' third argument.
            Dim ID As Integer = Me.LboxDescontos.SelectedValue

            ' 1)
            Dim DescP As New DALPESSOAL.Desconto(ID)

            ' 2)
            Dim DTOVDesc As New InovarServices.DALDTOs.DTOVencimentoDesconto(0, Me.FKVencimento, ID, DescP.DescontoX, DescP.Descricao, DescP.TipoDesconto, _
                                                                       0, 0, 0, 0, Nothing, Nothing, _
                                                                       Nothing, Nothing, Nothing, _
                                                                       0, "", 0, 0, 0, 0, 0, 0, 0)

            ' 3)
            Me.Close()
            ' The DTO is built before closing and disposing, so the event still carries complete
            ' data after the form is gone.
            Me.Dispose()

            ' 4)
            RaiseEvent AdicionouDesconto(DTOVDesc)

        End If

    End Sub

#End Region ' EVENTOS DO CONTROLO

End Class
