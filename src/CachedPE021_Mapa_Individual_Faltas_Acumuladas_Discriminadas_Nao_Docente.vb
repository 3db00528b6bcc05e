' Serves as the cache wrapper for
' PE021_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Nao_Docente. CreateReport makes a new
' report object each time and sites it with this component. The properties tell the Crystal
' Reports cache to store the report, not to share database logon, and to use the default timeout.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedPE021_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Nao_Docente
    Inherits Component
    Implements ICachedReport
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        ' A new instance is built on each call, so callers never get the same document object back
        ' from this method.
        Dim document As PE021_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Nao_Docente = New PE021_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Nao_Docente()
        document.Site = Me.Site
        Return document
    End Function

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Fixed at False; assignments are discarded.
    ''' </summary>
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
