Namespace Global.InovarServices.DALDTOs

    ''' <summary>A post held by a staff member in a school year (TabCurriculo, JCargo).</summary>
    Public Class DTOPessoalCargos
        ''' <summary>
        ''' Row key of the post; neither constructor derives it, so it holds whatever the caller
        ''' passes, or 0 after the empty constructor.
        ''' </summary>
        Public Property PK_PessoalCargo As Integer
        Public Property FK_Pessoal As Integer
        Public Property FK_Cargo As Integer
        ''' <summary>
        ''' Kept alongside PKCargoSitucaoPD; both are only stored here, and nothing in the class
        ''' ties one to the other.
        ''' </summary>
        Public Property CargoSituacao As Boolean
        Public Property PKCargoSitucaoPD As Integer
        Public Property Nome_Cargo As String = ""
        ''' <summary>
        ''' Cod_Cargo and CodCargo further down are two separate properties; the 12-argument
        ''' constructor fills only Cod_Cargo.
        ''' </summary>
        Public Property Cod_Cargo As String = ""
        Public Property Ano_Lectivo As String = ""
        ''' <summary>
        ''' Start and end dates are plain text defaulting to "", so this class neither parses them
        ''' nor checks that the end follows the start.
        ''' </summary>
        Public Property Data_Inicio As String = ""
        Public Property Data_Termo As String = ""
        Public Property Num_Horas As Double
        Public Property Reducao_CL As Double
        ''' <summary>
        ''' Ano_Civil and CodCargo are not constructor parameters, so after either constructor they
        ''' stay 0 and "" until set afterwards.
        ''' </summary>
        Public Property Ano_Civil As Integer
        Public Property CodCargo As String = ""

        ''' <summary>
        ''' Leaves every string "" and every number 0 or False, for callers that set the properties
        ''' one by one.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The order of TabCurriculo.CmdAdicionarCargo.</summary>
        Public Sub New(PK_PessoalCargo As Integer, FK_Pessoal As Integer, FK_Cargo As Integer, CargoSituacao As Boolean, PKCargoSitucaoPD As Integer, Nome_Cargo As String, Cod_Cargo As String, Ano_Lectivo As String, Data_Inicio As String, Data_Termo As String, Num_Horas As Double, Reducao_CL As Double)
            ' Me. is required because each parameter has the same name as its property and would
            ' otherwise hide it.
            Me.PK_PessoalCargo = PK_PessoalCargo : Me.FK_Pessoal = FK_Pessoal : Me.FK_Cargo = FK_Cargo : Me.CargoSituacao = CargoSituacao : Me.PKCargoSitucaoPD = PKCargoSitucaoPD : Me.Nome_Cargo = Nome_Cargo : Me.Cod_Cargo = Cod_Cargo : Me.Ano_Lectivo = Ano_Lectivo : Me.Data_Inicio = Data_Inicio : Me.Data_Termo = Data_Termo : Me.Num_Horas = Num_Horas : Me.Reducao_CL = Reducao_CL
        End Sub
    End Class

End Namespace
