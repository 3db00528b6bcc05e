Namespace Global.Relatorios.Pessoal.HorarioProfessor
    Public Class Relatorio
        Inherits Telerik.Reporting.Report

        ''' <summary>
        ''' Only formula feeds the report. Its Professor completes the name, and the whole Formula,
        ''' header fields included, is the data source. A Nothing Professor joins as empty, because
        ''' of how the &amp; operator treats Nothing.
        ''' </summary>
        Public Sub New(tipo As Formula.TipoRelatorio, formula As Formula)
            Name = "Horário de " & formula.Professor
            DataSource = formula
        End Sub
    End Class

    Public Class Formula
        Inherits DadosCabecalho
        Public Property FaxEscola As String
        Public Property AnoLetivo As String
        Public Property Professor As String
        Public Property Horario As List(Of DiaHorario)

        ''' <summary>
        ''' The enum has a single member, PDF.
        ''' </summary>
        Public Enum TipoRelatorio
            PDF
        End Enum

        ''' <summary>
        ''' Each DiaHorario is one time slot. Horas labels the row, and each Disciplina_ property
        ''' holds one day's entry for that slot.
        ''' </summary>
        Public Class DiaHorario
            Public Property Horas As String
            Public Property Disciplina_2Feira As String
            Public Property Disciplina_3Feira As String
            Public Property Disciplina_4Feira As String
            Public Property Disciplina_5Feira As String
            Public Property Disciplina_6Feira As String
            Public Property Disciplina_Sabado As String
        End Class
    End Class
End Namespace
