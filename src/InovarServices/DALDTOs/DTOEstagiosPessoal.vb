Namespace Global.InovarServices.DALDTOs

    ''' <summary>A professional traineeship of a staff member (table PessoalEstagio).</summary>
    Public Class DTOEstagiosPessoal
        ''' <summary>
        ''' The strings default to "", and the date Data_DR is kept as text.
        ''' </summary>
        Public Property PK_PessoalEstagio As Integer
        Public Property FK_TipoEstagio As Integer
        Public Property TipoEstagio As String = ""
        Public Property Designacao As String = ""
        Public Property Classificacao As String = ""
        Public Property Conclusao As String = ""
        Public Property Data_DR As String = ""
        Public Property Entidade As String = ""

        ''' <summary>
        ''' This leaves the keys at 0 and the strings empty.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The order of JHabilitacaoProfissional.</summary>
        Public Sub New(PK_PessoalEstagio As Integer, FK_TipoEstagio As Integer, TipoEstagio As String, Designacao As String, Classificacao As String, Conclusao As String, Data_DR As String, Entidade As String)
            ' Me. is needed because each parameter has the same name as its property, and VB would
            ' otherwise treat each name as the parameter.
            Me.PK_PessoalEstagio = PK_PessoalEstagio : Me.FK_TipoEstagio = FK_TipoEstagio : Me.TipoEstagio = TipoEstagio : Me.Designacao = Designacao : Me.Classificacao = Classificacao : Me.Conclusao = Conclusao : Me.Data_DR = Data_DR : Me.Entidade = Entidade
        End Sub
    End Class

End Namespace
