' Builds the PE033 bank relation report for a selected year and month as one merged PDF download.
' A click validates the period, copies school and user details into fields, then takes one of two
' paths. On the normal path, an FF picker dialog starts a progress-bar task (GeraMapa) that
' renders one PE033 PDF per bank table and a PE034 summary in front. When the task finishes,
' MostraResultados shows either the error or the download. On the multi-currency path, the same
' two reports are built synchronously, first for EURO and then for the school's second currency.
Imports Telerik.Reporting.Processing
Imports System.Linq
Imports Gizmox.WebGUI.Forms
Imports Pessoal.Utils
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports InovarServices.Pessoal
Imports InovarServices.GLOBAL_
Imports InovarMais.Core.Web.Utils
Imports Pessoal.ReportingHelper
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Public Class PE33
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' Period and FF choice for the current run, set by cmdReport_Click and VerificaImpressao and
    ''' read by GeraMapa and the report builders; an _FF of 0 leaves the FF suffix off the month
    ''' text.
    ''' </summary>
    Private _Ano As Integer = 0
    Private _Mes As Integer = 0
    Private _FF As Integer = 0
    ''' <summary>
    ''' Holds the text of an exception thrown while starting the progress task; MostraResultados
    ''' shows it instead of the PDFs when it is not blank.
    ''' </summary>
    Private _ErroBarraProgresso As String = ""
    ''' <summary>
    ''' PDFs collected by GeraMapa in bank order, with the PE034 summary inserted at index 0 so it
    ''' becomes the first page of the merged file.
    ''' </summary>
    Private _ListaPDF As New List(Of System.IO.Stream)
    Private _LogUtilizadorIP As String = ""
    Private _IDDaEscola As Integer = 0
    Private _LogotiposRelatoriosDataTable As New System.Data.DataTable

    'Campos Linguagem Escola
    Private _EscolaNomeEscolaImpressao As String = ""
    Private _EscolaMoradaEscola As String = ""
    Private _EscolaCodigoPostalEscola As String = ""
    Private _EscolaTelefoneEscola As String = ""
    Private _EscolaFaxEscola As String = ""
    Private _EscolaEmailEscola As String = ""
    ''' <summary>
    ''' Display names for the FF111, FF123 and FF242 columns, fetched per year or year and month at
    ''' click time and passed to the summary report.
    ''' </summary>
    Private _NomeFF111 As String = ""
    Private _NomeFF123 As String = ""
    Private _NomeFF242 As String = ""
    Private PBar As TaskBarEx.FrmProgressBar

    ''' <summary>
    ''' The tooltip and button text double as the long and short report names exposed through
    ''' IAmReportButton.
    ''' </summary>
    Public ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    Public ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
        Get
            Return Me.cmdReport.Text
        End Get
    End Property

    Public ReadOnly Property SensivelRGPD() As Boolean Implements IAmReportButton.SensivelRGPD
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Clicks the button, so callers from outside run the same validation and dialog flow as a user
    ''' click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReport.Click
        Dim Ano As Integer = Reporting_Bancos_AnoSeleccionado
        Dim Mes As Integer = Reporting_Bancos_MesSeleccionado

        ' Either value being 0 aborts before any service is called or any field is changed.
        If Ano = 0 Or Mes = 0 Then
            MostraMessageBox("Impressões", "Não indicou o Ano/Mês")
            Exit Sub
        End If

        ' School details, logos, IP and school id are copied into fields here, so the report
        ' builders later read these copies and not UserHelper.
        _Ano = Ano
        _Mes = Mes
        _NomeFF111 = FFService.GetFF_111(Ano, "")
        _NomeFF123 = FFService.GetFF_123(Ano, _Mes, "")
        _NomeFF242 = InovarServices.Pessoal.UtilVencimentosService.GetFF242(Ano)


        'Campos Linguagem Escola
        _EscolaNomeEscolaImpressao = UserHelper.EscolaNomeEscolaImpressao
        _EscolaMoradaEscola = UserHelper.EscolaMoradaEscola
        _EscolaCodigoPostalEscola = UserHelper.EscolaCodigoPostalEscola
        _EscolaTelefoneEscola = UserHelper.EscolaTelefoneEscola
        _EscolaFaxEscola = UserHelper.EscolaFaxEscola
        _EscolaEmailEscola = UserHelper.EscolaEmailEscola

        _LogotiposRelatoriosDataTable = UserHelper.LogotiposRelatoriosDataTable
        _LogUtilizadorIP = UserHelper.LogUtilizadorIP
        _IDDaEscola = UserHelper.IDDaEscola

        ' Schools with multi-currency skip the FF dialog and progress bar entirely, and report
        ' straight away in two currencies.
        If UserHelper.EscolaMultiMoeda Then
            PrintMultiMoeda()
            Exit Sub
        End If

        Dim F As New Pessoal.EscolherFF
        ' The dialog raises PodeImprimir with the chosen FF, which starts the progress task from
        ' inside the modal flow.
        AddHandler F.PodeImprimir, AddressOf VerificaImpressao
        F.PopulateForm(Ano, Mes)
        F.ShowDialog()
    End Sub

    Private Sub VerificaImpressao(ByVal FF As Integer)
        _FF = FF
        ' Each run starts with a new PDF list and a cleared error, so results from a previous run
        ' are never merged or shown again.
        _ListaPDF = New System.Collections.Generic.List(Of System.IO.Stream)
        _ErroBarraProgresso = ""
        AbreProgress()
    End Sub

    Private Sub AbreProgress()
        ' The IP is part of the progress-bar key, which keeps one user's print task apart from
        ' another's.
        PBar = New TaskBarEx.FrmProgressBar("PRINT_PE033" & _LogUtilizadorIP, True)
        PBar.SetTitle("PE033")
        ' The completion callback is registered before RunTask, so MostraResultados runs once the
        ' task ends.
        PBar.Terminou(AddressOf MostraResultados)
        Try
            PBar.RunTask(AddressOf GeraMapa)
        Catch ex As Exception
            _ErroBarraProgresso = ex.ToString()
        End Try
    End Sub

    Private Sub GeraMapa()


        Me.Cursor = Cursors.WaitCursor

        Dim I As New InovarServices.Pessoal.ImpressoesService
        Dim U As New UtilVencimentosService
        Dim UT As New UtilService

        ' For example, with _FF = 2 this yields the month name followed by " / FF 2"; with _FF = 0
        ' it yields the month name alone.
        Dim MesTexto As String = U.DaNomeMesVencimento(_Mes, False, False) & If(_FF = 0, "", " / FF " & _FF)

        ' The service returns one table per bank followed by one final table; the loop below
        ' renders the bank tables and the final one feeds the PE034 summary.
        Dim DT As List(Of DataTable) = I.ImprimirMapa033(_IDDaEscola, _Ano, _Mes, _FF)


        If PBar IsNot Nothing Then
            ' With 4 tables the range is 1 to 5 while progress is reported only for items 1 to 3,
            ' one per bank table.
            PBar.SetMinMaxProgressBar(1, DT.Count + 1)
        End If

        Dim Item As Integer = 1
        Dim FuncFF111 As Integer = 0
        Dim FuncFF123 As Integer = 0
        Dim FuncFF242 As Integer = 0
        Dim FuncFFTodas As Integer = 0
        Dim ValorFF111 As Double = 0
        Dim ValorFF123 As Double = 0
        Dim ValorFF242 As Double = 0
        Dim ValorFFTodas As Double = 0
        Dim ListaFF111 As New System.Collections.Generic.List(Of String)
        Dim ListaFF123 As New System.Collections.Generic.List(Of String)
        Dim ListaFF242 As New System.Collections.Generic.List(Of String)

        ' Stops at Count - 2, so the last table is left for the summary report.
        For i1 = 0 To DT.Count - 2
            Dim Funcionario As String = ""
            Dim PDF As Stream = Nothing

            ' Rows funded by FF111 alone; their bank names are remembered and each row adds 1 to
            ' the count and its Importancia to the total.
            For Each DR As DataRow In DT(i1).Select("FF111 <> 0 AND FF123 = 0 AND FF242 = 0")
                ' Funcionario keeps the name from the first matching row and is used only in the
                ' progress message.
                Funcionario = DR.Try("NomeFuncionario", "")
                ListaFF111.Add(DR.Try("NomeBanco", ""))
                FuncFF111 += 1
                ValorFF111 += UT.TryGetValue(Of Double)(DR("Importancia"), 0)
            Next

            For Each DR As DataRow In DT(i1).Select("FF111 = 0 AND FF123 <> 0 AND FF242 = 0")
                If Trim(Funcionario) = "" Then
                    Funcionario = DR.Try("NomeFuncionario", "")
                End If
                ListaFF123.Add(DR.Try("NomeBanco", ""))
                FuncFF123 += 1
                ValorFF123 += UT.TryGetValue(Of Double)(DR("Importancia"), 0)
            Next

            For Each DR As DataRow In DT(i1).Select("FF111 = 0 AND FF123 = 0 AND FF242 <> 0")
                If Trim(Funcionario) = "" Then
                    Funcionario = DR.Try("NomeFuncionario", "")
                End If
                ListaFF242.Add(DR.Try("NomeBanco", ""))
                FuncFF242 += 1
                ValorFF242 += UT.TryGetValue(Of Double)(DR("Importancia"), 0)
            Next

            ' Rows with any non-zero FF count towards the all-FF totals only when their bank name
            ' has not already been listed under a single-FF query.
            For Each DR As DataRow In DT(i1).Select("FF111 <> 0 OR FF123 <> 0 OR FF242 <> 0")
                If Trim(Funcionario) = "" Then
                    Funcionario = DR.Try("NomeFuncionario", "")
                End If
                ' The three lists grow across all bank tables, so a bank seen with a single-FF row
                ' in an earlier table also stops later rows of that bank from being counted here.
                If ListaFF111.Contains(DR.Try("NomeBanco", "")) = False AndAlso ListaFF123.Contains(DR.Try("NomeBanco", "")) = False AndAlso
                    ListaFF242.Contains(DR.Try("NomeBanco", "")) = False Then

                    FuncFFTodas += 1
                    ValorFFTodas += UT.TryGetValue(Of Double)(DR("Importancia"), 0)
                End If
            Next

            If PBar IsNot Nothing Then
                ' The message reads like "name (1 de 4)", where the total includes the summary
                ' table.
                PBar.ReportProgress(Item, "", Funcionario & " (" & Item & " de " & DT.Count & ")")
            End If
            Item += 1

            ' Empty bank tables give Nothing and are left out of the list.
            PDF = ImprimeP033(DT(i1), "")

            If PDF IsNot Nothing Then
                _ListaPDF.Add(PDF)
            End If
        Next

        ' The summary gets the last table plus the counts and totals built up above, with
        ' MostraDetalhes set to True.
        Dim PDFP034 As Stream = ImprimeP034(_Ano, MesTexto, DT(DT.Count - 1), FuncFF111, FuncFF123, FuncFF242, FuncFFTodas, ValorFF111, ValorFF123, ValorFF242, ValorFFTodas, True, "")
        If PDFP034 IsNot Nothing Then
            _ListaPDF.Insert(0, PDFP034)
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MostraResultados()
        If Trim(_ErroBarraProgresso) <> "" Then
            OpenPopupErrosProgressBar(_ErroBarraProgresso, "ERROS")
            Exit Sub
        End If
        If _ListaPDF.Count > 0 Then
            ' Merges the collected streams in list order, summary first, into one PDF download.
            Me.SendFile(JuntarVariosPDFsNumSo(Me, _ListaPDF), "RelacaoBancaria.pdf", DownloadContentType.PDF)
        Else
            MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If
    End Sub

    Private Sub PrintMultiMoeda()
        Me.Cursor = Cursors.WaitCursor
        Dim U As New UtilVencimentosService

        Dim MesTexto As String = U.DaNomeMesVencimento(_Mes, False, False) & If(_FF = 0, "", " / FF " & _FF)

        Dim ListaPDF As New List(Of Stream)
        ' EURO PDFs come first, then those of the school's own currency; each group begins with
        ' its own summary.
        ListaPDF = GeraMapaMultiMoeda("EURO", MesTexto)
        ListaPDF.AddRange(GeraMapaMultiMoeda(UserHelper.EscolaMultiMoedaSiglaMoeda, MesTexto))

        If ListaPDF.Count > 0 Then
            Me.SendFile(JuntarVariosPDFsNumSo(Me, ListaPDF), "RelacaoBancaria.pdf", DownloadContentType.PDF)
        Else
            Me.Cursor = Cursors.Default
            MostraMessageBox("Impressões", "Não existem dados para Imprimir")
        End If
        Me.Cursor = Cursors.Default

    End Sub

    Private Function GeraMapaMultiMoeda(ByVal Moeda As String, ByVal MesTexto As String) As List(Of Stream)
        Dim I As New InovarServices.Pessoal.ImpressoesService
        ' Reads the school id from UserHelper directly and uses no FF; the result has the same
        ' layout as the single-currency path, bank tables first and the summary table last.
        Dim DT As List(Of DataTable) = I.ImprimirMapa033MultiMoeda(UserHelper.IDDaEscola, _Ano, _Mes, Moeda)

        Dim ListaPDF As New List(Of Stream)
        Dim PDF As Stream

        For i1 = 0 To DT.Count - 2
            Dim PDF1 As Stream = Nothing
            PDF1 = ImprimeP033(DT(i1), " (" & Moeda & ")")

            If PDF1 IsNot Nothing Then
                ListaPDF.Add(PDF1)
            End If
        Next

        ' The multi-currency summary passes zero for every count and total, with MostraDetalhes
        ' False, so the per-FF details are not shown.
        PDF = ImprimeP034(_Ano, MesTexto, DT(DT.Count - 1), 0, 0, 0, 0, 0, 0, 0, 0, False, " (" & Moeda & ")")
        If PDF IsNot Nothing Then
            ListaPDF.Insert(0, PDF)
        End If

        Return ListaPDF

    End Function

    ''' <summary>
    ''' Fills the PE034 summary: subreport 0 takes the logos and school name, the main report takes
    ''' the summary table and parameters, and subreport 1 takes the model name and contact details,
    ''' then the report is exported to a PDF stream.
    ''' </summary>
    Private Function ImprimeP034(ByVal Ano As Integer, ByVal Mes As String, ByVal DT As DataTable, ByVal FuncFF111 As Integer, ByVal FuncFF123 As Integer,
                                 ByVal FuncFF242 As Integer, ByVal FuncFFTodas As Integer, ByVal ValorFF111 As Double, ByVal ValorFF123 As Double,
                                 ByVal ValorFF242 As Double, ByVal ValorFFTodas As Double, ByVal MostraDetalhes As Boolean, ByVal Moeda As String) As Stream

        Dim PDF As Stream = Nothing

        Using CR As New PE034_Resumo_Bancos

            CR.Subreports.Item(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
            'Campos Linguagem Escola
            CR.Subreports.Item(0).DataDefinition.FormulaFields.Item("NomeEscola").Text = "'" & Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

            CR.Database.Tables(0).SetDataSource(DT)


            ' Text values are wrapped in single quotes so the formula reads them as string
            ' literals.
            CR.DataDefinition.FormulaFields.Item("Ano").Text = "'" & Ano & "'"
            CR.DataDefinition.FormulaFields.Item("Mes").Text = "'" & Mes & "'"

            CR.DataDefinition.FormulaFields.Item("NomeFF111").Text = "'" & _NomeFF111 & "'"
            CR.DataDefinition.FormulaFields.Item("NomeFF123").Text = "'" & _NomeFF123 & "'"
            CR.DataDefinition.FormulaFields.Item("NomeFF242").Text = "'" & _NomeFF242 & "'"

            CR.DataDefinition.FormulaFields.Item("FuncFF111").Text = FuncFF111 & ""
            CR.DataDefinition.FormulaFields.Item("FuncFF123").Text = FuncFF123 & ""
            CR.DataDefinition.FormulaFields.Item("FuncFF242").Text = FuncFF242 & ""
            CR.DataDefinition.FormulaFields.Item("FuncFFTodas").Text = FuncFFTodas & ""

            ' The Double is turned into text in the current culture, and any decimal comma is
            ' swapped for a dot so the formula parses it as a number; for example 1234,5 becomes
            ' 1234.5.
            CR.DataDefinition.FormulaFields.Item("ValorFF111").Text = Replace(ValorFF111, ",", ".") & ""
            CR.DataDefinition.FormulaFields.Item("ValorFF123").Text = Replace(ValorFF123, ",", ".") & ""
            CR.DataDefinition.FormulaFields.Item("ValorFF242").Text = Replace(ValorFF242, ",", ".") & ""
            CR.DataDefinition.FormulaFields.Item("ValorFFTodas").Text = Replace(ValorFFTodas, ",", ".") & ""


            ' The Boolean is written as its string form, True or False.
            CR.DataDefinition.FormulaFields.Item("MostraDetalhes").Text = MostraDetalhes & ""
            CR.DataDefinition.FormulaFields.Item("Moeda").Text = "'" & Moeda & "'"


            CR.Subreports.Item(1).DataDefinition.FormulaFields.Item("NomeMod").Text = "'PE033'"
            'Campos Linguagem Escola
            CR.Subreports.Item(1).DataDefinition.FormulaFields.Item("MoradaEscola").Text = "'" & Utils.FazTexto(_EscolaMoradaEscola) & " - " & Utils.FazTexto(_EscolaCodigoPostalEscola) & "'"
            CR.Subreports.Item(1).DataDefinition.FormulaFields.Item("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
            CR.Subreports.Item(1).DataDefinition.FormulaFields.Item("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
            CR.Subreports.Item(1).DataDefinition.FormulaFields.Item("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"

            PDF = CR.ExportToStream(ExportFormatType.PortableDocFormat)

        End Using

        Return PDF


    End Function

    ''' <summary>
    ''' Fills the PE033 report for one bank's table, with the same logo, school-name and footer
    ''' subreports as the summary; an empty table gives Nothing, so callers skip banks with no rows.
    ''' </summary>
    Private Function ImprimeP033(ByVal DT As DataTable, ByVal Moeda As String) As Stream

        If DT.Rows.Count = 0 Then
            Return Nothing
        End If

        Dim PDF As Stream = Nothing

        Using CR As New PE033_Relacao_Bancos

            CR.Subreports.Item(0).Database.Tables(0).SetDataSource(_LogotiposRelatoriosDataTable)
            'Campos Linguagem Escola 
            CR.Subreports.Item(0).DataDefinition.FormulaFields.Item("NomeEscola").Text = "'" & Utils.FazTexto(_EscolaNomeEscolaImpressao) & "'"

            CR.Database.Tables(0).SetDataSource(DT)
            ' The bank name shown in the heading is taken from the second column of the first row,
            ' so it relies on every row in the table belonging to the same bank.
            CR.DataDefinition.FormulaFields.Item("Banco").Text = "'" & Utils.FazTexto(DT.Rows(0).Item(1)) & "'"
            CR.DataDefinition.FormulaFields.Item("Moeda").Text = "'" & Moeda & "'"


            CR.Subreports.Item(1).DataDefinition.FormulaFields.Item("NomeMod").Text = "'PE033'"
            'Campos Linguagem Escola
            CR.Subreports.Item(1).DataDefinition.FormulaFields.Item("MoradaEscola").Text = "'" & Utils.FazTexto(_EscolaMoradaEscola) & " - " & Utils.FazTexto(_EscolaCodigoPostalEscola) & "'"
            CR.Subreports.Item(1).DataDefinition.FormulaFields.Item("TelEscola").Text = "'" & Utils.FazTexto(_EscolaTelefoneEscola) & "'"
            CR.Subreports.Item(1).DataDefinition.FormulaFields.Item("FaxEscola").Text = "'" & Utils.FazTexto(_EscolaFaxEscola) & "'"
            CR.Subreports.Item(1).DataDefinition.FormulaFields.Item("EmailEscola").Text = "'" & Utils.FazTexto(_EscolaEmailEscola) & "'"

            PDF = CR.ExportToStream(ExportFormatType.PortableDocFormat)
        End Using

        Return PDF


    End Function

End Class
