Namespace Global.InovarServices.Pessoal

    ''' <summary>The payroll correction helpers; the areas that call them add their members in AuxiliosService.&lt;area&gt;.vb.</summary>
    Partial Public Class AuxiliosService
    End Class

End Namespace
