Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A cycle director (a staff member) and the teachers of their cycle.</summary>
    Public Class DTODiretorCiclo
        Public Property _PKDiretorCiclo As Integer
        Public Property _FKPessoal As Integer
        Public Property _NomeDiretorCiclo As String
        ''' <summary>
        ''' The list of teachers is whatever the constructor was given, possibly Nothing.
        ''' </summary>
        Public Property _ListaDocentes As List(Of DTODiretorCicloDocente)

        Public Sub New(pk As Integer, fkPessoal As Integer, nome As String, docentes As List(Of DTODiretorCicloDocente))
            ' The list reference is stored as passed, not copied, so later changes the caller
            ' makes to it show up here.
            _PKDiretorCiclo = pk : _FKPessoal = fkPessoal : _NomeDiretorCiclo = nome : _ListaDocentes = docentes
        End Sub
    End Class

End Namespace
