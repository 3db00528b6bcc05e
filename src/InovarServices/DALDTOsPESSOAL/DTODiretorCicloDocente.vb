Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A teacher of a cycle director's cycle.</summary>
    Public Class DTODiretorCicloDocente
        Public Property _PKDiretorCicloDocente As Integer
        ''' <summary>
        ''' _FKPessoal and _Processo are both Integers, passed in that order; swapping them compiles
        ''' and goes unnoticed.
        ''' </summary>
        Public Property _FKPessoal As Integer
        Public Property _Processo As Integer
        Public Property _NomeDocente As String

        Public Sub New(pk As Integer, fkPessoal As Integer, processo As Integer, nome As String)
            ' The lower-case parameters have different names from the underscore properties, so no
            ' Me. is needed.
            _PKDiretorCicloDocente = pk : _FKPessoal = fkPessoal : _Processo = processo : _NomeDocente = nome
        End Sub
    End Class

End Namespace
