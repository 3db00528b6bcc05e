' Provides PE006_Boletim_Apresentacao documents to the Crystal Reports cache. Each CreateReport
' call builds a new instance sited in this component's container, and the cache settings are
' constants that assignments do not change.
Imports System.Drawing
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedPE006_Boletim_Apresentacao
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Returns Nothing whatever the request holds, so the request is never read.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim document As PE006_Boletim_Apresentacao = New PE006_Boletim_Apresentacao()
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
    ''' Always False, because the empty setter discards any assignment.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Reads the shared CachedReportConstants.DEFAULT_TIMEOUT each time, so changing that constant
    ''' changes every wrapper that returns it.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
End Class
