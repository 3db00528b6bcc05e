' Prints the monthly administrative discounts report as a PDF for the year and month chosen in the
' reporting helper. A click on cmdReport, or a call to Print, checks that both values are non-zero
' and then opens an EscolherFF dialog. The dialog's PodeImprimir event calls VerificaImpressao
' with the chosen FF number. VerificaImpressao reads the year and month again, fetches the rows
' from the service and passes them to ImprimeMapa, which fills the report template and exports it
' as the PDF stream sent to the browser.
#Region " ImportsDclarations "
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports InovarServices
Imports System
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports System.IO
Imports System.Web
Imports ICSharpCode
Imports ICSharpCode.SharpZipLib.Zip
#End Region

Public Class PE101
    Implements IAmReportButton

#Region " Web Form Designer Generated Code "

    Public Sub New()
        MyBase.New()
        'This call is required by the Web Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub


#End Region

#Region " IAmReportButton Interface "

#Region " PrintButtonsHelperForm "

    ''' <summary>
    ''' nome extenso do relatório
    ''' use: tooltip
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            ' Reads the long report name from the tooltip on cmdReport, so changing that tooltip
            ' changes what interface callers see.
            Return ToolTip1.GetToolTip(cmdReport)
        End Get
    End Property
    ''' <summary>
    ''' nome reduzido do relatório para botões
    ''' use: text dos builders
    ''' </summary>
    Public ReadOnly Property NomeReduzidoRelatorio As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return cmdReport.Text
        End Get
    End Property
    ''' <summary>
    ''' se IsNothing/True não pode aceder à impressao
    ''' </summary>
    Public ReadOnly Property SensivelRGPD As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Expose the shared behavior to print to reuse it when printing from Impressoes.aspx
    ''' </summary>
    Public Sub [Print]() Implements IAmReportButton.Print
        ' Fires the same Click handler a user would, so printing from outside goes through the
        ' same year/month check and dialog.
        cmdReport.PerformClick()
    End Sub

#End Region

#End Region

#Region " Control Events "
    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        Dim Ano As Integer = ReportingHelper.Reporting_MenuADM_AnoSeleccionado
        Dim Mês As Integer = ReportingHelper.Reporting_MenuADM_MesSeleccionado

        ' A zero from the helper means no year or month was chosen, so the dialog is not opened.
        If Ano = 0 Or Mês = 0 Then
            MostraMessageBox("Impressões", "Ano/Mês inválido.")
            Exit Sub
        End If

        Dim FrmEFF As New EscolherFF
        ' The handler is attached before ShowDialog so that the FF picked in the dialog reaches
        ' VerificaImpressao.
        AddHandler FrmEFF.PodeImprimir, AddressOf Me.VerificaImpressao
        FrmEFF.PopulateForm(Ano, Mês)
        FrmEFF.ShowDialog()

    End Sub

    ''' <summary>
    ''' querry à bd para imprimir
    ''' </summary>
    ''' <param name="FF"></param>
    Private Sub VerificaImpressao(ByVal FF As Integer)

        Dim ImprimeService As New InovarServices.Pessoal.ImpressoesServiceNew

        ' Year and month are read again from the helper because the event carries only FF.
        Dim Ano As Integer = ReportingHelper.Reporting_MenuADM_AnoSeleccionado
        Dim Mês As Integer = ReportingHelper.Reporting_MenuADM_MesSeleccionado
        Dim NomeMes As String = DaNomeMes(Mês, False)
        ' FF zero leaves the plain month name. For example, month 3 with FF 2 gives DaNomeMes(3,
        ' False) followed by " (FF.2)", which is the text placed in the report's Mes formula.
        If FF <> 0 Then
            NomeMes &= " (FF." & FF & ")"
        End If

        Dim DT As DataTable = ImprimeService.ImprimirMapa101(UserHelper.IDDaEscola, Ano, Mês, FF, UserHelper.EscolaPortuguesaAngola, UserHelper.EscolaNIFEscola)

        Dim CR As System.IO.Stream = Nothing
        ' A null or empty table skips the report and leaves CR as Nothing, so the no-data message
        ' is shown instead.
        If DT IsNot Nothing AndAlso DT.Rows.Count > 0 Then CR = ImprimeMapa(Ano, NomeMes, DT)

        If CR Is Nothing = False Then
            Me.SendFile(CR, "RelDescontosADM.pdf", DownloadContentType.PDF)
        Else
            MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If

    End Sub

    Private Function ImprimeMapa(ByVal Ano As Integer, ByVal Mes As String, ByVal DT As DataTable) As System.IO.Stream

        Dim MemStream As System.IO.Stream = Nothing

        Using x As New PE101_Relacao_Descontos_ADM

            ' Subreport 0 holds the logo table and school name, and subreport 1 holds the model
            ' code and school contacts. Each formula value is wrapped in single quotes so the
            ' report reads it as a string literal.
            x.Subreports(0).Database.Tables(0).SetDataSource(UserHelper.LogotiposRelatoriosDataTable)
            x.Subreports(0).DataDefinition.FormulaFields("NomeEscola").Text = "'" & FazTexto(UserHelper.EscolaNomeEscolaImpressao) & "'"

            x.Database.Tables(0).SetDataSource(DT)

            x.DataDefinition.FormulaFields("Ano").Text = "'" & Ano & "'"
            x.DataDefinition.FormulaFields("Mes").Text = "'" & Mes & "'"
            x.DataDefinition.FormulaFields("TipoDesconto").Text = "'ADM'"

            x.Subreports(1).DataDefinition.FormulaFields("NomeMod").Text = "'PE101'"
            x.Subreports(1).DataDefinition.FormulaFields("MoradaEscola").Text = "'" & FazTexto(UserHelper.EscolaMoradaEscola & " - " & UserHelper.EscolaCodigoPostalEscola) & "'"
            x.Subreports(1).DataDefinition.FormulaFields("TelEscola").Text = "'" & FazTexto(UserHelper.EscolaTelefoneEscola) & "'"
            x.Subreports(1).DataDefinition.FormulaFields("FaxEscola").Text = "'" & FazTexto(UserHelper.EscolaFaxEscola) & "'"
            x.Subreports(1).DataDefinition.FormulaFields("EmailEscola").Text = "'" & FazTexto(UserHelper.EscolaEmailEscola) & "'"

            ' The stream is kept in a variable declared outside the Using block, so it can still
            ' be returned after the report object is disposed.
            MemStream = x.ExportToStream(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat)

        End Using

        Return MemStream

    End Function

#End Region

End Class
