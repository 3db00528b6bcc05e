' Lets the user pick one abono to add to a vencimento. The caller sets FKVencimento, DTOVencAbonos
' and ListaAbonosEmUso, then calls PopulateForm, which fills LboxAbonos from DTOVencAbonos sorted
' by Nome_Abono. A double-click loads the chosen TabelaRubrica, builds a new DTOVencimentoAbono
' for FKVencimento, closes and disposes the form, and passes the DTO out through AdicionouAbono.
' Both lists must be set before PopulateForm, which reads them without a null check.
Imports Gizmox.WebGUI.Forms
Imports InovarDal

Public Class JListaAbonos
    Inherits InovarMais.Core.Web.FormBase

#Region "EVENTOS"

    ''' <summary>
    ''' Raised only after the form has been closed and disposed, so handlers receive the DTO once
    ''' the form is gone.
    ''' </summary>
    Event AdicionouAbono(ByVal DTOVencAb As InovarServices.DALDTOs.DTOVencimentoAbono)

#End Region 'EVENTOS

#Region " PROPRIEDADES "

    ''' <summary>
    ''' Copied into each DTO built on double-click, so it must be set before the user picks an
    ''' entry.
    ''' </summary>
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

    Private _DTOVencAbonos As List(Of InovarServices.DALDTOs.DTOVencimentoAbono)
    <System.ComponentModel.Browsable(False)>
    Public Property DTOVencAbonos() As List(Of InovarServices.DALDTOs.DTOVencimentoAbono)
        Get
            Return _DTOVencAbonos
        End Get
        Set(ByVal value As List(Of InovarServices.DALDTOs.DTOVencimentoAbono))
            _DTOVencAbonos = value
        End Set
    End Property

    ''' <summary>
    ''' Holds FK_Abono values to hide; for example, containing 7 removes the entry whose FK_Abono is
    ''' 7.
    ''' </summary>
    Private _ListaAbonosEmUso As List(Of Integer)
    <System.ComponentModel.Browsable(False)>
    Public Property ListaAbonosEmUso() As List(Of Integer)
        Get
            Return _ListaAbonosEmUso
        End Get
        Set(ByVal value As List(Of Integer))
            _ListaAbonosEmUso = value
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

        ' 2) Carregar Lista de Abonos
        For Each DTOVA As InovarServices.DALDTOs.DTOVencimentoAbono In Me.DTOVencAbonos.OrderBy(Function(x) x.Nome_Abono)

            ' S/ ESTAR NA LISTA DE ABONOS EM USO
            If DTOVA.Valor_Abono = 0 And ListaAbonosEmUso.Contains(DTOVA.FK_Abono) = False Then
                ' Both conditions must hold. An entry with Valor_Abono 0 and FK_Abono 12 is listed
                ' unless 12 is in ListaAbonosEmUso, and any nonzero Valor_Abono hides it. And
                ' evaluates both sides, so ListaAbonosEmUso is queried for every entry.
                DT.Rows.Add(DTOVA.FK_Abono, DTOVA.Classificacao_Economica + " » " + DTOVA.Nome_Abono)
            End If

        Next

        ' 3)
        DT.AcceptChanges()

        ' The ID column becomes SelectedValue, which the double-click handler uses as the
        ' TabelaRubrica key.
        Me.LboxAbonos.DataSource = DT.DefaultView
        Me.LboxAbonos.DisplayMember = "Valor"
        Me.LboxAbonos.ValueMember = "ID"

        Me.Cursor = Cursors.Default

    End Sub

#End Region ' MÉTODOS

#Region "EVENTOS DO CONTROLO"

    Private Sub LboxAbonos_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles LboxAbonos.DoubleClick

        If Me.LboxAbonos.SelectedItem IsNot Nothing Then

            ' SelectedValue is the row's ID, the FK_Abono of the chosen entry.
            Dim ID As Integer = Me.LboxAbonos.SelectedValue

            ' 1)
            Dim TRub As New DALPESSOAL.TabelaRubrica(ID)

            ' 2)
            Dim DTOVA As New InovarServices.DALDTOs.DTOVencimentoAbono(0, Me.FKVencimento, TRub.Pk_TabelaRubrica, TRub.ClassificacaoEconomica, TRub.Designacao, _
                                                                       TRub.CodigoInterno, TRub.TipoAbono, TRub.Retroactivo, 0, 0, 0)

            ' 3)
            Me.Close()
            ' The DTO is fully built before the form is closed and disposed, so raising the event
            ' afterwards still passes complete data.
            Me.Dispose()

            ' 4)
            RaiseEvent AdicionouAbono(DTOVA)

        End If

    End Sub

#End Region ' EVENTOS DO CONTROLO

End Class
