' Wraps PE021_a_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Nao_Docente for the Crystal
' Reports cache. CreateReport returns a freshly built document that carries this component's Site.
' GetCustomizedCacheKey and the three properties return constants, so there is no state and no
' call order to respect.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedPE021_a_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Nao_Docente
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Returns Nothing for all requests; the argument is not used.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim document As PE021_a_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Nao_Docente = New PE021_a_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Nao_Docente()
        document.Site = Me.Site
        Return document
    End Function

    ''' <summary>
    ''' Always True, since the empty setter throws away whatever is assigned.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
End Class
