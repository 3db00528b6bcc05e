Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>
    ''' A monthly note of the payroll (a pending matter of a person or of the school, for a place of
    ''' the program such as "Abonos", "ADSE", "CGA", "SS"): its amount, month and completion date.
    ''' </summary>
    Public Class DTONotasMensais

        Public Enum Tipo
            Mensal = 1
            Escola = 2
            Outro = 3
            Automatica = 4
            Pagamento = 5
            Log = 6
        End Enum

        ''' <summary>What a notes list shows: the place, and optionally some people, months and a state.</summary>
        Public Class FiltroDados

            Public Enum EstadoAtual
                Todos = 0
                Todas = 1
                PorDefinir = 2
                concluidos = 3
                NaoConcluidos = 4
                Concluida = 5
                Errado = 6
            End Enum

            Public Sub New(Local As String, LstFkPessoal As List(Of Integer), LstMeses As List(Of Integer))
                Me.Local = Local : Me.LstFkPessoal = LstFkPessoal : Me.LstMeses = LstMeses
            End Sub

            Public Property Local As String
            Public Property LstFkPessoal As List(Of Integer)
            Public Property LstMeses As List(Of Integer)
            Public Property Estado As EstadoAtual
        End Class

        Public Sub New()
        End Sub

        ''' <summary>Sistema marks a note the program writes itself (not typed by a user).</summary>
        Public Sub New(PK_NotasMensais As Integer, Fk_Pessoal As Integer, Nome As String, Processo As String, Local As String, Descricao As String, Montante As Double,
                       Mes As Integer, Optional Conclusao As Date? = Nothing, Optional TipoNota As Tipo = Tipo.Mensal, Optional Sistema As Boolean = False)
            Me.PK_NotasMensais = PK_NotasMensais : Me.Fk_Pessoal = Fk_Pessoal : Me.Nome = Nome : Me.Processo = Processo : Me.Local = Local
            Me.Descricao = Descricao : Me.Montante = Montante : Me.Mes = Mes : Me.Conclusao = Conclusao : Me.TipoNota = TipoNota : Me.Sistema = Sistema
        End Sub

        Public Property PK_NotasMensais As Integer
        Public Property Fk_Pessoal As Integer
        Public Property Nome As String = ""
        Public Property Processo As String = ""
        Public Property Local As String = ""
        Public Property Descricao As String = ""
        Public Property Montante As Double
        Public Property Mes As Integer
        Public Property Conclusao As Date?
        Public Property TipoNota As Tipo = Tipo.Mensal
        Public Property Sistema As Boolean

        Public Shared Function GetDictTiposNotas() As Dictionary(Of Tipo, String)
            Return New Dictionary(Of Tipo, String) From {{Tipo.Mensal, "Mensal"}, {Tipo.Escola, "Funcionário da Escola"}, {Tipo.Outro, "Outro"},
                                                          {Tipo.Automatica, "Automática"}, {Tipo.Pagamento, "Pagamento"}, {Tipo.Log, "Registo"}}
        End Function

        ''' <summary>The places of the program that keep notes.</summary>
        Public Shared Function GetLocaisPorDefeito() As List(Of String)
            Return New List(Of String) From {"Abonos", "ADSE", "ADM", "CGA", "SS", "Banco", "R. Fundos", "Pessoal"}
        End Function

    End Class

End Namespace
