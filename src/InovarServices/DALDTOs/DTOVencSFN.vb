Namespace Global.InovarServices.DALDTOs

    ''' <summary>The holiday (F) and Christmas (N) subsidies of a salary, current and retroactive.</summary>
    Public Class DTOVencSFN

        ''' <summary>
        ''' Each subsidy is kept as days, twelfths and total. F is holiday and N is Christmas, and R
        ''' and RAnt mark the two retroactive groups of each.
        ''' </summary>
        Public Property Dias_F As Double
        Public Property Duodecimos_F As Double
        Public Property Total_F As Double
        Public Property Dias_N As Double
        Public Property Duodecimos_N As Double
        Public Property Total_N As Double
        Public Property Dias_RF As Double
        Public Property Duodecimos_RF As Double
        Public Property Total_RF As Double
        Public Property Dias_RN As Double
        Public Property Duodecimos_RN As Double
        Public Property Total_RN As Double
        Public Property Dias_RAntF As Double
        Public Property Duodecimos_RAntF As Double
        Public Property Total_RAntF As Double
        Public Property Dias_RAntN As Double
        Public Property Duodecimos_RAntN As Double
        Public Property Total_RAntN As Double
        ''' <summary>
        ''' Base subsidy, base-pay value and other income are each split into a holiday figure and a
        ''' Christmas figure.
        ''' </summary>
        Public Property SubsidioBase_Ferias As Double
        Public Property SubsidioBase_Natal As Double
        Public Property ValorVencBase_Ferias As Double
        Public Property ValorVencBase_Natal As Double
        Public Property OutrosRendimentos_Ferias As Double
        Public Property OutrosRendimentos_Natal As Double
        ''' <summary>
        ''' Only the Christmas side has its own count of days worked.
        ''' </summary>
        Public Property DiasTrabalho_Natal As Double
        ''' <summary>
        ''' The changes follow the same split as in the base-pay rubric: mandatory or optional,
        ''' holiday or Christmas, and current year or earlier years. That gives eight Doubles.
        ''' </summary>
        Public Property AlteracoesObrigatorias_F As Double
        Public Property AlteracoesObrigatorias_N As Double
        Public Property AlteracoesFacultativas_F As Double
        Public Property AlteracoesFacultativas_N As Double
        Public Property AlteracoesObrigatoriasF_AnosAnteriores As Double
        Public Property AlteracoesObrigatoriasN_AnosAnteriores As Double
        Public Property AlteracoesFacultativasF_AnosAnteriores As Double
        Public Property AlteracoesFacultativasN_AnosAnteriores As Double
        ''' <summary>
        ''' This flag starts False and marks the holiday pay as already paid.
        ''' </summary>
        Public Property _FeriasJAPagas As Boolean

    End Class

End Namespace
