Namespace Global.InovarServices.DALDTOs

    ''' <summary>Which service-time counts an absence type reduces (table Faltas_Desconta_TempoServico).</summary>
    Public Class DTOFaltaDescontoTempoServ
        ''' <summary>
        ''' This is the only constructor, so the key, the absence type and all seven flags must be
        ''' given together.
        ''' </summary>
        Public Property PK_FaltaDescontaTempoServico As Integer
        Public Property FK_Falta As Integer
        ''' <summary>
        ''' Antig, Prog and Conc each have a 30Mais flag and a Total flag. Apos has only a Total
        ''' flag.
        ''' </summary>
        Public Property Antig_30Mais As Boolean
        Public Property Antig_Total As Boolean
        Public Property Prog_30Mais As Boolean
        Public Property Prog_Total As Boolean
        Public Property Conc_30Mais As Boolean
        Public Property Conc_Total As Boolean
        Public Property Apos_Total As Boolean

        Public Sub New(PK_FaltaDescontaTempoServico As Integer, FK_Falta As Integer, Antig30Mais As Boolean, AntigTotal As Boolean,
                       Prog30Mais As Boolean, ProgTotal As Boolean, Conc30Mais As Boolean, ConcTotal As Boolean, AposTotal As Boolean)
            ' These two parameters share their properties' names, hence Me. The flag parameters
            ' below drop the underscore and are assigned directly.
            Me.PK_FaltaDescontaTempoServico = PK_FaltaDescontaTempoServico
            Me.FK_Falta = FK_Falta
            Antig_30Mais = Antig30Mais
            Antig_Total = AntigTotal
            Prog_30Mais = Prog30Mais
            Prog_Total = ProgTotal
            Conc_30Mais = Conc30Mais
            Conc_Total = ConcTotal
            Apos_Total = AposTotal
        End Sub
    End Class

End Namespace
