' Stand-in for Telerik's ASP.NET controls (Telerik.Web.UI): RadGrid as a GridView that makes one bound column per column of its data (raising ColumnCreated; values formatted, not HTML-encoded, as RadGrid's bound columns do) and binds itself before rendering; the script and AJAX managers as plain ones.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.Telerik.Web.UI

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    ''' <summary>Partial-page updates are left to the page's UpdatePanel; this control renders nothing.</summary>
    Public Class RadAjaxManager
        Inherits Control
    End Class

    Public Class GridResizing
        Public Property AllowResizeToFit As Boolean
    End Class

    Public Class GridClientSettings
        Public ReadOnly Property Resizing As New GridResizing
    End Class

    Public Class GridBoundColumn
        Inherits BoundField

        Public Sub New()
            HtmlEncode = False
        End Sub

        Public Property DataType As Type
        Public Property FilterControlWidth As Unit
    End Class

    Public Class GridColumnCreatedEventArgs
        Inherits EventArgs

        Public Sub New(column As DataControlField)
            Me.Column = column
        End Sub

        Public ReadOnly Property Column As DataControlField
    End Class

    Public Class RadGrid
        Inherits GridView
        Private _ligado As Boolean

        Public Event ColumnCreated(sender As Object, e As GridColumnCreatedEventArgs)

        Public Sub New()
            AutoGenerateColumns = False
        End Sub

        Public ReadOnly Property ClientSettings As New GridClientSettings

        ''' <summary>A grid given data and not yet bound binds itself, as RadGrid does.</summary>
        Protected Overrides Sub OnPreRender(e As EventArgs)
            If DataSource IsNot Nothing AndAlso Not _ligado Then DataBind()
            MyBase.OnPreRender(e)
        End Sub

        Protected Overrides Sub PerformDataBinding(data As IEnumerable)
            _ligado = True
            Dim tabela = If(TryCast(DataSource, DataTable), TryCast(DataSource, DataView)?.Table)
            If tabela IsNot Nothing AndAlso Columns.Count = 0 Then
                For Each c As DataColumn In tabela.Columns
                    Dim coluna As New GridBoundColumn With {.DataField = c.ColumnName, .HeaderText = c.ColumnName, .DataType = c.DataType}
                    RaiseEvent ColumnCreated(Me, New GridColumnCreatedEventArgs(coluna))
                    Columns.Add(coluna)
                Next
            End If
            MyBase.PerformDataBinding(data)
        End Sub
    End Class

End Namespace
