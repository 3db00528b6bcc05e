Namespace Global.InovarDal.DALMISI

    ''' <summary>Table names of the Misi database.</summary>
    Public NotInheritable Class Tables
        Public Const TipoContratoME_Misi As String = "TipoContratoME_Misi"
    End Class

End Namespace
