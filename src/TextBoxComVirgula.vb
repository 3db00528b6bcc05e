''' <summary>
''' A text box for amounts written the Portuguese way: the point key types the decimal comma,
''' and only digits, one comma and a leading minus sign are taken.
''' </summary>
Public Class TextBoxComVirgula
    Inherits Gizmox.WebGUI.Forms.TextBox

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "."c Then e.KeyChar = ","c
        If Not AceitaTecla(Me.Text, Me.SelectionStart, Me.SelectionLength, e.KeyChar) Then e.Handled = True
        MyBase.OnKeyPress(e)
    End Sub

    ''' <summary>Whether typing Tecla over the selection of Texto keeps it a decimal being written.</summary>
    Friend Shared Function AceitaTecla(ByVal Texto As String, ByVal Inicio As Integer, ByVal Tamanho As Integer, ByVal Tecla As Char) As Boolean
        If Char.IsControl(Tecla) OrElse Char.IsDigit(Tecla) Then Return True
        Dim Resto As String = Texto.Remove(Inicio, Tamanho)
        If Tecla = ","c Then Return Not Resto.Contains(",")
        If Tecla = "-"c Then Return Inicio = 0 AndAlso Not Resto.Contains("-")
        Return False
    End Function
End Class
