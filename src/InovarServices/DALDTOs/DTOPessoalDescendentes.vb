Namespace Global.InovarServices.DALDTOs

    ''' <summary>A dependant of a staff member (table PessoalDescendentes).</summary>
    Public Class DTOPessoalDescendentes
        Public Property PK_PessoalDescendentes As Integer
        Public Property FK_Pessoal As Integer
        Public Property Nome_Descendente As String = ""
        Public Property Sexo_Descendente As String = ""
        Public Property Data_Nascimento As String = ""
        ''' <summary>
        ''' The age is stored, not worked out from Data_Nascimento, so the two can disagree if only
        ''' one is changed.
        ''' </summary>
        Public Property Idade_Filho As Integer
        ''' <summary>
        ''' Two independent flags; nothing here makes one depend on the other.
        ''' </summary>
        Public Property Abono_Familia As Boolean
        Public Property Filho_Deficiente As Boolean

        ''' <summary>
        ''' An empty dependant: strings "", Idade_Filho 0, both flags False.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The order of JDescendente.</summary>
        Public Sub New(PK_PessoalDescendentes As Integer, FK_Pessoal As Integer, Nome_Descendente As String, Sexo_Descendente As String, Data_Nascimento As String, Idade_Filho As Integer, Abono_Familia As Boolean, Filho_Deficiente As Boolean)
            ' Me. is required because each parameter has the same name as its property; the
            ' arguments are taken in declaration order.
            Me.PK_PessoalDescendentes = PK_PessoalDescendentes : Me.FK_Pessoal = FK_Pessoal : Me.Nome_Descendente = Nome_Descendente : Me.Sexo_Descendente = Sexo_Descendente : Me.Data_Nascimento = Data_Nascimento : Me.Idade_Filho = Idade_Filho : Me.Abono_Familia = Abono_Familia : Me.Filho_Deficiente = Filho_Deficiente
        End Sub
    End Class

End Namespace
