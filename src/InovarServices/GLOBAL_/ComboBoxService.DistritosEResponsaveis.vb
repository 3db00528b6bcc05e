Imports InovarMais.Core

Namespace Global.InovarServices.GLOBAL_

    ''' <summary>Lists for the program's combo boxes.</summary>
    Partial Public Class ComboBoxService

        ''' <summary>The districts (Me_Distrito), by name.</summary>
        Public Function DaListaDistritos() As List(Of DALDTOs.DTODistrito)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_MEDistrito, Distrito, Codigo FROM Me_Distrito ORDER BY Distrito")
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DALDTOs.DTODistrito With {.PK_Distrito = CInt(r(0)), .Distrito = If(IsDBNull(r(1)), "", CStr(r(1))), .Codigo_ME = If(IsDBNull(r(2)), "", CStr(r(2)))}).ToList()
        End Function

        ''' <summary>The municipalities of a district (Me_Concelho), by name.</summary>
        Public Function DaListaConcelhos(idDistrito As Integer) As List(Of DALDTOs.DTOConcelho)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_MEConcelho, Concelho FROM Me_Concelho WHERE Fk_MEDistrito = @d ORDER BY Concelho", SQL.Parameter("d", idDistrito))
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DALDTOs.DTOConcelho With {.PK_Concelho = CInt(r(0)), .Concelho = If(IsDBNull(r(1)), "", CStr(r(1)))}).ToList()
        End Function

        ''' <summary>The parishes of a municipality (Me_Freguesia), by name.</summary>
        Public Function DaListaFreguesias(idConcelho As Integer) As List(Of DALDTOs.DTOFreguesia)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT Pk_MEFreguesia, Freguesia FROM Me_Freguesia WHERE Fk_MEConcelho = @c ORDER BY Freguesia", SQL.Parameter("c", idConcelho))
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DALDTOs.DTOFreguesia With {.PK_Freguesia = CInt(r(0)), .Freguesia = If(IsDBNull(r(1)), "", CStr(r(1)))}).ToList()
        End Function

        ''' <summary>The staff who can be named responsible (number and name), leaving out pkPessoal; with soUtilizadores, only those linked to a user of the program.</summary>
        Public Function DaListaFuncionariosResponsaveis(pkPessoal As Integer, soUtilizadores As Boolean) As List(Of DALDTOs.DTOGenericoComboBoxListas)
            Dim dt = SQL.Q(SQL.BdItem.Pessoal, "SELECT PK_Pessoal, CONCAT(IFNULL(Numproc, ''), ' - ', IFNULL(Nome, '')) FROM Pessoal WHERE PK_Pessoal <> @pk" &
                           " AND (@u = 0 OR IFNULL(Fk_TabelaUtilizadores, 0) > 0) ORDER BY Nome", SQL.Parameter("pk", pkPessoal), SQL.Parameter("u", soUtilizadores))
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) New DALDTOs.DTOGenericoComboBoxListas With {.PK_Tabela = CInt(r(0)), .Descricao_Valor = CStr(r(1))}).ToList()
        End Function

    End Class

End Namespace
