Namespace Global.InovarServices.Pessoal

    ''' <summary>The payroll correction helpers; its members are in the pieces AuxiliosService.*.vb.</summary>
    Partial Public Class AuxiliosService
    End Class

End Namespace
