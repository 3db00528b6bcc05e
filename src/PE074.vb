' Provides a report button that prints the "Imprimir Mod. RF3" funds-request map for the current
' school. A click, or a call to Print, reads year, month, request number and FF from
' ReportingHelper. It then loads observations, map rows and staff totals from services and splits
' the rows into up to three page tables, padded with blank rows to fixed heights. It sums the
' column totals, rounds them to two decimals and hands everything to a print routine chosen by
' year. The report names exposed through IAmReportButton are the button caption and tooltip set in
' InitializeComponent.
Imports InovarServices.GLOBAL_
Imports InovarServices.GLOBAL_.Utils
Imports InovarServices.Pessoal.ImpressoesService

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PE074
    Inherits InovarMais.Core.Web.UserControlBase
    Implements IAmReportButton

    ''' <summary>
    ''' Creates the button and tooltip first, since NomeExtensoRelatorio and NomeReduzidoRelatorio
    ''' read their text and need both to exist.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
    End Sub

    'UserControl overrides Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposes the designer container only on an explicit dispose; the base class runs on both
        ' paths.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdReport = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'cmdReport
        '
        Me.cmdReport.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmdReport.CustomStyle = "F"
        Me.cmdReport.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.cmdReport.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.cmdReport.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdReport.ForeColor = System.Drawing.Color.White
        Me.cmdReport.Location = New System.Drawing.Point(0, 0)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.Size = New System.Drawing.Size(40, 26)
        Me.cmdReport.TabIndex = 0
        Me.cmdReport.Text = "PE074"
        Me.ToolTip1.SetToolTip(Me.cmdReport, "Imprimir Mod. RF3")
        '
        'PE074
        '
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Transparent)
        Me.Controls.Add(Me.cmdReport)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.Size = New System.Drawing.Size(40, 26)
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' WithEvents lets cmdReport_Click attach through its Handles clause.
    ''' </summary>
    Friend WithEvents cmdReport As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

    ''' <summary>
    ''' The long name is the tooltip text set on cmdReport, so changing that tooltip changes this
    ''' name.
    ''' </summary>
    Public Overloads ReadOnly Property NomeExtensoRelatorio() As String Implements IAmReportButton.NomeExtensoRelatorio
        Get
            Return Me.ToolTip1.GetToolTip(Me.cmdReport)
        End Get
    End Property

    ''' <summary>
    ''' The short name is the button caption.
    ''' </summary>
    Public Overloads ReadOnly Property NomeReduzidoRelatorio() As String Implements IAmReportButton.NomeReduzidoRelatorio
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
    ''' Simulates a click, so printing from code goes through the same handler, validation and
    ''' messages as a user click.
    ''' </summary>
    Public Sub Print() Implements IAmReportButton.Print
        Me.cmdReport.PerformClick()
    End Sub

    Private Sub cmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReport.Click

        ' All four inputs come from shared ReportingHelper state that must be set before the
        ' click; a zero in any of the first three stops it below.
        Dim Ano As Integer = ReportingHelper.Reporting_ReqFundos_Ano
        Dim Mes As Integer = ReportingHelper.Reporting_ReqFundos_Mes
        Dim nRequisicao As Integer = ReportingHelper.Reporting_ReqFundos_Numero
        Dim FF As Integer = ReportingHelper.Reporting_ReqFundos_FF

        Dim Obs As String = ""

        Dim sServ As New InovarServices.Pessoal.RequisicaoFundosService

        Obs = sServ.GetObservacoesRequisicao(UserHelper.IDDaEscola, Ano, Mes, FF)

        Dim instance As New InovarServices.Pessoal.ImpressoesService

        ' FF is not part of this check, so a zero FF still goes on to printing.
        If Ano = 0 Or Mes = 0 Or nRequisicao = 0 Then

            MostraMessageBox("Impressões", "Ano/Mês/Nº Requisição inválido.")

            Exit Sub

        End If

        Dim table As DataTable = instance.PrintMapa074(UserHelper.IDDaEscola, Ano, Mes, FF, UserHelper.EscolaNIFEscola)

        Dim tablep1, tablep2 As New DataTable
        Dim paginar As Boolean = False

        ' nVt totals every row, while nC1 to nCT sum only rows 1 to 26 and stay zero when there
        ' are 15 rows or fewer, since neither paging branch runs then.
        Dim nVt As Double = 0
        Dim nC1, nC2, nC3, nC4, nC5, nC6, nC7, nC8, nCT As Double
        nC1 = 0
        nC2 = 0
        nC3 = 0
        nC4 = 0
        nC5 = 0
        nC6 = 0
        nC7 = 0
        nC8 = 0
        nCT = 0

        For Each row As DataRow In table.Rows

            nVt += CDbl(row.Item("Total"))

        Next

        'Total de Linhas na impressão
        If table.Rows.Count > 15 And table.Rows.Count <= 47 Then

            paginar = True

            ' For 16 to 47 rows, table keeps rows 1 to 26 as page one and tablep1, a copy with the
            ' same row order, keeps rows 27 onwards.
            tablep1 = table.Copy

            ' Rows are removed after the loop because deleting from Rows while enumerating it
            ' breaks the For Each. listKeepRows takes tablep1's own row at the same index, because
            ' a DataRow can only be removed from its own table.
            Dim listRemoveRows, listKeepRows As New List(Of DataRow)
            Dim nLines As Integer = 1

            For Each row As DataRow In table.Rows

                If nLines > 26 Then 'Página 2

                    listRemoveRows.Add(row)

                Else 'Página 1

                    nC1 += CDbl(row.Item("C1"))
                    nC2 += CDbl(row.Item("C2"))
                    nC3 += CDbl(row.Item("C3"))
                    nC4 += CDbl(row.Item("C4"))
                    nC5 += CDbl(row.Item("C5"))
                    nC6 += CDbl(row.Item("C6"))
                    nC7 += CDbl(row.Item("C7"))
                    nC8 += CDbl(row.Item("C8"))
                    nCT += CDbl(row.Item("Total"))

                    listKeepRows.Add(tablep1.Rows(nLines - 1))

                End If

                nLines += 1

            Next

            For index As Integer = 0 To listRemoveRows.Count - 1
                table.Rows.Remove(listRemoveRows(index))
            Next

            ' After the loop nLines is the row count plus one, so with 16 rows indexes 17 to 26
            ' add ten blank rows, giving 26. Blank rows follow the twelve-column order from
            ' PrintMapa074.
            For index As Integer = nLines To 26
                table.Rows.Add("", "", "", 0, 0, 0, 0, 0, 0, 0, 0, 0)
                table.AcceptChanges()
            Next

            ' Removing rows 1 to 26 leaves tablep1 with rows 27 onwards, or empty at 26 rows or
            ' fewer.
            For index As Integer = 0 To listKeepRows.Count - 1
                tablep1.Rows.Remove(listKeepRows(index))
            Next

            Dim nCountRowsp1 As Integer = tablep1.Rows.Count

            Dim ntoDel As Integer = If(Ano >= 2023, 14, 18)

            ' Pads tablep1 to ntoDel plus one rows, 15 from 2023 and 19 before. With 30 source
            ' rows tablep1 holds 4, and indexes 4 to 14 add 11 blanks.
            For index As Integer = nCountRowsp1 To ntoDel
                tablep1.Rows.Add("", "", "", 0, 0, 0, 0, 0, 0, 0, 0, 0)
                tablep1.AcceptChanges()
            Next


        ElseIf table.Rows.Count > 47 Then

            paginar = True

            ' Above 47 rows three pages are built: table keeps rows 1 to 26, tablep1 rows 27 to 61
            ' and tablep2 rows 62 onwards.
            tablep1 = table.Copy
            tablep2 = table.Copy

            Dim listRemoveRows, listKeepRows, listKeeppg2 As New List(Of DataRow)
            Dim nLines As Integer = 1

            For Each row As DataRow In table.Rows

                If nLines > 26 Then 'Página 2

                    listRemoveRows.Add(row)

                    ' Rows past 61 go to page three, so they also leave tablep1, which loses rows
                    ' 1 to 26 through the Else branch.
                    If nLines > 61 Then

                        listKeepRows.Add(tablep1.Rows(nLines - 1))

                    End If

                Else 'Página 1

                    nC1 += CDbl(row.Item("C1"))
                    nC2 += CDbl(row.Item("C2"))
                    nC3 += CDbl(row.Item("C3"))
                    nC4 += CDbl(row.Item("C4"))
                    nC5 += CDbl(row.Item("C5"))
                    nC6 += CDbl(row.Item("C6"))
                    nC7 += CDbl(row.Item("C7"))
                    nC8 += CDbl(row.Item("C8"))
                    nCT += CDbl(row.Item("Total"))

                    listKeepRows.Add(tablep1.Rows(nLines - 1))

                End If

                ' Rows 1 to 61 form the first two pages, so they are removed from tablep2.
                If nLines < 62 Then

                    listKeeppg2.Add(tablep2.Rows(nLines - 1))

                End If

                nLines += 1

            Next

            For index As Integer = 0 To listRemoveRows.Count - 1
                table.Rows.Remove(listRemoveRows(index))
            Next

            ' nLines is at least 49 here, so this loop adds nothing and table keeps exactly 26
            ' rows.
            For index As Integer = nLines To 26
                table.Rows.Add("", "", "", 0, 0, 0, 0, 0, 0, 0, 0, 0)
                table.AcceptChanges()
            Next

            For index As Integer = 0 To listKeepRows.Count - 1
                tablep1.Rows.Remove(listKeepRows(index))
            Next

            ' Pads the middle page to 35 rows: with 50 source rows tablep1 holds rows 27 to 50, 24
            ' rows, and gets 11 blanks.
            For index As Integer = tablep1.Rows.Count To 34
                tablep1.Rows.Add("", "", "", 0, 0, 0, 0, 0, 0, 0, 0, 0)
                tablep1.AcceptChanges()
            Next

            For index As Integer = 0 To listKeeppg2.Count - 1
                tablep2.Rows.Remove(listKeeppg2(index))
            Next

            Dim nCountRowsp2 As Integer = tablep2.Rows.Count

            Dim ntoDel As Integer = If(Ano >= 2023, 14, 18)

            ' tablep2 is empty at 61 rows or fewer and is then filled with 15 or 19 blank rows, by
            ' the same year rule.
            For index As Integer = nCountRowsp2 To ntoDel
                tablep2.Rows.Add("", "", "", 0, 0, 0, 0, 0, 0, 0, 0, 0)
                tablep2.AcceptChanges()
            Next

        End If


        'Total Funcionários 
        Dim TotFuncs As DataTable = (New InovarServices.Pessoal.PessoalService).GetTotalFuncionariosModRF3(UserHelper.IDDaEscola, Ano, Mes, FF)
        Dim sMes As String = Utils.DaNomeMes(Mes, False)

        ' Months above 12 get a label from their first digit minus one: Mes 21 gives "2", so "
        ' (Adic. 1)" is appended.
        If Mes > 12 Then
            sMes = sMes & " (Adic. " & CStr(CInt(Mid(CStr(Mes), 1, 1)) - 1) & ")"
        End If

        ' The same 2023 threshold that sets the page heights picks the print routine.
        If Ano >= 2023 Then
            ImprimeMapa_2023(Ano, sMes, Mes, FF, nRequisicao, Obs, UtilService.Arredonda(nVt, 2), UtilService.Arredonda(nC1, 2), UtilService.Arredonda(nC2, 2), UtilService.Arredonda(nC3, 2),
                             UtilService.Arredonda(nC4, 2), UtilService.Arredonda(nC5, 2), UtilService.Arredonda(nC6, 2), UtilService.Arredonda(nC7, 2),
                             UtilService.Arredonda(nC8, 2), UtilService.Arredonda(nCT, 2), paginar, table, tablep1, tablep2, TotFuncs)
        Else
            ImprimeMapa(Ano, sMes, Mes, FF, nRequisicao, Obs, UtilService.Arredonda(nVt, 2), UtilService.Arredonda(nC1, 2), UtilService.Arredonda(nC2, 2), UtilService.Arredonda(nC3, 2),
                             UtilService.Arredonda(nC4, 2), UtilService.Arredonda(nC5, 2), UtilService.Arredonda(nC6, 2), UtilService.Arredonda(nC7, 2),
                             UtilService.Arredonda(nC8, 2), UtilService.Arredonda(nCT, 2), paginar, table, tablep1, tablep2, TotFuncs)

        End If

    End Sub

    ''' <summary>
    ''' Adds the value to an existing FF entry or creates it, so a repeated key sums instead of
    ''' making Add throw.
    ''' </summary>
    Private Sub CheckValoresParaQRCode(ByVal DcFFValores As Dictionary(Of String, Double), FF As String, ValorFF As Double)
        If DcFFValores.ContainsKey(FF) Then
            DcFFValores(FF) += ValorFF
        Else
            DcFFValores.Add(FF, ValorFF)
        End If
    End Sub

End Class
