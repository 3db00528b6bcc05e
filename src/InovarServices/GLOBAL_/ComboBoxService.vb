Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>The lists the program's combo boxes show.</summary>
    Partial Public Class ComboBoxService

        ''' <summary>The school's civil years with their school years, oldest first.</summary>
        Public Function DaListaAnosCivisLectivos() As List(Of DALDTOs.DTOAnoLectivoAnoCivil)
            Dim lista As New List(Of DALDTOs.DTOAnoLectivoAnoCivil)
            For Each r As DataRow In SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_VencimentosAnosCivis, AnoCivil, AnoActivo, AnoLectivo, AnoLectivoActivo FROM VencimentosAnosCivis ORDER BY AnoCivil").Rows
                lista.Add(New DALDTOs.DTOAnoLectivoAnoCivil(CInt(r(0)), CInt(r(1)), CBool(r(2)), CStr(r(3)), CBool(r(4))))
            Next
            Return lista
        End Function

    End Class

End Namespace
