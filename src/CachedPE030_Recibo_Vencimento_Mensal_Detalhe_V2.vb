Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

' Simple cached report component that share the schema provider with the associated report
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedPE030_Recibo_Vencimento_Mensal_Detalhe_V2
    Inherits Component
    Implements ICachedReport

#Region " Component Designer generated code "

    Public Sub New()
        MyBase.New()

    End Sub

#End Region

#Region " ICachedReport interface implementation "

    ' Summary of GetCustomizedCacheKey.
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' The default cache key is generated based upon the report name and the parameter
        ' values.  To customize the cache key, insert code here to return a string based upon
        ' the RequestContext object passed into this method.
        ' For example, you may want a different report instance for each user.  In that case,
        ' you can use the initial request Current Identity.Name to generate the key.
        Return Nothing

    End Function

    ' Summary of CreateReport.
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As New PE030_Recibo_Vencimento_Mensal_Detalhe_V2()
        ' Hands this component's site to the report so both resolve services from one container;
        ' Nothing when this component is unsited.
        rpt.Site = Me.Site

        Return rpt
    End Function

    ''' <summary>
    ''' The setter discards its value, so this always returns the shared default; a subclass
    ''' override can give this detailed payslip its own expiry.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' If you wish to have the report have a different cache expiration, set it here.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set
        End Set
    End Property
    ''' <summary>
    ''' Always True and not Overridable, so neither assignment nor a subclass can turn caching off.
    ''' </summary>
    Public Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' If you wish to not use cache, set this to false.  It is true in this sample
            Return True
        End Get
        Set
        End Set
    End Property

    ''' <summary>
    ''' Assigning this has no effect; it always returns False, so credentials must come with the
    ''' ReportSource at run time.
    ''' </summary>
    Public Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            ' In order to set the database credentials specified in the ReportSource at runtime,
            ' set the ShareDBLogonInfo property to false.  Otherwise, leave it at true
            ' and DB Credentials will be populated from the CR Engine

            Return False
        End Get
        Set
        End Set
    End Property

#End Region


End Class
