Imports InovarMais.Reporting

Namespace Global.PE_101

    ''' <summary>The teacher's absence notice and justification form (PE096): the statute's article, the teacher, the day and reason, the ticked kind of absence, the classes and activities missed.</summary>
    Public Class _PE101

    ''' <summary>
    ''' Construct it with the header values, call AddRow once per Disciplina or Atividade row, then
    ''' call SetToReport, then GetPDF; DataSource is assigned only in SetToReport.
    ''' </summary>
    Public Class Relatorio
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' Built once in the constructor and never replaced; AddRow changes its two lists in place.
        ''' </summary>
        Private ReadOnly _Formula As Formula

        ''' <summary>
        ''' The four Boolean flags become "X" or an empty string through Marca; every String and the
        ''' logo bytes are stored as given.
        ''' </summary>
        Public Sub New(Logotipo As Byte(), ArtigoEstatuto As String, NumeroArtigoEstatuto As String, Docente As String, DiaFalta As String, MotivoFalta As String, MotivoOutros As String,
                       Licoes As Boolean, GCT As Boolean, FaltaFuncao As Boolean, Outros As Boolean, Data As String, Despacho As String, DataDespacho As String)
            Name = "Comunicação e Justificação de Falta"
            _Formula = New Formula With {.Logotipo = Logotipo, .ArtigoEstatuto = ArtigoEstatuto, .NumeroArtigoEstatuto = NumeroArtigoEstatuto, .Docente = Docente,
                .DiaFalta = DiaFalta, .MotivoFalta = MotivoFalta, .MotivoOutros = MotivoOutros, .Licoes = Marca(Licoes), .GCT = Marca(GCT),
                .FaltaFuncao = Marca(FaltaFuncao), .Outros = Marca(Outros), .Data = Data, .Despacho = Despacho, .DataDespacho = DataDespacho}
        End Sub

        ''' <summary>
        ''' For example, Licoes True and GCT False give Licoes "X" and GCT "", so a ticked box
        ''' prints a mark and an unticked one prints nothing.
        ''' </summary>
        Private Shared Function Marca(v As Boolean) As String
            Return If(v, "X", "")
        End Function

        ''' <summary>
        ''' The overload is chosen by argument type; rows append in call order, with no duplicate or
        ''' Nothing check.
        ''' </summary>
        Public Sub AddRow(Linha As Formula.Disciplina)
            _Formula.Disciplinas.Add(Linha)
        End Sub

        Public Sub AddRow(Linha As Formula.Atividade)
            _Formula.Atividades.Add(Linha)
        End Sub

        ''' <summary>Hands the form's fields and rows to the report.</summary>
        Public Sub SetToReport()
            ' Assigns the same Formula instance, so rows added after this call still land in the
            ' object DataSource refers to.
            DataSource = _Formula
        End Sub

        ''' <summary>
        ''' Returns whatever ToPDF yields for this report; call it after SetToReport, since no other
        ''' member sets DataSource.
        ''' </summary>
        Public Function GetPDF() As Byte()
            Return Me.ToPDF()
        End Function
    End Class

    Public Class Formula
        ''' <summary>The school's logo (a field: the plain drawing shows no pictures).</summary>
        Public Logotipo As Byte()
        Public Property ArtigoEstatuto As String
        Public Property NumeroArtigoEstatuto As String
        Public Property Docente As String
        Public Property DiaFalta As String
        Public Property MotivoFalta As String
        Public Property MotivoOutros As String
        Public Property Licoes As String
        Public Property GCT As String
        Public Property FaltaFuncao As String
        Public Property Outros As String
        Public Property Data As String
        Public Property Despacho As String
        Public Property DataDespacho As String
        ''' <summary>
        ''' Starts as an empty list, so AddRow can append from the first call.
        ''' </summary>
        Public Property Disciplinas As New List(Of Disciplina)
        Public Property Atividades As New List(Of Atividade)

        Public Class Disciplina
            Public Property Nome As String
            Public Property Ano As String
            Public Property Turma As String
            Public Property Horario As String
        End Class

        Public Class Atividade
            Public Property Nome As String
            Public Property Horario As String
        End Class
    End Class
    End Class
End Namespace
