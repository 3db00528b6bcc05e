Imports InovarMais.Core

Namespace Global.InovarServices

    ''' <summary>The lists of values of the SIOE staff sheet (table SIOEListasValores: Lista, Id, Descricao) that the professional tab asks.</summary>
    Public Class SIOEService

        ''' <summary>
        ''' Reads one named list in Id order and builds a T for each row. The New and Valor
        ''' constraints let this one method fill Id and Descricao for any of the list classes below,
        ''' so each class only passes its list name.
        ''' </summary>
        Private Shared Function Lista(Of T As {New, Valor})(Nome As String) As List(Of T)
            Return SQL.Q(SQL.BdItem.Pessoal, "SELECT Id, Descricao FROM SIOEListasValores WHERE Lista = @lista ORDER BY Id", SQL.Parameter("lista", Nome)).Rows.Cast(Of DataRow).
                Select(Function(r) New T With {.Id = CInt(r(0)), .Descricao = CStr(r(1))}).ToList()
        End Function

        ''' <summary>A value of a SIOE list.</summary>
        Public Class Valor
            Public Property Id As Integer
            ''' <summary>
            ''' Starts as an empty string, so a Valor made without a list row has a description
            ''' rather than Nothing.
            ''' </summary>
            Public Property Descricao As String = ""
        End Class

        Public Class MotivoAlteracaoEntidadeOrigem
            Inherits Valor
            ''' <summary>
            ''' The list name passed matches the class name, and the same holds for the other two
            ''' lists.
            ''' </summary>
            Public Shared Function GetAll() As List(Of MotivoAlteracaoEntidadeOrigem)
                Return Lista(Of MotivoAlteracaoEntidadeOrigem)("MotivoAlteracaoEntidadeOrigem")
            End Function
        End Class

        Public Class MotivoEntradaEntidadeExercicioFuncoes
            Inherits Valor
            Public Shared Function GetAll() As List(Of MotivoEntradaEntidadeExercicioFuncoes)
                Return Lista(Of MotivoEntradaEntidadeExercicioFuncoes)("MotivoEntradaEntidadeExercicioFuncoes")
            End Function
        End Class

        Public Class TipoMudancaSituacao
            Inherits Valor
            Public Shared Function GetAll() As List(Of TipoMudancaSituacao)
                Return Lista(Of TipoMudancaSituacao)("TipoMudancaSituacao")
            End Function
        End Class

    End Class

End Namespace
