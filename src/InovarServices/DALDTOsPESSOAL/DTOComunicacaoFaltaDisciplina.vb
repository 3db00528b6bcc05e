Namespace Global.InovarServices.DALDTOsPESSOAL

    ''' <summary>A lesson (discipline, year, class, hours) an absence notice covers (table ComunicacaoFaltaDisciplina).</summary>
    Public Class DTOComunicacaoFaltaDisciplina
        Public Property _PKComunicacaoFaltaDisciplina As Integer
        Public Property _TurmaDisciplina As String
        Public Property _TurmaAno As String
        Public Property _TurmaNome As String
        ''' <summary>
        ''' Start and end times are Strings, so any ordering or duration needs the caller to parse
        ''' them.
        ''' </summary>
        Public Property _HoraInicio As String
        Public Property _HoraFim As String
        ''' <summary>
        ''' The constructor does not set this name, only the teacher's key below; it stays Nothing
        ''' until a caller assigns it.
        ''' </summary>
        Public Property _NomeDocenteRecebeuPlano As String
        Public Property _FKDocenteRecebeuPlano As Integer

        ''' <summary>
        ''' PK goes into _PKComunicacaoFaltaDisciplina; the other arguments follow the property
        ''' order, except that the receiving teacher's name is left out.
        ''' </summary>
        Public Sub New(PK As Integer, TurmaDisciplina As String, TurmaAno As String, TurmaNome As String, HoraInicio As String, HoraFim As String, FKDocenteRecebeuPlano As Integer)
            _PKComunicacaoFaltaDisciplina = PK
            _TurmaDisciplina = TurmaDisciplina
            _TurmaAno = TurmaAno
            _TurmaNome = TurmaNome
            _HoraInicio = HoraInicio
            _HoraFim = HoraFim
            _FKDocenteRecebeuPlano = FKDocenteRecebeuPlano
        End Sub
    End Class

End Namespace
