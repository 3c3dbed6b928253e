Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.ComponentModel
''' <summary>
''' Viewer-facing wrapper that creates a new A_ATT001 on each CreateReport call; every setter
''' ignores writes.
''' </summary>
<System.Drawing.ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedA_ATT001
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Indicates if the report should be cached.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing the report must be cacheable
        End Set
    End Property

    ''' <summary>
    ''' ShareDBLogonInfo should be false, since each user will have different logon info
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Do nothing this property should be false
        End Set
    End Property

    ''' <summary>
    ''' Set the CacheTimeOut value.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout comes from the library default, and assigning a value has no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Create the report object used to generate the cached data.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim report As A_ATT001
        report = New A_ATT001
        ' Passing Site on lets the new report reach the same container services as this component.
        report.Site = Site
        Return report
    End Function

    ''' <summary>
    ''' Generate the customized cache key.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        ' No customized key is built, so Nothing is returned for every request.
        Dim key As String = Nothing 
        Return key
    End Function

End Class
