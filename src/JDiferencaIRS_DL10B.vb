' Shows a per-person comparison of IRS amounts for January to April and can export the same
' figures to an Excel file. The caller passes in a list of recalculation records through
' PopulateForm, which keeps the list and fills the grid at once. PreencheGrid turns each record
' into one grid row and stores the record in that row's Tag. The Excel export later reads those
' Tags, so it only works on what PreencheGrid has already loaded. Both paths read the month values
' the same way and show the total difference rounded to two decimals.
Imports System.Data.OleDb


Imports Gizmox.WebGUI.Forms
Imports InovarServices.DALDTOsPESSOAL
Imports InovarServices.GLOBAL_.AplicationLog
Imports InovarMais.Core
Imports InovarMais.Core.Shared
''' <summary>
''' Form that holds one school year's recalculation records and draws them into the DGAbonos grid,
''' one row per record.
''' </summary>
Public Class JDiferencaIRS_DL10B
    Inherits InovarMais.Core.Web.FormBase
    Dim sAux As New InovarServices.Pessoal.AuxiliosServiceNew
    Dim _AnoV As Integer
    Dim _IDEscola As Integer
    ''' <summary>
    ''' Holds the record list given to PopulateForm. A List is a reference type, so this points at
    ''' the caller's own list and any changes on either side are shared.
    ''' </summary>
    Dim _LdtoVencimentos As New List(Of DTORecalculoVencimento)
    Dim _LVencimentosCorrigir As New List(Of DTORecalculoVencimento)
    Dim _UtilizadorLOG As String = ""
    ''' <summary>
    ''' True while PreencheGrid is adding rows and False once it finishes, so other code can tell
    ''' loading apart from user edits.
    ''' </summary>
    Private Inicio As Boolean = True
    Dim _ErroBarraProgresso As String = ""
    Dim PBar As TaskBarEx.FrmProgressBar

    ''' <summary>
    ''' Saves the year, the school and the log user from UserHelper, keeps the record list and sets
    ''' the window title. It then calls PreencheGrid, so the grid is full by the time this returns.
    ''' </summary>
    Public Sub PopulateForm(Ano As Integer, MesEfeito As Integer, LdtoVencimentos As List(Of DTORecalculoVencimento), Titulo As String)
        _AnoV = Ano
        _IDEscola = UserHelper.IDDaEscola
        _UtilizadorLOG = UserHelper.LogUtilizadorIP

        _LdtoVencimentos = LdtoVencimentos

        Me.Text = Titulo
        PreencheGrid()
    End Sub
    ''' <summary>
    ''' Clears the grid and adds one row per record, sorted by _Nome. Each row shows the current,
    ''' recalculated and difference amounts for months 1 to 4, then their total.
    ''' </summary>
    Private Sub PreencheGrid()
        Me.Cursor = Cursors.WaitCursor
        Inicio = True
        Me.DGAbonos.Clear()


        ' Sorting happens on a copy made by ToList, so the stored list keeps its own order. The
        ' grid, and so the Excel export, come out alphabetical by name.
        For Each MesDtoVencimentos In _LdtoVencimentos.OrderBy(Function(x) x._Nome).ToList

            ' All twelve month values start at zero, so a record with no entry for a month shows
            ' 0.00 there instead of failing.
            Dim AtualJan As Double = 0
            Dim AtualFev As Double = 0
            Dim AtualMarc As Double = 0
            Dim AtualAbril As Double = 0

            Dim RecalcJan As Double = 0
            Dim RecalcFev As Double = 0
            Dim RecalcMarc As Double = 0
            Dim RecalcAbril As Double = 0

            Dim DifJan As Double = 0
            Dim DifFev As Double = 0
            Dim DifMarc As Double = 0
            Dim DifAbril As Double = 0

            ' FirstOrDefault takes the first entry for the month. If a record lists the same month
            ' twice, the later entry is ignored; if it lists none, the result is Nothing and the
            ' zeros stay.
            Dim VencimentoJ = MesDtoVencimentos._ListaMeses.FirstOrDefault(Function(x) x._NumeroMes = 1)
            If VencimentoJ IsNot Nothing Then
                AtualJan = VencimentoJ._ValorAtual
                RecalcJan = VencimentoJ._ValorRecalculado
                DifJan = VencimentoJ._ValorDiferenca
            End If

            Dim VencimentoF = MesDtoVencimentos._ListaMeses.FirstOrDefault(Function(x) x._NumeroMes = 2)
            If VencimentoF IsNot Nothing Then
                AtualFev = VencimentoF._ValorAtual
                RecalcFev = VencimentoF._ValorRecalculado
                DifFev = VencimentoF._ValorDiferenca
            End If

            Dim VencimentoM = MesDtoVencimentos._ListaMeses.FirstOrDefault(Function(x) x._NumeroMes = 3)
            If VencimentoM IsNot Nothing Then
                AtualMarc = VencimentoM._ValorAtual
                RecalcMarc = VencimentoM._ValorRecalculado
                DifMarc = VencimentoM._ValorDiferenca
            End If

            Dim VencimentoA = MesDtoVencimentos._ListaMeses.FirstOrDefault(Function(x) x._NumeroMes = 4)
            If VencimentoA IsNot Nothing Then
                AtualAbril = VencimentoA._ValorAtual
                RecalcAbril = VencimentoA._ValorRecalculado
                DifAbril = VencimentoA._ValorDiferenca
            End If

            ' The four unrounded differences are added before rounding to two places. For example,
            ' 10.123 + 5.101 + 0 + 0 = 15.224 gives 15.22. Because of this, the total can differ
            ' by a cent from the sum of the rounded month cells.
            Dim DifFinal As Double = InovarServices.GLOBAL_.UtilService.Arredonda((DifJan + DifFev + DifMarc + DifAbril), 2)

            ' Month values go into the grid as formatted two-decimal text, but DifFinal goes in as
            ' a Double. The cell order must match the grid's column order.
            Me.DGAbonos.Rows.Add( _
                                          MesDtoVencimentos._Processo, _
                                          MesDtoVencimentos._Nome, _
                                          MesDtoVencimentos._Docente, _
                                          Utils.FormatarTexto2CasaDecimais(AtualJan), _
                                          Utils.FormatarTexto2CasaDecimais(RecalcJan), _
                                          Utils.FormatarTexto2CasaDecimais(DifJan), _
                                          Utils.FormatarTexto2CasaDecimais(AtualFev), _
                                          Utils.FormatarTexto2CasaDecimais(RecalcFev), _
                                          Utils.FormatarTexto2CasaDecimais(DifFev), _
                                          Utils.FormatarTexto2CasaDecimais(AtualMarc), _
                                          Utils.FormatarTexto2CasaDecimais(RecalcMarc), _
                                          Utils.FormatarTexto2CasaDecimais(DifMarc), _
                                          Utils.FormatarTexto2CasaDecimais(AtualAbril), _
                                          Utils.FormatarTexto2CasaDecimais(RecalcAbril), _
                                          Utils.FormatarTexto2CasaDecimais(DifAbril), _
                                          DifFinal _
                                    )
            ' LastRow is the row just added. Its difference cells are shaded light grey and its
            ' total cell dark grey with light text.
            Dim _Linha = DGAbonos.LastRow
            _Linha.Cells(dgtDifJaneiro.Name).Style.BackColor = Color.FromArgb(224, 224, 224)
            _Linha.Cells(dgtDifFevereiro.Name).Style.BackColor = Color.FromArgb(224, 224, 224)
            _Linha.Cells(dgtDifMarco.Name).Style.BackColor = Color.FromArgb(224, 224, 224)
            _Linha.Cells(dgtDifAbril.Name).Style.BackColor = Color.FromArgb(224, 224, 224)

            _Linha.Cells(dgtFinal.Name).Style.BackColor = Color.Gray
            _Linha.Cells(dgtFinal.Name).Style.ForeColor = Color.WhiteSmoke

            ' Keeping the whole record in Tag lets the export rebuild the numbers from the source
            ' data instead of parsing the formatted cell text.
            _Linha.Tag = MesDtoVencimentos
        Next
        Inicio = False
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Exports the rows now in the grid to an .xls download. It does nothing when the grid is
    ''' empty.
    ''' </summary>
    Private Sub CmdExcel_Click(sender As Object, e As EventArgs) Handles CmdExcel.Click

        If DGAbonos.Rows.Count = 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' Columns are typed Integer, String and Double so the spreadsheet gets real numbers rather
        ' than text. Their order must match the values passed to dts.Rows.Add below.
        Dim dts As New DataTable
        'POE AS COLUNAS EM MEMORIA
        dts.Columns.Add("Processo", GetType(Integer))
        dts.Columns.Add("Nome", GetType(String))
        dts.Columns.Add("Docente", GetType(String))

        dts.Columns.Add("IRS Janeiro Atual", GetType(Double))
        dts.Columns.Add("IRS Janeiro C/ Retroativo", GetType(Double))
        dts.Columns.Add("IRS Janeiro Diferença", GetType(Double))
        dts.Columns.Add("IRS Fevereiro Atual", GetType(Double))
        dts.Columns.Add("IRS Fevereiro C/ Retroativo", GetType(Double))
        dts.Columns.Add("IRS Fevereiro Diferença", GetType(Double))
        dts.Columns.Add("IRS Março Atual", GetType(Double))
        dts.Columns.Add("IRS Março C/ Retroativo", GetType(Double))
        dts.Columns.Add("IRS Março Diferença", GetType(Double))
        dts.Columns.Add("IRS Abril Atual", GetType(Double))
        dts.Columns.Add("IRS Abril S/ Retroativo", GetType(Double))
        dts.Columns.Add("IRS Abril Diferença", GetType(Double))
        dts.Columns.Add("Final", GetType(Double))
        dts.AcceptChanges()

        ' Walks the grid in display order, which is already sorted by name. Each row's values are
        ' rebuilt from the record in its Tag, so every row must have been added by PreencheGrid.
        For Each FilaG As DataGridViewRow In DGAbonos.Rows
            Dim MesDtoVencimentos As DTORecalculoVencimento = CType(FilaG.Tag, DTORecalculoVencimento)

            Dim DifFinal As Double = 0
            Dim AtualJan As Double = 0
            Dim AtualFev As Double = 0
            Dim AtualMarc As Double = 0
            Dim AtualAbril As Double = 0

            Dim RecalcJan As Double = 0
            Dim RecalcFev As Double = 0
            Dim RecalcMarc As Double = 0
            Dim RecalcAbril As Double = 0

            Dim DifJan As Double = 0
            Dim DifFev As Double = 0
            Dim DifMarc As Double = 0
            Dim DifAbril As Double = 0

            Dim VencimentoJ = MesDtoVencimentos._ListaMeses.FirstOrDefault(Function(x) x._NumeroMes = 1)
            If VencimentoJ IsNot Nothing Then
                AtualJan = VencimentoJ._ValorAtual
                RecalcJan = VencimentoJ._ValorRecalculado
                DifJan = VencimentoJ._ValorDiferenca
            End If

            Dim VencimentoF = MesDtoVencimentos._ListaMeses.FirstOrDefault(Function(x) x._NumeroMes = 2)
            If VencimentoF IsNot Nothing Then
                AtualFev = VencimentoF._ValorAtual
                RecalcFev = VencimentoF._ValorRecalculado
                DifFev = VencimentoF._ValorDiferenca
            End If

            Dim VencimentoM = MesDtoVencimentos._ListaMeses.FirstOrDefault(Function(x) x._NumeroMes = 3)
            If VencimentoM IsNot Nothing Then
                AtualMarc = VencimentoM._ValorAtual
                RecalcMarc = VencimentoM._ValorRecalculado
                DifMarc = VencimentoM._ValorDiferenca
            End If

            Dim VencimentoA = MesDtoVencimentos._ListaMeses.FirstOrDefault(Function(x) x._NumeroMes = 4)
            If VencimentoA IsNot Nothing Then
                AtualAbril = VencimentoA._ValorAtual
                RecalcAbril = VencimentoA._ValorRecalculado
                DifAbril = VencimentoA._ValorDiferenca
            End If

            ' Uses the same sum and rounding as the grid, so the Final column matches the
            ' on-screen total.
            DifFinal = InovarServices.GLOBAL_.UtilService.Arredonda((DifJan + DifFev + DifMarc + DifAbril), 2)

            dts.Rows.Add( _
                                          MesDtoVencimentos._Processo, _
                                         MesDtoVencimentos._Nome, _
                                          MesDtoVencimentos._Docente, _
                                          AtualJan, _
                                          RecalcJan, _
                                          DifJan, _
                                          AtualFev, _
                                          RecalcFev, _
                                          DifFev, _
                                          AtualMarc, _
                                          RecalcMarc, _
                                          DifMarc, _
                                          AtualAbril, _
                                          RecalcAbril, _
                                          DifAbril, _
                                          DifFinal _
                                          )


        Next

        ' The table is turned into bytes and sent to the browser with the Excel content type,
        ' always under the same fixed file name.
        SendFile(ExportToNewByteArrayExcel(dts), "DiferencaIRS_DL10B2020.xls", DownloadContentType.Excel)
        Me.Cursor = Cursors.Default
    End Sub


End Class
