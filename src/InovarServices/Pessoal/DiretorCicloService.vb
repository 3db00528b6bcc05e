Imports InovarMais.Core

Namespace Global.InovarServices.Pessoal

    ''' <summary>The cycle directors and their teachers (DiretoresCiclo, DiretoresCicloDocentes).</summary>
    Partial Public Class DiretorCicloService

        ''' <summary>Every director with their teachers, by name.</summary>
        Public Function GetDiretoresCiclo() As List(Of DALDTOsPESSOAL.DTODiretorCiclo)
            ' Loads every director-teacher link once, so that the directors' query below can group
            ' them in memory instead of querying once per director. The LEFT JOIN keeps links
            ' whose Pessoal row is missing, giving them number 0 and an empty name.
            Dim docentes = SQL.Q(SQL.BdItem.Pessoal, "SELECT d.Pk_DiretorCicloDocente, d.Fk_DiretorCiclo, d.Fk_Pessoal, IFNULL(p.Numproc, 0), IFNULL(p.Nome, '') FROM DiretoresCicloDocentes d " &
                                 "LEFT JOIN Pessoal p ON p.PK_Pessoal = d.Fk_Pessoal ORDER BY p.Nome").Rows.Cast(Of DataRow).ToList()
            ' Each director's DTO takes the teacher rows whose Fk_DiretorCiclo (column 1) equals
            ' its key (column 0). Where keeps the name order of the list above. A director with no
            ' teachers gets an empty list.
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT d.Pk_DiretorCiclo, d.Fk_Pessoal, IFNULL(p.Nome, '') FROM DiretoresCiclo d LEFT JOIN Pessoal p ON p.PK_Pessoal = d.Fk_Pessoal ORDER BY p.Nome").Rows.
                Cast(Of DataRow).Select(Function(r) New DALDTOsPESSOAL.DTODiretorCiclo(CInt(r(0)), CInt(r(1)), CStr(r(2)),
                    docentes.Where(Function(x) CInt(x(1)) = CInt(r(0))).Select(Function(x) New DALDTOsPESSOAL.DTODiretorCicloDocente(CInt(x(0)), CInt(x(2)), CInt(x(3)), CStr(x(4)))).ToList())).ToList()
        End Function

        ''' <summary>Saves the director (new when its key is 0) and adds the teachers not saved yet.</summary>
        Public Sub SaveDiretorCiclo(dto As DALDTOsPESSOAL.DTODiretorCiclo, utilizadorLog As String)
            ' Key 0 marks a director that is not yet in the table.
            If dto._PKDiretorCiclo = 0 Then
                ' The new key is read back with LAST_INSERT_ID in the same command and written
                ' into the DTO. The teacher inserts below link to it, and a second save of the
                ' same DTO updates instead of inserting.
                dto._PKDiretorCiclo = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO DiretoresCiclo (Fk_Pessoal) VALUES (@p); SELECT LAST_INSERT_ID();", SQL.Parameter("p", dto._FKPessoal)).Rows(0)(0))
            Else
                SQL.X(SQL.BdItem.Pessoal, "UPDATE DiretoresCiclo SET Fk_Pessoal = @p WHERE Pk_DiretorCiclo = @pk", SQL.Parameter("p", dto._FKPessoal), SQL.Parameter("pk", dto._PKDiretorCiclo))
            End If
            ' Only teachers with key 0 are inserted. Teachers already saved are left untouched,
            ' and none is deleted by this method.
            For Each d In dto._ListaDocentes.Where(Function(x) x._PKDiretorCicloDocente = 0)
                ' The returned key is stored in the teacher DTO, so saving the same DTO again does
                ' not insert it twice.
                d._PKDiretorCicloDocente = CInt(SQL.Q(SQL.BdItem.Pessoal, "INSERT INTO DiretoresCicloDocentes (Fk_DiretorCiclo, Fk_Pessoal) VALUES (@d, @p); SELECT LAST_INSERT_ID();",
                                                      SQL.Parameter("d", dto._PKDiretorCiclo), SQL.Parameter("p", d._FKPessoal)).Rows(0)(0))
            Next
        End Sub

        Public Sub DeleteDiretorCiclo(pkDiretorCiclo As Integer, nome As String, utilizadorLog As String)
            ' The director's teachers are deleted before the director, in one command, so no
            ' teacher row is left pointing at a removed director.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM DiretoresCicloDocentes WHERE Fk_DiretorCiclo = @pk; DELETE FROM DiretoresCiclo WHERE Pk_DiretorCiclo = @pk", SQL.Parameter("pk", pkDiretorCiclo))
        End Sub

        Public Sub DeleteDiretorCicloDocente(pkDiretorCicloDocente As Integer, nome As String, utilizadorLog As String)
            ' Removes a single director-teacher link; the director and the teacher's Pessoal row
            ' stay.
            SQL.X(SQL.BdItem.Pessoal, "DELETE FROM DiretoresCicloDocentes WHERE Pk_DiretorCicloDocente = @pk", SQL.Parameter("pk", pkDiretorCicloDocente))
        End Sub

    End Class

End Namespace
