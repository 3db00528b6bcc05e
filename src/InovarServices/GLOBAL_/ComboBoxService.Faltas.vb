Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    Partial Public Class ComboBoxService

        ''' <summary>The absence types for the absence forms; F142–F144 only in multi-currency schools.</summary>
        Public Function DaListaFaltas(Optional EscolaMultiMoeda As Boolean = False) As List(Of DALDTOs.DTOFaltas)
            ' Passing Antigas as False leaves the old absence types out of the form list. The
            ' multi-currency filter is then applied inside the shared method.
            Return DaListaFaltas_ParaConfiguracao(False, EscolaMultiMoeda)
        End Function

        ''' <summary>
        ''' The absence types with their service-time deductions; without Antigas the types marked
        ''' as old are left out.
        ''' </summary>
        Public Function DaListaFaltas_ParaConfiguracao(Antigas As Boolean, EscolaMultiMoeda As Boolean) As List(Of DALDTOs.DTOFaltas)
            ' The list is filled row by row rather than projected, because some rows are skipped
            ' on the letter before any object is built.
            Dim lista As New List(Of DALDTOs.DTOFaltas)
            ' The LEFT JOIN keeps absence types that have no service-time row. For those, every
            ' deduction column comes back NULL. Antigas True is sent as 1 and lets every type
            ' through. False keeps only types whose Antigas is 0 or NULL, so a NULL counts as not
            ' old.
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT f.*, d.Pk_FaltaDescontaTempoServico, d.Antig30Mais, d.AntigTotal, d.Prog30Mais, d.ProgTotal, d.Conc30Mais, d.ConcTotal, d.AposentTotal " &
                    "FROM Faltas f LEFT JOIN Faltas_Desconta_TempoServico d ON d.Fk_Falta = f.Pk_Falta WHERE (@a = 1 OR IFNULL(f.Antigas, 0) = 0) ORDER BY f.Pk_Falta",
                    SQL.Parameter("@a", Antigas)).Rows
                Dim letra = Pessoal.FaltasService.Txt(r, "Letra")
                ' The letter is compared exactly against the three codes, so "f142" would not
                ' match and would be kept.
                If Not EscolaMultiMoeda AndAlso {"F142", "F143", "F144"}.Contains(letra) Then Continue For
                ' The key is read once and used both as the type's key and as the deduction's
                ' absence key, which keeps the two linked.
                Dim pk = CInt(r("Pk_Falta"))
                lista.Add(New DALDTOs.DTOFaltas With {
                    .PK_Falta = pk, .Letra = letra, .Descricao = Pessoal.FaltasService.Txt(r, "Descr"), .Cod_ME = Pessoal.FaltasService.Int(r, "CodME"),
                    .Desconto_TempoServ = New DALDTOs.DTOFaltaDescontoTempoServ(Pessoal.FaltasService.Int(r, "Pk_FaltaDescontaTempoServico"), pk,
                        Pessoal.FaltasService.Bool(r, "Antig30Mais"), Pessoal.FaltasService.Bool(r, "AntigTotal"), Pessoal.FaltasService.Bool(r, "Prog30Mais"),
                        Pessoal.FaltasService.Bool(r, "ProgTotal"), Pessoal.FaltasService.Bool(r, "Conc30Mais"), Pessoal.FaltasService.Bool(r, "ConcTotal"),
                        Pessoal.FaltasService.Bool(r, "AposentTotal"))})
            Next
            ' The list keeps the query's order by Pk_Falta, minus any skipped rows.
            Return lista
        End Function

        Public Function DaListaConvencoesMedicos() As List(Of DALDTOs.DTOConvencaoMedicos)
            ' The key is read with CInt, so it must not be NULL. The two text columns go through
            ' FaltasService.Txt.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Convencao, Convencao, NumConvencao FROM ConvencoesMedicos ORDER BY PK_Convencao").Rows.Cast(Of DataRow).Select(
                Function(r) New DALDTOs.DTOConvencaoMedicos With {.PK_Convencao = CInt(r(0)), .Convencao = Pessoal.FaltasService.Txt(r, "Convencao"), .NumConvencao = Pessoal.FaltasService.Txt(r, "NumConvencao")}).ToList
        End Function

    End Class

End Namespace
