' Lets the Crystal Reports cache build PE005_Ficha_Biografica reports through CreateReport, which
' returns a new document on each call. The properties give fixed answers: cacheable, no shared
' database logon, and the default timeout.
Imports System.Drawing
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedPE005_Ficha_Biografica
    Inherits Component
    Implements ICachedReport
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim document As PE005_Ficha_Biografica = New PE005_Ficha_Biografica()
        ' Copies this component's Site onto the new document before it is returned.
        document.Site = Me.Site
        Return document
    End Function

    ''' <summary>
    ''' The setter has no body, so any assigned value is dropped and the getter stays True.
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
