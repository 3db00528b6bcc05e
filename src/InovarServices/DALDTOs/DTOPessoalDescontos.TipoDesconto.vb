Namespace Global.InovarServices.DALDTOs

    Partial Public Class DTOPessoalDescontos

        ''' <summary>The kind of the person's deduction line: 2 a benefit, any other value a normal debit (TabVencimento.ActualizaDescontos matches only debits).</summary>
        Public Property FKTipoDesconto As Integer

    End Class

End Namespace
