Namespace Global.InovarServices.DALDTOs

    ''' <summary>The timetable and criminal-record part of a staff record (DadosHorario).</summary>
    Public Class DTODadosFuncActivProfissional
        ''' <summary>
        ''' The five Apoio values and the five Horas values below follow the same order of levels:
        ''' Pre, 1Ciclo, 2Ciclo, 3Ciclo, Sec.
        ''' </summary>
        Public Property ApoioPre As Double
        Public Property Apoio1Ciclo As Double
        Public Property Apoio2Ciclo As Double
        Public Property Apoio3Ciclo As Double
        Public Property ApoioSec As Double
        Public Property HorasPre As Double
        Public Property Horas1Ciclo As Double
        Public Property Horas2Ciclo As Double
        Public Property Horas3Ciclo As Double
        Public Property HorasSec As Double
        Public Property HorasNLectivas As Double
        ''' <summary>
        ''' HorasLectivasTotal is stored as given, not worked out from the per-level hours. Nothing
        ''' in this class keeps it equal to their sum.
        ''' </summary>
        Public Property HorasLectivasTotal As Double
        ''' <summary>
        ''' _HorarioDoCiclo is an Integer, unlike the Double hour values around it.
        ''' </summary>
        Public Property _HorarioDoCiclo As Integer
        Public Property _HorasAEC As Double
        Public Property _HorasCoadjuvacao As Double
        Public Property _HorasCEF As Double
        Public Property _HorasEFA As Double
        Public Property _HorasProfissional As Double
        Public Property _HorasVocacional As Double
        Public Property _HorasCQEP As Double
        Public Property _HorasPIEF As Double
        ''' <summary>
        ''' The criminal-record description and dates are text starting as "", so a record without
        ''' them reads as empty strings rather than Nothing.
        ''' </summary>
        Public Property _RegCriminalDescricao As String = ""
        Public Property _RegCriminalDataEmissao As String = ""
        Public Property _RegCriminalDataValidade As String = ""
        ''' <summary>
        ''' An integer key of the attached criminal-record file; it stays 0 when none is given.
        ''' </summary>
        Public Property _FKAnexoRegistoCriminal As Integer
        Public Property _ObservacaoDoHorario As String = ""
        ''' <summary>
        ''' Leaves every hour value 0, _HorarioDoCiclo and the attachment key 0, and every text
        ''' property "".
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>The order of DadosHorario.SaveDadosHorario.</summary>
        Public Sub New(ApoioPre As Double, Apoio1Ciclo As Double, Apoio2Ciclo As Double, Apoio3Ciclo As Double, ApoioSec As Double,
                       HorasPre As Double, Horas1Ciclo As Double, Horas2Ciclo As Double, Horas3Ciclo As Double, HorasSec As Double,
                       HorasNLectivas As Double, HorasLectivasTotal As Double, HorarioDoCiclo As Integer, HorasAEC As Double, HorasCoadjuvacao As Double,
                       HorasCEF As Double, HorasEFA As Double, HorasProfissional As Double, HorasVocacional As Double, HorasCQEP As Double, HorasPIEF As Double,
                       RegCriminalDescricao As String, RegCriminalDataEmissao As String, RegCriminalDataValidade As String, FKAnexoRegistoCriminal As Integer,
                       ObservacaoDoHorario As String)
            ' The constructor takes 26 values by position, in declaration order, and 20 of them
            ' are Double. Swapping two hour arguments therefore compiles and silently stores the
            ' hours under the wrong level.
            Me.ApoioPre = ApoioPre : Me.Apoio1Ciclo = Apoio1Ciclo : Me.Apoio2Ciclo = Apoio2Ciclo : Me.Apoio3Ciclo = Apoio3Ciclo : Me.ApoioSec = ApoioSec
            Me.HorasPre = HorasPre : Me.Horas1Ciclo = Horas1Ciclo : Me.Horas2Ciclo = Horas2Ciclo : Me.Horas3Ciclo = Horas3Ciclo : Me.HorasSec = HorasSec
            ' Me. is needed only for the first twelve properties, whose parameters share their
            ' names. The underscored ones are reached directly.
            Me.HorasNLectivas = HorasNLectivas : Me.HorasLectivasTotal = HorasLectivasTotal : _HorarioDoCiclo = HorarioDoCiclo : _HorasAEC = HorasAEC
            _HorasCoadjuvacao = HorasCoadjuvacao : _HorasCEF = HorasCEF : _HorasEFA = HorasEFA : _HorasProfissional = HorasProfissional
            _HorasVocacional = HorasVocacional : _HorasCQEP = HorasCQEP : _HorasPIEF = HorasPIEF : _RegCriminalDescricao = RegCriminalDescricao
            _RegCriminalDataEmissao = RegCriminalDataEmissao : _RegCriminalDataValidade = RegCriminalDataValidade
            _FKAnexoRegistoCriminal = FKAnexoRegistoCriminal : _ObservacaoDoHorario = ObservacaoDoHorario
        End Sub
    End Class

End Namespace
