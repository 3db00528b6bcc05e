Partial Class TabGerais
    Inherits Pessoal.UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

End Class
