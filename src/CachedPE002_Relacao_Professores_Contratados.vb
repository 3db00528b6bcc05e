' Wraps the PE002_Relacao_Professores_Contratados report in a Crystal Reports cache component. The
' caller asks CreateReport for a fresh document and reads the fixed cache settings from the three
' properties. No state is kept between calls.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedPE002_Relacao_Professores_Contratados
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' Ignores the request and returns Nothing on every call, so no custom key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim document As PE002_Relacao_Professores_Contratados = New PE002_Relacao_Professores_Contratados()
        ' Hands this component's Site to the new document so that both sit in the same container.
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
