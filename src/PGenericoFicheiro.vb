' Sends a download from a user control. The caller first sets TipoDoc and TituloReport, then
' either passes a built Crystal report to Imprimir_PDF or sets CaminhoFicheiro and calls
' Imprimir_CaminhoFicheiro. TipoDoc sets both the export format and the download content type, and
' TituloReport is the file name.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Resources
Imports InovarMais.Core.Web
Imports CrystalDecisions.CrystalReports.Engine
Imports InovarServices
Imports InovarServices.CrystalReportsExtensions
Imports System
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Ext

Public Class PGenericoFicheiro
    Inherits UserControlBase

#Region "Properties"
    Private _CaminhoFicheiro As String
    ''' <summary>
    ''' Browsable(False) hides these properties from the designer's property grid, so they are set
    ''' only in code.
    ''' </summary>
    <System.ComponentModel.Browsable(False)>
    Public Property CaminhoFicheiro As String
        Get
            Return _CaminhoFicheiro
        End Get
        Set(ByVal value As String)
            _CaminhoFicheiro = value
        End Set
    End Property

    Private _TipoDoc As InovarMais.Core.Shared.DownloadContentType
    <System.ComponentModel.Browsable(False)>
    Public Property TipoDoc As InovarMais.Core.Shared.DownloadContentType
        Get
            Return _TipoDoc
        End Get
        Set(ByVal value As InovarMais.Core.Shared.DownloadContentType)
            _TipoDoc = value
        End Set
    End Property

    Private _TituloReport As String
    <System.ComponentModel.Browsable(False)>
    Public Property TituloReport As String
        Get
            Return _TituloReport
        End Get
        Set(ByVal value As String)
            _TituloReport = value
        End Set
    End Property


#End Region


#Region "GerarRelatorios"

    Public Sub Imprimir_PDF(crReportDocument As ReportDocument)

        Cursor = Cursors.WaitCursor

        ' The export format is TipoDoc mapped through ToCrystalFormat, so any TipoDoc other than
        ' PDF yields that format instead. The report document is not disposed here and stays with
        ' the caller.
        SendFile(crReportDocument.ExportToStream(TipoDoc.ToCrystalFormat), TituloReport, TipoDoc)


        Cursor = Cursors.Default
    End Sub

    Public Sub Imprimir_CaminhoFicheiro()

        Cursor = Cursors.WaitCursor

        ' Sends the file found at CaminhoFicheiro, naming the download TituloReport and typing it
        ' by TipoDoc.
        SendFile(CaminhoFicheiro, TituloReport, TipoDoc)


        Cursor = Cursors.Default
    End Sub
#End Region

End Class
