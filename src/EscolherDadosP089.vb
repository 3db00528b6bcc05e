Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web

''' <summary>
''' Pop-up for two print options. The Imprimir button closes it and passes both checkbox states to
''' the caller.
''' </summary>
Public Class EscolherDadosP089
    Inherits FormBase


#Region "Construtor"

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

    Public Sub PopulateForm()

        Cursor = Cursors.WaitCursor

        Cursor = Cursors.Default

    End Sub

    Public Event PodeImprimir(ByVal ComNomeRubrica As Boolean, ByVal ImpFolhaEntidade As Boolean)

    Private Sub BtImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtImprimir.Click
        RaiseEvent PodeImprimir(chkComNomeRubrica.Checked, chkImpFolhasEntidade.Checked)
        Close()
        Dispose()
    End Sub


End Class
