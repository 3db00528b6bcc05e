Namespace Global.InovarServices.DALDTOs

    ''' <summary>
    ''' A teaching-staff post of the school's table of posts (CargosService, table CargosSituacaoDocente): the school's own
    ''' description, the official post (code and description) it is exported as, whether the school added it (official posts
    ''' cannot be deleted), and whether it is no longer offered for new assignments.
    ''' </summary>
    Public Class DTOCargosDocente
        Public Property PKCargoSitucaoPD As Integer
        Public Property CodCargo As String = ""
        Public Property CargoSituacao As String = ""
        Public Property _DescricaoEscola As String = ""
        Public Property _RegistoManual As Boolean
        Public Property _Inativo As Boolean

        Public Sub New()
        End Sub

        ''' <summary>The order of TabCargosEscola.btNovo: New DTOCargosDocente(0, "0", "N/A", "", True, False).</summary>
        Public Sub New(PKCargoSitucaoPD As Integer, CodCargo As String, CargoSituacao As String, DescricaoEscola As String, RegistoManual As Boolean, Inativo As Boolean)
            Me.PKCargoSitucaoPD = PKCargoSitucaoPD : Me.CodCargo = CodCargo : Me.CargoSituacao = CargoSituacao
            _DescricaoEscola = DescricaoEscola : _RegistoManual = RegistoManual : _Inativo = Inativo
        End Sub
    End Class

End Namespace
