' A user control that lists rubric values in the DGRubricasPorFolha grid, one column per activity
' code from 190 to 519 plus a total. Each of the three fill methods calls Clear on the grid before
' adding rows. Two of them query ValidadorVencService for a year and month, using school data from
' UserHelper. The third shows folhas the caller already loaded. Column changes made by one method,
' such as the renamed or hidden number column, stay in place for later calls.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Public Class TabValidacaoFolhasReqNegativo
    Inherits UserControlWithAnoLectivo

    Sub New()

        ' This call is required by the Web Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub PopulateFormFolhas(ByVal Ano As Integer, ByVal Mes As Integer)
        Me.Cursor = Cursors.WaitCursor
        Dim ValidadorV As New InovarServices.Pessoal.ValidadorVencService
        DGRubricasPorFolha.Clear()
        ' Searches the school's salary sheets (folhas) for the year and month; each returned sheet
        ' description adds one grid row per rubric it holds.
        Dim Folha As DALDTOs.DTOFolhaVencimentos = ValidadorV.Check_AbonosNegativosFolhasVenc(UserHelper.IDDaEscola, Ano, Mes, UserHelper.TratarNumDiasSSHorIncompletos, UserHelper.EscolaNIFEscola)
        For Each fv As DALDTOs.DTOFolhaVencimentosDescricao In Folha.FolhaVenc_Descricao
            For Each item As DALDTOs.DTOFolhaVencDescrRubricas In fv.FolhaVencDescr_Rubricas
                Me.DGRubricasPorFolha.Rows.Add(fv.Numero_Folha, item.Sigla_Rubrica, item.Activ190_Valor, item.Activ191_Valor, item.Activ192_Valor, item.Activ197_Valor, item.Activ198_Valor, item.Activ199_Valor, item.Activ957_Valor, item.Activ519_Valor, item.Valor_Total)

                ' LastRow is the row just added, so its Tag and tooltip are set on that row.
                Dim dgr As DataGridViewRow = DGRubricasPorFolha.LastRow
                ' Tag holds the sheet description, not the rubric item, so all rows from one sheet
                ' share the same Tag object.
                dgr.Tag = fv
                dgr.Cells(dgtRubrica.Name).ToolTipText = item.Descricao_Rubrica
            Next
        Next
        Me.Cursor = Cursors.Default
    End Sub
    Public Sub PopulateFormFolhasSS_AA(ByVal LF As List(Of DALDTOs.DTOFolhaVencimentos))
        Me.Cursor = Cursors.WaitCursor
        DGRubricasPorFolha.Clear()
        ' The first column now holds funding sources, so its header is renamed to match.
        dgtNumeroFolha.HeaderText = "Font. Finan."
        For Each f As DALDTOs.DTOFolhaVencimentos In LF
            For Each fv As DALDTOs.DTOFolhaVencimentosDescricao In f.FolhaVenc_Descricao
                For Each item As DALDTOs.DTOFolhaVencDescrRubricas In fv.FolhaVencDescr_Rubricas
                    ' The number gets an "FF" prefix: a Numero_Folha of 3 shows as "FF3".
                    Me.DGRubricasPorFolha.Rows.Add("FF" & fv.Numero_Folha, item.Sigla_Rubrica, item.Activ190_Valor, item.Activ191_Valor, item.Activ192_Valor, item.Activ197_Valor, item.Activ198_Valor, item.Activ199_Valor, item.Activ957_Valor, item.Activ519_Valor, item.Valor_Total)

                    Dim dgr As DataGridViewRow = DGRubricasPorFolha.LastRow
                    dgr.Tag = fv
                    dgr.Cells(dgtRubrica.Name).ToolTipText = item.Descricao_Rubrica
                Next
            Next
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub PopulateFormReqFundos(ByVal Ano As Integer, ByVal Mes As Integer)
        Me.Cursor = Cursors.WaitCursor
        Dim ValidadorV As New InovarServices.Pessoal.ValidadorVencService
        DGRubricasPorFolha.Clear()
        dgtNumeroFolha.Visible = False
        Dim LRF As List(Of DALDTOs.DTORequisicaoFundosRubrica) = ValidadorV.Check_AbonosNegativosReqFundos(UserHelper.IDDaEscola, Ano, Mes)
        For Each RQR As DALDTOs.DTORequisicaoFundosRubrica In LRF
            ' The empty string fills the hidden number column, so the values stay under the right
            ' column headers.
            Me.DGRubricasPorFolha.Rows.Add("", RQR.Sigla_Rubrica, RQR.Valor_Activ190, RQR.Valor_Activ191, RQR.Valor_Activ192, RQR.Valor_Activ197, RQR.Valor_Activ198, RQR.Valor_Activ199, RQR.Valor_Activ957, RQR.Valor_Activ519, RQR.Valor_Total)
            Dim dgr As DataGridViewRow = DGRubricasPorFolha.LastRow
            ' Here Tag is a fund requisition rubric, not a sheet description, so code that reads
            ' Tag must allow for either type.
            dgr.Tag = RQR
            dgr.Cells(dgtRubrica.Name).ToolTipText = RQR.Descricao_Rubrica
        Next
        Me.Cursor = Cursors.Default
    End Sub

End Class
