Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs
Imports InovarServices.DALDTOsPESSOAL

Namespace Global.InovarServices.Pessoal

    ''' <summary>
    ''' The one-off salary recalculations of Diversos » Auxílios (decree-law and IGEFE note corrections,
    ''' meal-subsidy arrears, CGA code 58, IRS on imported payrolls). Their legal rules are not in the
    ''' program, so each reports "not available" instead of changing any payroll.
    ''' </summary>
    Partial Public Class AuxiliosServiceNew

        ''' <summary>
        ''' Returns the exception rather than throwing it, so each caller can write Throw
        ''' NaoDisponivel(...) and end without a return value. Auxilio is pasted between quotes as
        ''' given; a Nothing description gives empty quotes.
        ''' </summary>
        Private Shared Function NaoDisponivel(Auxilio As String) As Exception
            Return New NotSupportedException("Auxílio não disponível: a regra de '" & Auxilio & "' não está no programa.")
        End Function

        ''' <summary>
        ''' Reads none of its sixteen parameters, so any arguments, even Nothing for Progresso or
        ''' LIndices, lead to the same exception before any database work.
        ''' </summary>
        Public Function Recalcula_Vencimentos(IDEscola As Integer, Ano As Integer, MesInicio As Integer, MesFim As Integer, MesRecalculo As Integer, Tipo As String, Opcao1 As Boolean, Opcao2 As Boolean,
                                              Descricao As String, Progresso As ProgressReporter, LIndices As List(Of Integer), Valor As Double, Opcao3 As Boolean, Valor2 As Double, Texto As String, Valor3 As Double) As List(Of DTORecalculoVencimento)
            ' The label puts the recalculation month before the year: MesRecalculo 7 with Ano 2021
            ' gives "Recálculo de vencimentos 7/2021".
            Throw NaoDisponivel("Recálculo de vencimentos " & MesRecalculo & "/" & Ano)
        End Function

        ''' <summary>
        ''' Told apart from the longer overload by its parameter list; its message carries the
        ''' caller's Descricao instead of the month.
        ''' </summary>
        Public Function Recalcula_Vencimentos(IDEscola As Integer, Ano As Integer, MesInicio As Integer, MesFim As Integer, MesRecalculo As Integer, Valor As Double, LIndices As List(Of Integer), Descricao As String, Progresso As ProgressReporter) As List(Of DTORecalculoVencimento)
            Throw NaoDisponivel(Descricao)
        End Function

        ''' <summary>
        ''' Throws before returning any list, so a caller cannot use this validation to decide
        ''' whether an update may run.
        ''' </summary>
        Public Function Validar_RecalVenc_DL26B(IDEscola As Integer, Ano As Integer, MesInicio As Integer, MesFim As Integer, MesRecalculo As Integer, Tipo As String, Opcao1 As Boolean, Opcao2 As Boolean,
                                                Descricao As String, Progresso As ProgressReporter, LIndices As List(Of Integer), Valor As Double, Opcao3 As Boolean, Valor2 As Double, Opcao4 As Boolean) As List(Of DTORecalculoVencimento)
            Throw NaoDisponivel(Descricao)
        End Function

        ''' <summary>
        ''' Neither ValorAnterior nor ValorNovo is read, so the meal-subsidy values passed in change
        ''' nothing.
        ''' </summary>
        Public Function GetLista_RecalculoSubRefeicao(IDEscola As Integer, Ano As Integer, MesInicio As Integer, MesFim As Integer, MesRecalculo As Integer, Descricao As String, ValorAnterior As Double, ValorNovo As Double, Progresso As ProgressReporter) As List(Of DTORecalculoVencimento)
            Throw NaoDisponivel(Descricao)
        End Function

        ''' <summary>
        ''' Takes only MesInicio, with no MesFim, and throws whatever the range.
        ''' </summary>
        Public Function GetLista_RetroativoSubRefeicao(IDEscola As Integer, Ano As Integer, MesInicio As Integer, MesRecalculo As Integer, Descricao As String, Progresso As ProgressReporter) As List(Of DTORecalculoVencimento)
            Throw NaoDisponivel(Descricao)
        End Function

        ''' <summary>
        ''' The label is fixed, so Ano and Mes do not appear in the message.
        ''' </summary>
        Public Function GetDiferencaIRS_DL10B(IDEscola As Integer, Ano As Integer, Mes As Integer, Progresso As ProgressReporter) As List(Of DTORecalculoVencimento)
            Throw NaoDisponivel("DL 10-B/2020 (Diferenças IRS)")
        End Function

        ''' <summary>
        ''' Throws before touching Progresso, so no progress is reported even when a reporter is
        ''' given.
        ''' </summary>
        Public Sub UpdateVencimentos_IRSTributavel_Importacoes(Ano As Integer, LogUser As String, Progresso As ProgressReporter)
            Throw NaoDisponivel("IRS Tributável (Importação) " & Ano)
        End Sub

        ''' <summary>
        ''' Shares its label with UpdateVencimentosCGA_Cod58_Decimais, so the fetch and the update
        ''' for the same month raise identical messages.
        ''' </summary>
        Public Function GetVencimentosCGA_Cod58_Decimais(IDEscola As Integer, Ano As Integer, Mes As Integer, Progresso As ProgressReporter) As List(Of DTOLinhaFicheiroCGA)
            Throw NaoDisponivel("CGA código 58 " & Mes & "/" & Ano)
        End Function

        ''' <summary>
        ''' Recalcular and TratarDiasHorarioIncompleto are never read, and the lines in L are not
        ''' written.
        ''' </summary>
        Public Sub UpdateVencimentosCGA_Cod58_Decimais(L As List(Of DTOLinhaFicheiroCGA), Ano As Integer, Mes As Integer, LogUser As String, Recalcular As Boolean, TratarDiasHorarioIncompleto As Boolean, Progresso As ProgressReporter)
            Throw NaoDisponivel("CGA código 58 " & Mes & "/" & Ano)
        End Sub

        ''' <summary>
        ''' Any list L is left as it was, and no salary or log row is changed.
        ''' </summary>
        Public Sub UpdateVencimentos_DL10B2020(L As List(Of DTORecalculoVencimento), Ano As Integer, Mes As Integer, LogUser As String, Progresso As ProgressReporter)
            Throw NaoDisponivel("DL 10-B/2020")
        End Sub

        ''' <summary>
        ''' The seven option flags O1 to O7 are not read; only Descricao reaches the message.
        ''' </summary>
        Public Sub UpdateVencimentos_ValVencDL22B(L As List(Of DTORecalculoVencimento), Ano As Integer, Mes As Integer, LogUser As String, Descricao As String, O1 As Boolean, O2 As Boolean, O3 As Boolean, O4 As Boolean, O5 As Boolean, O6 As Boolean, O7 As Boolean, Progresso As ProgressReporter)
            Throw NaoDisponivel(Descricao)
        End Sub

        ''' <summary>
        ''' The message names only the year; MesOrigem, MesDestino and LPKPessoal play no part.
        ''' </summary>
        Public Sub Recalcula_IRS_JaneiroParaFevereiro(IDEscola As Integer, Ano As Integer, MesOrigem As Integer, MesDestino As Integer, LPKPessoal As List(Of Integer), LogUser As String, Progresso As ProgressReporter, NIFEscola As String)
            Throw NaoDisponivel("IRS Janeiro » Fevereiro " & Ano)
        End Sub

    End Class

End Namespace
