Namespace Global.InovarServices.DALDTOs

    ''' <summary>A generic item of a combo box list: its key and the text shown.</summary>
    Public Class DTOGenericoComboBoxListas
        Public Property PK_Tabela As Integer
        Public Property Descricao_Valor As String = ""
    End Class

End Namespace
