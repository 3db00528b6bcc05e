''' <summary>One row of a teacher's absence page: a notice, its record, or both (FaltasDocenteLoader).</summary>
Public Class FaltaDocente
    ''' <summary>
    ''' Holds one row of a teacher's absence list, mostly as preformatted strings. The three
    ''' read-only flags derive their answers by comparing TipoAutorizacao and TipoDespacho with
    ''' fixed texts, so they depend on those exact spellings.
    ''' </summary>
    Public Property idFalta As Integer
    Public Property idComunicacaoFalta As Integer
    Public Property idFaltaFuncionario As Integer
    Public Property DataCriacaoComunicacao As String
    Public Property DataComunicacao As String
    Public Property TipoAutorizacao As String
    Public Property DataAutorizacao As String
    Public Property DataFalta As String
    Public Property TipoFalta As String
    Public Property DiaDaSemana As String
    Public Property NumeroTempos As String
    Public Property SegundaFaltaDoDia As Boolean
    Public Property MotivoFaltaCD As String
    Public Property ObservacoesAutorizacao As String
    Public Property ObservacoesDespacho As String
    Public Property TipoDespacho As String
    Public Property RectificarRegistoFalta As Boolean
    Public Property DataDespacho As String
    Public Property Descontou_Vencimento As String
    Public Property _AbreviaturaClassifFalta As String
    Public Property _DescricaoClassifFalta As String
    Public Property _TemJustifFalta As Boolean

    ''' <summary>The executive authorised the notice.</summary>
    Public ReadOnly Property Autoriza As Boolean
        Get
            ' Any other text, an empty string or Nothing gives False.
            Return TipoAutorizacao = "Sim"
        End Get
    End Property

    Public ReadOnly Property Deferido As Boolean
        Get
            ' Deferido and Indeferido are both False when TipoDespacho is empty or holds any other
            ' text, so a row can be neither.
            Return TipoDespacho = "Deferido"
        End Get
    End Property

    Public ReadOnly Property Indeferido As Boolean
        Get
            Return TipoDespacho = "Indeferido"
        End Get
    End Property
End Class
