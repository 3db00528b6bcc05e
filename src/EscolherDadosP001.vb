' Lets the user pick a school, or "Todas" with ID 0, and an output format, then hands both to the
' caller through the PodeImprimir event and closes itself. PopulateForm must run first: it fills
' the school combo from ComboBoxService for the session's active civil year and clears the three
' format radio buttons. Checking any of the format buttons passes the selected school ID, its
' shown text, a content type and a file extension to the event.
Imports System.Web
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports System.Web.UI
Imports InovarDiretorHelper.UserHelper
Imports InovarMais.Core.Web
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs
Imports InovarServices.GLOBAL_

Public Class EscolherDadosP001
    Inherits FormBase

#Region "Construtor"
    ''' <summary>
    ''' Supplies the school list read by PreencheComboEscola.
    ''' </summary>
    Dim ServicoComboBox As New ComboBoxService

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Privados"
    Private Sub PreencheComboEscola()

        'carrega combo Escola
        Dim dtEscola As New DataTable
        dtEscola.Columns.Add("ID", GetType(Integer))
        dtEscola.Columns.Add("Descricao", GetType(String))
        dtEscola.AcceptChanges()

        ' ID 0 stands for every school and sits first, above the schools the service returns.
        dtEscola.Rows.Add(0, "Todas")

        For Each Registo As DTOEscolas In ServicoComboBox.GetListaEscolasExerce(AnoCivilAtivoNaSessao, "S", True)

            ' Shown text joins code and name, so code 12 and name Sede appear as "12 » Sede".
            dtEscola.Rows.Add(Registo.PK_Escola, Registo.CodEscola & " » " & Registo.Nome)
            dtEscola.AcceptChanges()

        Next

        CmbEscola.DataSource = dtEscola.DefaultView
        CmbEscola.DisplayMember = "Descricao"
        CmbEscola.ValueMember = "ID"
        ' Preselecting ID 0 means a school is normally already chosen once PopulateForm returns.
        CmbEscola.SelectedValue = 0
    End Sub

#End Region

    Public Sub PopulateForm()

        Cursor = Cursors.WaitCursor

        PreencheComboEscola()

        ' These handlers act only when a button becomes checked, so clearing the buttons here
        ' raises no PodeImprimir.
        rbtPDF.Checked = False
        rbtWord.Checked = False
        rbtExcel.Checked = False

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Handlers receive the ID column value, 0 meaning all schools, plus the combo text.
    ''' </summary>
    Public Event PodeImprimir(ByVal PKEscola As Integer, ByVal NomeEscola As String, formato As DownloadContentType, ExtensaoFicheiro As String)

    Private Sub rbtPDF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtPDF.CheckedChanged

        If rbtPDF.Checked = True Then

            ' If no school is selected, the user sees a message and no event is raised.
            If CmbEscola.SelectedItem Is Nothing Then
                MostraMessageBox("Impressões", "Não indicou a Escola")
                rbtPDF.Checked = False
                Exit Sub
            End If

            RaiseEvent PodeImprimir(CmbEscola.SelectedValue, CmbEscola.GetItemText(CmbEscola.SelectedItem), DownloadContentType.PDF, ".pdf")
            Dispose()
            Close()

        End If
    End Sub

    Private Sub rbtWord_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtWord.CheckedChanged

        If rbtWord.Checked = True Then

            If CmbEscola.SelectedItem Is Nothing Then
                MostraMessageBox("Impressões", "Não indicou a Escola")
                rbtPDF.Checked = False
                Exit Sub
            End If

            RaiseEvent PodeImprimir(CmbEscola.SelectedValue, CmbEscola.GetItemText(CmbEscola.SelectedItem), DownloadContentType.DOC, ".doc")
            Dispose()
            Close()
        End If
    End Sub

    Private Sub rbtExcel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtExcel.CheckedChanged

        If rbtExcel.Checked = True Then

            If CmbEscola.SelectedItem Is Nothing Then
                MostraMessageBox("Impressões", "Não indicou a Escola")
                rbtPDF.Checked = False
                Exit Sub
            End If

            RaiseEvent PodeImprimir(CmbEscola.SelectedValue, CmbEscola.GetItemText(CmbEscola.SelectedItem), DownloadContentType.XLS, ".xls")
            Dispose()
            Close()
        End If
    End Sub


End Class
