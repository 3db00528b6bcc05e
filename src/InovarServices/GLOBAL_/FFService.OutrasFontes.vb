Namespace Global.InovarServices.GLOBAL_

    ''' <summary>The other funding sources of the Mod. RF3 funds request: 113, 119 and 121 other State revenue, 129 cooperativism, 153 solidarity, 282 insurance subsidy, 288 the GPS project.</summary>
    Partial Public Class FFService

        ''' <summary>
        ''' The integer 113 becomes the string "113" through the implicit conversion the String
        ''' return type asks for. The year and the school's tax number do not change it.
        ''' </summary>
        Public Shared Function GetFF_113(Ano As Integer, NIFEscola As String) As String
            Return 113
        End Function

        ''' <summary>
        ''' The result is the text "119" whatever the year and school.
        ''' </summary>
        Public Shared Function GetFF_119(Ano As Integer, NIFEscola As String) As String
            Return 119
        End Function

        ''' <summary>
        ''' The result is the text "121" whatever the year and school.
        ''' </summary>
        Public Shared Function GetFF_121(Ano As Integer, NIFEscola As String) As String
            Return 121
        End Function

        ''' <summary>
        ''' The result is the text "129" whatever the year and school.
        ''' </summary>
        Public Shared Function GetFF_129(Ano As Integer, NIFEscola As String) As String
            Return 129
        End Function

        ''' <summary>
        ''' The result is the text "153" whatever the year and school.
        ''' </summary>
        Public Shared Function GetFF_153(Ano As Integer, NIFEscola As String) As String
            Return 153
        End Function

        ''' <summary>
        ''' The result is the text "282" whatever the year and school.
        ''' </summary>
        Public Shared Function GetFF_282(Ano As Integer, NIFEscola As String) As String
            Return 282
        End Function

        ''' <summary>
        ''' The result is the text "288" whatever the year and school.
        ''' </summary>
        Public Shared Function GetFF_288(Ano As Integer, NIFEscola As String) As String
            Return 288
        End Function

    End Class

End Namespace
