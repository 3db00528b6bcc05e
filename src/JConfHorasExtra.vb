''' <summary>
''' Passes the integer mes unchanged to CtrConfHorasExtra1.PopulateForm, adding no logic of its own.
''' </summary>
Public Class JConfHorasExtra

    Public Sub PopulateForm(ByVal mes As Integer)
        CtrConfHorasExtra1.PopulateForm(mes)
    End Sub
End Class
