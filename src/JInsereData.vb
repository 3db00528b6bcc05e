''' <summary>
''' Edits a single date on a staff pay-grade record. The caller sets _ValorData and Escaloes, then
''' calls Populateform to show the date. On OK the text is validated, and a new DTO is built that
''' copies every field of Escaloes with that date in place. The form raises DataGuardada with that
''' DTO and then closes. Escaloes must be set before OK, because its fields are read without a
''' check. Clicking Panel1 closes the form without raising the event.
''' </summary>
Public Class JInsereData
    Inherits InovarMais.Core.Web.FormBase
#Region "Variaveis"
    Public _ValorData As String
    Public _TextoMensagem As String

    Public Event DataGuardada(ByVal Escalao As InovarServices.DALDTOs.DTOEscaloesPessoal)
    Private _Escaloes As InovarServices.DALDTOs.DTOEscaloesPessoal
#End Region

#Region "Propriedades"
    Public Property Escaloes As InovarServices.DALDTOs.DTOEscaloesPessoal
        Get
            Return _Escaloes
        End Get
        Set(value As InovarServices.DALDTOs.DTOEscaloesPessoal)
            _Escaloes = value
        End Set
    End Property
#End Region

#Region "Metodos"
    Public Sub Populateform()
        txtData.Text = _ValorData

        txtData.Focus()

    End Sub

#End Region


#Region "Eventos"

    Private Sub Panel1_Click(sender As Object, e As EventArgs) Handles Panel1.Click
        Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click

        'Data Qualquer
        If txtData.Text = "  -  -" Or txtData.Text = "  -  -    " Then
            _ValorData = ""

        Else
            'data normal
            If Utils.ValidaDatasCaixas(_TextoMensagem, txtData, True) = False Then
                txtData.Focus()
                Return
            End If
            _ValorData = txtData.Text
        End If

        ' The edited date is the seventh argument, between Vencimento and DataMudanca. This method
        ' leaves Escaloes itself unchanged.
        Dim Escalao As InovarServices.DALDTOs.DTOEscaloesPessoal = New InovarServices.DALDTOs.DTOEscaloesPessoal _
            (Escaloes.PK_PessoalEscalao, _
             Escaloes.FK_Escalao, _
             Escaloes.Escalao, _
             Escaloes.Anos, _
             Escaloes.Indice, _
             Escaloes.Vencimento, _
             _ValorData, _
             Escaloes.DataMudanca, _
             Escaloes.Posicao_Remuneratoria)


        RaiseEvent DataGuardada(Escalao)


        Me.Close()




    End Sub

#End Region

End Class
