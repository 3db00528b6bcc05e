Namespace Global.InovarServices.DALDTOs

    ''' <summary>
    ''' One day of an absence notice (table ComunicacaoFalta): who, when, days/periods/hours, the
    ''' executive's authorisation (P pending, A authorised, N not), the ruling of the manager flow
    ''' (P, A granted, N refused, R to rectify) and the medical data. Dates are dd-MM-yyyy text.
    ''' </summary>
    Public Class DTOComunicacaoFaltas
        Public Property PK_ComunicacaoFalta As Integer
        Public Property FK_Funcionario As Integer
        Public Property Motivo_Falta As String = ""
        Public Property Observacoes_Falta As String = ""
        ''' <summary>
        ''' The day is kept as text here, and _DiaFaltaDate holds a Date that the constructor takes
        ''' as a separate argument. Nothing in this class keeps the two in step.
        ''' </summary>
        Public Property Dia_Falta As String = ""
        Public Property NumDias_Falta As Integer
        Public Property Tempos_Falta As Integer
        ''' <summary>
        ''' Only the full constructor sets this, so on a notice built with the empty constructor it
        ''' stays Nothing. Check for Nothing before reading its Total.
        ''' </summary>
        Public Property TemposLectivos_Falta As DTOComunicacaoFaltasTempos
        Public Property SegFalta_Dia As Boolean
        ''' <summary>
        ''' Hours are Decimal, unlike the Integer day and period counts, so a fractional number of
        ''' hours is stored exactly.
        ''' </summary>
        Public Property Horas_Falta As Decimal
        Public Property Meio_Dia As Boolean
        Public Property Data_Comunicacao As String = ""
        Public Property Entregou_Plano As Boolean
        Public Property FK_Falta As Integer
        Public Property Tipo_Falta As String = ""
        Public Property FK_Convencao As Integer
        Public Property Num_Convencao As String = ""
        ''' <summary>
        ''' Autorizacao_Falta and Despacho_Falta both start as "", which is none of the letters the
        ''' class summary lists. A notice built with the empty constructor therefore carries neither
        ''' an authorisation code nor a ruling code.
        ''' </summary>
        Public Property Autorizacao_Falta As String = ""
        Public Property Despacho_Falta As String = ""
        Public Property Cedula_Medico As String = ""
        Public Property Data_Despacho As String = ""
        ''' <summary>
        ''' The underscored properties are assigned without Me. in the constructor, because their
        ''' parameters drop the underscore and so do not hide them.
        ''' </summary>
        Public Property _ComponenteLetiva As Boolean
        Public Property _FKDocenteRecebeuPlano As Integer
        Public Property _FKClassificacaoFalta As Integer
        Public Property _CentroSaudeCodigo As String = ""
        Public Property _CentroSaudeDescricao As String = ""
        Public Property _ObservacoesAutorizacao As String = ""
        Public Property _NomeDocenteRecebeuPlano As String = ""
        Public Property _DiaFaltaDate As Date
        ''' <summary>
        ''' _Grupo is the only property the full constructor does not take, so it stays 0 until a
        ''' caller sets it afterwards.
        ''' </summary>
        Public Property _Grupo As Integer

        ''' <summary>
        ''' Leaves each text property "", each number 0, each flag False, the Date at its default
        ''' value and TemposLectivos_Falta as Nothing.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Takes 29 values by position, in the order the properties are declared with _Grupo left
        ''' out. Many neighbouring arguments share a type, such as the String dates and the Integer
        ''' keys, so swapping two of them still compiles and stores the values in the wrong
        ''' properties.
        ''' </summary>
        Public Sub New(PK_ComunicacaoFalta As Integer, FK_Funcionario As Integer, Motivo_Falta As String, Observacoes_Falta As String,
                       Dia_Falta As String, NumDias_Falta As Integer, Tempos_Falta As Integer, TemposLectivos_Falta As DTOComunicacaoFaltasTempos,
                       SegFalta_Dia As Boolean, Horas_Falta As Decimal, Meio_Dia As Boolean, Data_Comunicacao As String, Entregou_Plano As Boolean,
                       FK_Falta As Integer, Tipo_Falta As String, FK_Convencao As Integer, Num_Convencao As String, Autorizacao_Falta As String,
                       Despacho_Falta As String, Cedula_Medico As String, Data_Despacho As String, ComponenteLetiva As Boolean,
                       FKDocenteRecebeuPlano As Integer, FKClassificacaoFalta As Integer, CentroSaudeCodigo As String, CentroSaudeDescricao As String,
                       ObservacoesAutorizacao As String, NomeDocenteRecebeuPlano As String, DiaFaltaDate As Date)
            ' Me. is needed from here through Data_Despacho, because each of these parameters has
            ' the same name as its property.
            Me.PK_ComunicacaoFalta = PK_ComunicacaoFalta
            Me.FK_Funcionario = FK_Funcionario
            Me.Motivo_Falta = Motivo_Falta
            Me.Observacoes_Falta = Observacoes_Falta
            Me.Dia_Falta = Dia_Falta
            Me.NumDias_Falta = NumDias_Falta
            Me.Tempos_Falta = Tempos_Falta
            Me.TemposLectivos_Falta = TemposLectivos_Falta
            Me.SegFalta_Dia = SegFalta_Dia
            Me.Horas_Falta = Horas_Falta
            Me.Meio_Dia = Meio_Dia
            Me.Data_Comunicacao = Data_Comunicacao
            Me.Entregou_Plano = Entregou_Plano
            Me.FK_Falta = FK_Falta
            Me.Tipo_Falta = Tipo_Falta
            Me.FK_Convencao = FK_Convencao
            Me.Num_Convencao = Num_Convencao
            Me.Autorizacao_Falta = Autorizacao_Falta
            Me.Despacho_Falta = Despacho_Falta
            Me.Cedula_Medico = Cedula_Medico
            Me.Data_Despacho = Data_Despacho
            _ComponenteLetiva = ComponenteLetiva
            _FKDocenteRecebeuPlano = FKDocenteRecebeuPlano
            _FKClassificacaoFalta = FKClassificacaoFalta
            _CentroSaudeCodigo = CentroSaudeCodigo
            _CentroSaudeDescricao = CentroSaudeDescricao
            _ObservacoesAutorizacao = ObservacoesAutorizacao
            _NomeDocenteRecebeuPlano = NomeDocenteRecebeuPlano
            _DiaFaltaDate = DiaFaltaDate
        End Sub
    End Class

End Namespace
