Imports CrystalDecisions.CrystalReports.Engine

''' <summary>The header and footer subreports most of the program's Crystal reports share.</summary>
Friend Module Seccoes

    ''' <summary>Header: the logos' table and the school's name.</summary>
    Friend Function Cabecalho() As ReportDocument
        Return New ReportDocument("Cabecalho.rpt", 1, "NomeEscola")
    End Function

    ''' <summary>Footer: the report's code and the school's address and contacts.</summary>
    Friend Function Rodape() As ReportDocument
        Return New ReportDocument("Rodape.rpt", 0, "NomeMod, MoradaEscola, TelEscola, FaxEscola, EmailEscola")
    End Function
End Module
