''' <summary>
''' Exposes the PE092_RelacaoReducoesHorarios report to the Crystal Reports caching layer, which
''' reads the settings below and calls CreateReport to get a document. Each property returns a fixed
''' value, and the empty setters make assignments have no effect.
''' </summary>
<System.Drawing.ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedPE092_RelacaoReducoesHorarios
	Inherits System.ComponentModel.Component
	Implements CrystalDecisions.ReportSource.ICachedReport

    Public Overridable Property IsCacheable() As Boolean  Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
		Get
			Return True
		End Get
		Set
		End Set
	End Property

    ''' <summary>
    ''' False keeps database logon details from being shared between cached copies of this report.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean  Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set
		End Set
	End Property

    Public Overridable Property CacheTimeOut() As TimeSpan  Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
		Get
			Return CrystalDecisions.ReportSource.CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
		End Set
	End Property

    ''' <summary>
    ''' Returns a fresh report object each time, carrying over this component's Site so container
    ''' services reach it.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument  Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Return New PE092_RelacaoReducoesHorarios() With {
            .Site = Site
        }
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String  Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
		Return Nothing
	End Function
End Class
