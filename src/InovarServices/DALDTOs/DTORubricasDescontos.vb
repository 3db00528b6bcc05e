Namespace Global.InovarServices.DALDTOs

    ''' <summary>A pay rubric and the deductions its pay bears (JEditarRubricaDesconto), as the rubric pickers of the sheets, funds requests and funds plan list it.</summary>
    Public Class DTORubricasDescontos
        ''' <summary>
        ''' Row key of the rubric-deduction pairing, kept apart from FK_Rubrica, the rubric itself.
        ''' </summary>
        Public Property PK_RubricaDesconto As Integer
        Public Property FK_Rubrica As Integer
        Public Property Rubrica_Docente As Boolean
        ''' <summary>
        ''' The main classification and name sit beside the alternative, POC and management-body
        ''' classifications further down; each is an independent string.
        ''' </summary>
        Public Property Rubrica_Classificacao As String = ""
        Public Property Rubrica_Nome As String = ""
        Public Property Rubrica_Abreviatura As String = ""
        ''' <summary>
        ''' One flag per deduction the rubric's pay bears: ADSE, CGA, IRS and SS here, with IRT and
        ''' INSS further down.
        ''' </summary>
        Public Property Desconta_ADSE As Boolean
        Public Property Desconta_CGA As Boolean
        Public Property Desconta_IRS As Boolean
        Public Property Desconta_SS As Boolean
        ''' <summary>
        ''' Stored apart from the deduction flags; the class does not link it to them.
        ''' </summary>
        Public Property Aplica_TaxaReducaoSalarial As Boolean
        Public Property _ClassificacaoEconAlternativa As String = ""
        Public Property _NomeRubricaAlternativa As String = ""
        Public Property _ClassificacaoPOC As String = ""
        Public Property _ClassificacaoOrgaosGestao As String = ""
        Public Property _ClassificacaoPOCOrgaosGestao As String = ""
        Public Property _DescontaIRT As Boolean
        Public Property _DescontaINSS As Boolean

        ''' <summary>
        ''' A pairing with all strings "" and every flag False, so the rubric bears no deduction
        ''' until the flags are set.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>In the order JEditarRubricaDesconto edits them. The three numbers the callers pass as 0 are read by nothing.</summary>
        Public Sub New(PK_RubricaDesconto As Integer, FK_Rubrica As Integer, Rubrica_Docente As Boolean, Rubrica_Classificacao As String, Rubrica_Nome As String, Rubrica_Abreviatura As String,
                       Outro1 As Integer, Desconta_ADSE As Boolean, Desconta_CGA As Boolean, Desconta_IRS As Boolean, Desconta_SS As Boolean, Aplica_TaxaReducaoSalarial As Boolean,
                       ClassificacaoEconAlternativa As String, NomeRubricaAlternativa As String, ClassificacaoPOC As String, ClassificacaoOrgaosGestao As String, ClassificacaoPOCOrgaosGestao As String,
                       DescontaIRT As Boolean, Outro2 As Integer, DescontaINSS As Boolean, Outro3 As Integer)
            ' The constructor takes 21 arguments; the unread integers sit at positions 7 (Outro1,
            ' after Rubrica_Abreviatura), 19 (Outro2, after DescontaIRT) and 21 (Outro3, last), so
            ' positional callers must still supply them to keep the other arguments aligned.
            Me.PK_RubricaDesconto = PK_RubricaDesconto : Me.FK_Rubrica = FK_Rubrica : Me.Rubrica_Docente = Rubrica_Docente : Me.Rubrica_Classificacao = Rubrica_Classificacao
            Me.Rubrica_Nome = Rubrica_Nome : Me.Rubrica_Abreviatura = Rubrica_Abreviatura : Me.Desconta_ADSE = Desconta_ADSE : Me.Desconta_CGA = Desconta_CGA : Me.Desconta_IRS = Desconta_IRS
            ' From here on the underscore-prefixed properties differ from their parameter names
            ' and are assigned without Me.
            Me.Desconta_SS = Desconta_SS : Me.Aplica_TaxaReducaoSalarial = Aplica_TaxaReducaoSalarial : _ClassificacaoEconAlternativa = ClassificacaoEconAlternativa
            _NomeRubricaAlternativa = NomeRubricaAlternativa : _ClassificacaoPOC = ClassificacaoPOC : _ClassificacaoOrgaosGestao = ClassificacaoOrgaosGestao
            _ClassificacaoPOCOrgaosGestao = ClassificacaoPOCOrgaosGestao : _DescontaIRT = DescontaIRT : _DescontaINSS = DescontaINSS
        End Sub
    End Class

End Namespace
