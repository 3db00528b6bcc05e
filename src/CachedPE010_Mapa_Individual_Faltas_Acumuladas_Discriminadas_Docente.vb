' Exposes PE010_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Docente to the Crystal Reports
' cache through ICachedReport. CreateReport builds a new document per call and passes it this
' component's Site. The remaining members return fixed values, and their setters do nothing.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel
Imports System.Drawing

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedPE010_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Docente
    Inherits Component
    Implements ICachedReport
    ''' <summary>
    ''' No custom key is supplied: Nothing comes back for any request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim document As PE010_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Docente = New PE010_Mapa_Individual_Faltas_Acumuladas_Discriminadas_Docente()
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

    ''' <summary>
    ''' The value comes from CachedReportConstants.DEFAULT_TIMEOUT. Assigning to the property has no
    ''' effect because the setter is empty.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
End Class
