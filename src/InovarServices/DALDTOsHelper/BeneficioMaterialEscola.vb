Imports System.Runtime.CompilerServices

Namespace Global.InovarServices.DALDTOsHelper

    ''' <summary>Who the Escola Digital kit a staff member received is for.</summary>
    Public Enum BeneficioMaterialEscola
        NA = 0
        Aluno = 1
        Professor = 2
        NaoClassificado = 3
    End Enum

    Public Module BeneficioMaterialEscolaExtensions

        ''' <summary>The name the kit combo shows.</summary>
        <Extension>
        Public Function GetName(Valor As BeneficioMaterialEscola) As String
            Select Case Valor
                Case BeneficioMaterialEscola.Aluno : Return "Aluno"
                Case BeneficioMaterialEscola.Professor : Return "Professor"
                Case BeneficioMaterialEscola.NaoClassificado : Return "Não classificado"
                Case Else : Return "Não aplicável"
            End Select
        End Function

    End Module

End Namespace
