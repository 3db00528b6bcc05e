' Fills a Telerik RadGrid from a SQL query kept as embedded text, picking one of two query files
' based on a database check. Placeholder prefixes in the query are rewritten to the configured
' database names before the query runs. As the grid creates columns from the data, each bound
' column is formatted.
Option Strict Off
Option Explicit On
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports InovarDal.SubSonicHelper.DataBaseName

Partial Public Class Filtros
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        RadGrid1.ClientSettings.Resizing.AllowResizeToFit = True

        Dim sg = New InovarServices.GLOBAL_.UtilService

        Dim strsql As String = ""

        ' When the check returns True, the alternate query file is loaded; the two files are read
        ' through different loader classes.
        If sg.CheckPessoalDataBaseSQL2000 Then
            strsql = EmbededResourceLoader.LoadEmbeddedText("IdentificacaoSemXml_ToRadGrid.txt")
        Else
            strsql = InovarMais.Core.EmbeddedResourceLoader.LoadEmbeddedText("Identificacao_ToRadGrid.txt")

        End If

        ' Replacing the prefix with "<name>.dbo." lets one query reach tables in both configured
        ' databases; for example, "CNNInovarMISI.X" becomes "<Misi name>.dbo.X".
        strsql = Replace(strsql, "CNNInovarPessoal.", SubsonicProviderHelpers.Pessoal & ".dbo.")
        strsql = Replace(strsql, "CNNInovarMISI.", SubsonicProviderHelpers.Misi & ".dbo.")
        RadGrid1.DataSource = InovarMais.Core.SQL.Q(InovarDal.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strsql, InovarMais.Core.SQL.EmptyParam)
    End Sub

    Protected Sub RadGrid1_ColumnCreated(sender As Object, e As GridColumnCreatedEventArgs) Handles RadGrid1.ColumnCreated
        Dim boundColumn As GridBoundColumn = TryCast(e.Column, GridBoundColumn)

        If boundColumn IsNot Nothing Then

            Dim uniqueName As String = boundColumn.HeaderText

            ' By default, cell text is wrapped in nobr so it stays on one line.
            boundColumn.DataFormatString = "<nobr>{0}</nobr>"

            If boundColumn.DataType Is GetType(DateTime) Then

                ' Date columns drop the nobr wrapper and show the short date pattern instead.
                boundColumn.DataFormatString = "{0:d}"


            ElseIf boundColumn.DataType Is GetType(Double) Or boundColumn.DataType Is GetType(Integer) Then

                ' Double and Integer columns get a narrower 80-pixel filter box.
                boundColumn.FilterControlWidth = Unit.Pixel(80)

            End If
        End If
    End Sub
End Class
