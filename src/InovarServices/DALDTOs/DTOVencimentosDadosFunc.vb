Namespace Global.InovarServices.DALDTOs

    ''' <summary>The header of a salary: the person, link, pay position, hours, funding source, activity, totals and when it was saved.</summary>
    Public Class DTOVencimentosDadosFunc

        ''' <summary>
        ''' PK_Vencimento keys the salary header; FK_Pessoal and FK_Vinculo point to the person and
        ''' link, with their names copied alongside for display.
        ''' </summary>
        Public Property PK_Vencimento As Integer
        Public Property FK_Pessoal As Integer
        Public Property Nome_Pessoal As String = ""
        Public Property FK_Vinculo As Integer
        Public Property Nome_Vinculo As String = ""
        Public Property Indice_Vencimento As Integer
        Public Property Vencimentos_Base As Double
        Public Property Horario_Semanal As Double
        Public Property Horario_Completo As Double
        Public Property Vencimento_Horario As Double
        ''' <summary>
        ''' Weekly hours are split by the funding sources named in the property names;
        ''' Fonte_Financiamento holds a single source as an Integer.
        ''' </summary>
        Public Property Horario_FF111 As Double
        Public Property Horario_FF123 As Double
        Public Property Horario_FF242 As Double
        Public Property Fonte_Financiamento As Integer
        Public Property Actividade_Vencimentos As Integer
        ''' <summary>
        ''' Year and month are separate Integers here, while the deduction lines carry
        ''' AnoMes_Referencia as a String.
        ''' </summary>
        Public Property Ano_Vencimento As Integer
        Public Property Mes_Vencimento As Integer
        ''' <summary>
        ''' The totals are stored values and nothing here derives them from the lines, so whoever
        ''' fills this must keep them consistent.
        ''' </summary>
        Public Property Total_Abonos As Double
        Public Property Total_Descontos As Double
        Public Property Total_Receber As Double
        Public Property Taxa_ReducaoSalarial As Double
        Public Property Observacoes_Vencimento As String = ""
        ''' <summary>
        ''' These dates and the change number are held as Strings.
        ''' </summary>
        Public Property Data_Processado As String = ""
        Public Property Data_Alteracao As String = ""
        Public Property Numero_Alteracao As String = ""
        ''' <summary>
        ''' These underscore flags are plain Booleans that default to False; the name of this first
        ''' flag is spelled differently from the log's _GravouSemRecalcDescontos.
        ''' </summary>
        Public Property _GravouSemRecalDescontos As Boolean
        Public Property _NovoPostoTrabalho As Boolean
        Public Property _TipoProcessamentoAngola As Boolean

    End Class

End Namespace
