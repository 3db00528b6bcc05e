''' <summary>Fills the program's lists.</summary>
Public Class Gui

    ''' <summary>
    ''' Binds a combo box, or a grid's combo column or cell, to the rows of a table (or of a data
    ''' set's first table), showing one column and keeping another as the value.
    ''' </summary>
    Public Shared Sub FillCombo(ByVal Combo As Object, ByVal Dados As Object, ByVal ColunaTexto As String, ByVal ColunaValor As String)
        If TypeOf Dados Is DataSet Then Dados = CType(Dados, DataSet).Tables(0)
        Combo.DataSource = Nothing
        Combo.DisplayMember = ColunaTexto
        Combo.ValueMember = ColunaValor
        Combo.DataSource = Dados
    End Sub
End Class
