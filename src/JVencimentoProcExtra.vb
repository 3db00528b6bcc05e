' Fills a form titled "VENCIMENTO - Portugal" by handing the DTOVencimento to its
' TabAbonosVencimentoExtra1 tab, showing a wait cursor meanwhile.
Imports InovarServices

Public Class JVencimentoProcExtra
    Inherits InovarMais.Core.Web.FormBase

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub PopulateForm(ByVal DtoVenc As DALDTOs.DTOVencimento)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Me.Text = "VENCIMENTO - Portugal"

        Me.TabAbonosVencimentoExtra1.PopulateForm(DtoVenc)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default
    End Sub

End Class
