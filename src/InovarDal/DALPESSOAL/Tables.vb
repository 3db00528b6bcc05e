Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>Table names of the Pessoal database.</summary>
    Public NotInheritable Class Tables
        ''' <summary>
        ''' Plain string constants: a renamed database or table must be changed here by hand; Sae
        ''' matches the table name in Sae.Schema.
        ''' </summary>
        Public Const Pessoal As String = "Pessoal"
        Public Const Dre As String = "Dre"
        Public Const Me_Distrito As String = "Me_Distrito"
        Public Const Orgao As String = "Orgao"
        Public Const Sae As String = "Sae"
    End Class

End Namespace
